' Shared helpers for a Windows Forms application: importing and exporting delimited text in the
' Windows-1250 code page, turning amounts and dates into fixed text forms for a web service and
' back, computing check digits, converting images to and from bytes, opening links, and selecting
' rows in Infragistics grids. The routines do not call each other, apart from the CSV overload and
' the conversion helpers that report failures through ErrorFileWrite. Most of them catch their own
' exceptions and show a message box or return an empty string, a default value or Nothing rather
' than throwing.
Imports System.Net.Mail
Imports System.IO
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Text
Imports System.Threading

Public Module mod_Functions
    ''' <summary>
    ''' Because this is a module member, the field is shared, so the whole application sees one
    ''' Thread reference.
    ''' </summary>
    Public G_REMINDER_THREAD As Thread
#Region "Static Data Source"
    ''' <summary>
    ''' Each call builds a new, empty table with this schema: three text columns for the table and
    ''' its SQL, two integer counts, an error description and a status.
    ''' </summary>
    Public Function CreateResult_DataSource() As DataTable
        Dim oDT As New DataTable
        oDT.Columns.Add("TABLICA", GetType(String))
        oDT.Columns.Add("TABLICA_SQL_COUNT", GetType(String))

        oDT.Columns.Add("TABLICA_SQL", GetType(String))
        oDT.Columns.Add("COUNT", GetType(Integer))
        oDT.Columns.Add("COPY_COUNT", GetType(Integer))
        oDT.Columns.Add("OPIS_GRESKE", GetType(String))
        oDT.Columns.Add("STATUS", GetType(String))
        Return oDT
    End Function
#End Region
    ''' <summary>
    ''' Convenience overload that uses a tab as the separator.
    ''' </summary>
    Public Sub DataTable2CSV(ByVal table As DataTable, _
                                ByVal filename As String)
        DataTable2CSV(table, filename, ControlChars.Tab)
    End Sub

    ' output a DataTable to file as delimited text
    '   requires a reference to System.IO, System.Text
    Public Sub DataTable2CSV(ByVal table As DataTable, _
                                ByVal filename As String, _
                                ByVal sepChar As String)
        Dim writer As System.IO.StreamWriter = Nothing

        Try
            ' True opens the file for appending, so writing to an existing file adds a second
            ' header line and more rows after the old content rather than replacing it.
            writer = New System.IO.StreamWriter(filename, True, System.Text.Encoding.GetEncoding(1250))

            ' first write a line with the columns name
            Dim sep As String = ""
            Dim builder As New System.Text.StringBuilder
            For Each col As DataColumn In table.Columns
                builder.Append(sep).Append(col.ColumnName)
                sep = sepChar
            Next
            writer.WriteLine(builder.ToString())

            ' then write all the rows
            For Each row As DataRow In table.Rows
                sep = ""
                builder = New System.Text.StringBuilder

                For Each col As DataColumn In table.Columns
                    ' Values are written as they are, with no quoting or escaping; DBNull becomes
                    ' an empty field. A row holding 1 and "A" with a tab separator becomes
                    ' "1<tab>A".
                    builder.Append(sep).Append(row(col.ColumnName))
                    sep = sepChar
                Next
                writer.WriteLine(builder.ToString())
            Next
        Finally
            If Not writer Is Nothing Then writer.Close()
        End Try
    End Sub
    'Open delimited file to data table
    Public Function OpenDelimitedFile(ByVal sPath As String, ByVal bHaveHeader As Boolean, ByVal sDelimiter As String) As DataTable
        ' Static keeps this array alive between calls, although each loop pass assigns it a fresh
        ' result from ReadFields.
        Static data() As String
        Dim _oDT As New DataTable
        Try
            Dim x As Integer
            Dim number_of_fields As Integer
            Dim header As Boolean = True
            Dim bNoErrorData As Boolean = False
            Dim dr As DataRow
            ' Create a new TextFieldParser for the file
            Using tfp As New Microsoft.VisualBasic.FileIO.TextFieldParser(sPath, System.Text.Encoding.GetEncoding(1250))
                ' Define the delimiter characters between fields
                tfp.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                tfp.SetDelimiters(sDelimiter)

                ' Loop over lines until End of File
                Do While Not tfp.EndOfData
                    data = tfp.ReadFields
                    ' If we are on the first line and have header,
                    ' set the columns in our DataTable
                    If header And bHaveHeader Then
                        For x = 0 To data.Length - 1
                            _oDT.Columns.Add(data(x))
                        Next
                        ' Set our first line flag to false
                        header = False
                    Else
                        dr = _oDT.NewRow
                        For x = 0 To data.Length - 1
                            ' Fields are placed by position, so a row can have no more fields than
                            ' the header row created columns for. Without a header no columns
                            ' exist at all. Either way the assignment throws, and the catch below
                            ' returns Nothing.
                            dr.Item(x) = data(x)
                        Next
                        _oDT.Rows.Add(dr)
                    End If
                Loop
                number_of_fields = _oDT.Columns.Count - 1
            End Using
            ' Marks every loaded row as Unchanged, so the caller receives a table with no pending
            ' changes.
            _oDT.AcceptChanges()
        Catch ex As Exception
            ' Any failure, whether a missing file, a malformed line or a bad row, discards the
            ' partial table, and the caller gets Nothing after the message box.
            _oDT = Nothing
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return _oDT
    End Function
    'Provjera sadrži li kontrola dozvoljeni tip za unos
    Public Function ControlAceptText(ByVal oObject As Object) As Boolean
        Dim bRetVal As Boolean = False
        Try
            If Not oObject Is Nothing Then
                ' Unwraps a SplitContainer one level to its focused child, so the type test below
                ' checks the control that is actually being edited.
                If TypeOf oObject Is SplitContainer Then
                    Dim oSplit As SplitContainer = CType(oObject, SplitContainer)
                    oObject = oSplit.ActiveControl
                End If
                If TypeOf oObject Is TextBox Then
                    bRetVal = True
                ElseIf TypeOf oObject Is DateTimePicker Then
                    bRetVal = True
                ElseIf TypeOf oObject Is Infragistics.Win.UltraWinEditors.UltraNumericEditor Then
                    bRetVal = True
                ElseIf TypeOf oObject Is Infragistics.Win.UltraWinEditors.UltraDateTimeEditor Then
                    bRetVal = True
                ElseIf TypeOf oObject Is Infragistics.Win.UltraWinEditors.UltraTextEditor Then
                    bRetVal = True
                ElseIf TypeOf oObject Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
                    bRetVal = True
                End If
            End If
        Catch ex As Exception

        End Try
        ' False for Nothing, for any type not listed and for any exception.
        Return bRetVal
    End Function
    Public Function CheckCroatian(ByVal sImput As String) As String
        Try
            ' Replacements run in order on the whole string. The first group maps stray characters
            ' to uppercase Croatian letters and also turns lowercase đ into Đ. Double quotes are
            ' deleted.
            sImput = sImput.Replace("Ă", "Ć")
            sImput = sImput.Replace("Ő", "Š")
            sImput = sImput.Replace("╚", "Č")
            sImput = sImput.Replace("Ä", "Ž")
            sImput = sImput.Replace("đ", "Đ")
            sImput = sImput.Replace("""", "")

            ' Maps bracket, caret, at-sign, tilde, brace and backslash characters to Croatian
            ' letters: the first four to capitals and the braces and tilde to lowercase. As a
            ' result, these characters can never survive in the output.
            sImput = sImput.Replace("^", "Č")
            sImput = sImput.Replace("[", "Š")
            sImput = sImput.Replace("]", "Ć")
            sImput = sImput.Replace("@", "Ž")
            sImput = sImput.Replace("~", "č")
            sImput = sImput.Replace("{", "š")
            sImput = sImput.Replace("}", "ć")
            sImput = sImput.Replace("\", "Đ")
            Return sImput
        Catch ex As Exception
            Return ""
        End Try
    End Function


    '----------------------------------------------------------------------
    ' Kreiranje vrijednosti iznosa u string formatu za web srvis
    '----------------------------------------------------------------------
    Public Function Get_String_Double_WebService(ByVal inVal As Double) As String
        Try
            Dim vAmount As Double
            ' The sign is handled separately. The absolute value is formatted here, and "-" is put
            ' back in front at the end.
            If inVal < 0 Then
                vAmount = inVal * -1
            Else
                vAmount = inVal
            End If
            vAmount = Math.Round(vAmount, 2)
            ' For 12.5 this gives intPart 12 and decPart 0.5, so decStr is "50" and the result is
            ' "12.50". A value too large for Integer makes CType throw, and the catch returns "".
            Dim intPart As Integer = CType(Math.Truncate(vAmount), Integer)
            Dim decPart As Double = Math.Round(vAmount - Math.Floor(vAmount), 2)
            Dim decStr As String = (decPart * 100).ToString()
            ' A whole number gives decPart 0 and decStr "0", which is padded here so that 3
            ' becomes "3.00".
            If (decStr.Length = 1) Then decStr = "0" & decStr

            Dim punoBroj As String
            If (inVal < 0) Then
                punoBroj = "-" & intPart.ToString() & "." & decStr
            Else
                punoBroj = intPart.ToString() & "." & decStr
            End If
            Return punoBroj
        Catch ex As Exception
            ErrorFileWrite("3399023200" + vbCrLf + ex.ToString)
            Return ""
        End Try
    End Function
    '----------------------------------------------------------------------
    ' Kreiranje datuma u string formatu za web srvis
    '----------------------------------------------------------------------
    Public Function Get_String_Date_ForService(ByVal inObj As Date) As String
        Try
            Dim sDay As String = inObj.Day.ToString()
            Dim sMont As String = inObj.Month.ToString()
            Dim sYear As String = inObj.Year.ToString()

            ' Builds dd.MM.yyyy with two-digit day and month: day 5 and month 3 become "05" and
            ' "03".
            If sDay.Length = 1 Then sDay = "0" & sDay
            If sMont.Length = 1 Then sMont = "0" & sMont
            If sYear.Length = 1 Then sYear = "0" & sYear
            Dim sDate As String = sDay & "." & sMont & "." & sYear
            Return sDate
        Catch ex As Exception
            ErrorFileWrite("3399023201" + vbCrLf + ex.ToString)
            Return ""
        End Try
    End Function
    '----------------------------------------------------------------------
    ' Kreiranje datuma u string formatu za web srvis
    '----------------------------------------------------------------------
    Public Function Get_String_DateTime_ForService(ByVal inObj As Date) As String
        Try
            Dim sDay As String = inObj.Day.ToString()
            Dim sMont As String = inObj.Month.ToString()
            Dim sYear As String = inObj.Year.ToString()
            Dim sHour As String = inObj.Hour.ToString()
            Dim sMinute As String = inObj.Minute.ToString()
            Dim sSecond As String = inObj.Second.ToString()

            If sDay.Length = 1 Then sDay = "0" & sDay
            If sMont.Length = 1 Then sMont = "0" & sMont
            If sYear.Length = 1 Then sYear = "0" & sYear
            If sHour.Length = 1 Then sHour = "0" & sHour
            If sMinute.Length = 1 Then sMinute = "0" & sMinute
            If sSecond.Length = 1 Then sSecond = "0" & sSecond
            ' Gives the same day-first date followed by "T" and a zero-padded HH:mm:ss time.
            ' Get_Date_FromWebServiceString parses this form back.
            Dim sDate As String = sDay & "." & sMont & "." & sYear & "T" & sHour & ":" & sMinute & ":" & sSecond
            Return sDate
        Catch ex As Exception
            ErrorFileWrite("3399023202" + vbCrLf + ex.ToString)
            Return ""
        End Try
    End Function
    '----------------------------------------------------------------------
    ' Snimanje u error datoteku
    '----------------------------------------------------------------------
    Public Sub ErrorFileWrite(ByVal message As String)
        Try
            ' Only shows the message, prefixed by the caller's numeric code, in a modal error box;
            ' nothing is written to disk. Any failure to show it is ignored.
            MessageBox.Show(message, "Greška!!!!!!!!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception

        End Try
    End Sub
    '----------------------------------------------------------------------
    ' Kreiranje datuma iz web string formata
    '----------------------------------------------------------------------
    Public Function Get_Date_FromWebServiceString(ByVal inObj As String) As Date
        Try
            ' Expects the exact form dd.MM.yyyyTHH:mm:ss. Input without "T", with missing parts or
            ' with non-numeric parts throws inside the Try. The error is then reported and Nothing
            ' is returned, which for a Date is the type's default value.
            Dim sDate() As String = inObj.Split("T"c)
            Dim sDD_MM_YYYY() As String = sDate(0).Split("."c)
            Dim sHH_MM_SS() As String = sDate(1).Split(":"c)
            Dim dDate As Date = New Date(CInt(sDD_MM_YYYY(2)), CInt(sDD_MM_YYYY(1)), CInt(sDD_MM_YYYY(0)), CInt(sHH_MM_SS(0)), CInt(sHH_MM_SS(1)), CInt(sHH_MM_SS(2)))
            Return dDate
        Catch ex As Exception
            ErrorFileWrite("3399023203" + vbCrLf + ex.ToString)
            Return Nothing
        End Try
    End Function
    Public Function RemoveFileIlegalCharacters(ByVal StringToCheck As String) As String
        ' The commas only separate the entries for Split, so commas in the input are kept.
        Dim strInvalidChars As String = "\,/,:,*,?,"",<,>,|,."
        Dim strBadChar() As String = Split(strInvalidChars, ",")
        ' Spaces become underscores first, and then each listed character, including the period,
        ' is removed: "my file.txt" becomes "my_filetxt".
        Dim strName As String = Replace(StringToCheck, " ", "_")
        Dim i As Integer
        For i = 0 To strBadChar.Length - 1
            strName = Replace(strName, strBadChar(i), "")
        Next
        Return strName
    End Function
    'Računanja kontrolnog broja MOD 11 
    Public Function MOD_11(ByVal number As String) As String
        Dim i, pom() As Integer
        Dim control As Integer
        Dim weight(), br(), sum As Integer
        ReDim weight(number.Length - 1)
        number = number.Trim
        ReDim br(number.Length - 1)
        ReDim pom(number.Length - 1)
        For i = 0 To number.Length - 1
            ' Weights run from right to left starting at 2: the digit at index i gets length+1-i,
            ' and any weight above 10 becomes 0. For "123" the weights are 4, 3 and 2.
            If (number.Length + 1 - i) > 10 Then
                br(i) = 0
            Else
                br(i) = number.Length + 1 - i
            End If
            ' A non-digit character makes Integer.Parse throw, and there is no catch here, so the
            ' exception reaches the caller.
            pom(i) = Integer.Parse(CStr(number(i)))
        Next
        For i = 0 To number.Length - 1
            weight(i) = br(i) * pom(i)
        Next
        sum = 0
        For i = 0 To number.Length - 1
            sum = sum + weight(i)
        Next
        ' For "123" the sum is 4+6+6=16, 16 Mod 11 = 5 and 11-5 = 6, so "6" is returned. Results
        ' of 10 or 11 are both returned as "0".
        control = sum Mod 11
        control = 11 - control
        If control = 10 Then
            Return "0"
        ElseIf control = 11 Then
            Return "0"
        Else
            Return control.ToString
        End If
    End Function
    'Kreiranje HR Mod 10-11 ISO 7064 , Hibridni sustav
    Public Function MOD_10_11_ISO7064_Hibridni(ByVal sImput As String) As String
        Dim provjerni_broj, broj As Integer
        Dim korak As Integer = 10
        Dim korak1 As Integer
        Dim korak2 As Integer
        ' The running remainder starts at 10. For each digit, (digit + remainder) Mod 10 is taken,
        ' with 0 counted as 10; that is doubled and reduced Mod 11. For "12" the remainder goes 10
        ' → 2 → 8.
        For i As Integer = 0 To sImput.Length - 1
            broj = Convert.ToInt32(sImput(i).ToString)
            korak1 = broj + korak
            korak2 = korak1 Mod 10
            If korak2 = 0 Then korak2 = 10
            broj = korak2 * 2
            korak = broj Mod 11
        Next
        ' The remainder always stays between 1 and 10, so the result is one digit. For "12" it is
        ' 11-8=3, and an empty input gives 11-10=1. A non-digit character makes Convert.ToInt32
        ' throw to the caller.
        provjerni_broj = 11 - korak
        If provjerni_broj = 10 Then provjerni_broj = 0
        Return CStr(provjerni_broj)
    End Function

    'Kreiranje posebnog ispisa
    Public Function SetIspis(ByVal sMain As String, ByVal sMessageToAdd As String) As String
        Try
            ' A line break is added only when there is already non-blank text: "" plus "A" gives
            ' "A", and "A" plus "B" gives "A" and "B" on two lines. A Nothing sMain throws on
            ' Trim, so it is returned unchanged after the error is shown.
            If Not sMain.Trim = "" Then
                sMain = sMain & vbCrLf
            End If
            sMain = sMain & sMessageToAdd
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return sMain
    End Function
    Public Sub Byte2Image(ByRef NewImage As Image, ByVal ByteArr As Byte())
        Try
            ' ovdje provjeravam, ako dobijem premali byte array (npr samo 1 byte) na ulazu,
            ' to znači da nemam pravi byte array. U tom slučaju prekidam update
            If ByteArr.GetUpperBound(0) > 0 Then
                ' The stream is left open because GDI+ needs the source stream for the whole life
                ' of an image created with FromStream.
                Dim NewMemoryStream As MemoryStream = New MemoryStream(ByteArr)
                NewImage = System.Drawing.Image.FromStream(NewMemoryStream)
            Else
                NewImage = Nothing
            End If
        Catch exc As Exception
            NewImage = Nothing
        End Try
    End Sub
    Public Function BytesToImage(ByVal ImageBytes As Byte()) As Image
        ' Has no guards: a Nothing or invalid array throws to the caller.
        Dim Ms As New MemoryStream(ImageBytes)
        Return Image.FromStream(Ms)
    End Function
    Public Function ImageToBytes(ByVal Image As Image) As Byte()
        Dim Ms As New MemoryStream()
        ' Always re-encodes as JPEG, whatever the original format was.
        Image.Save(Ms, ImageFormat.Jpeg)
        Return Ms.ToArray
    End Function

    Public Function ConvertImageFiletoBytes(ByVal ImageFilePath As String) As Byte()
        Dim _ByteArray As Byte() = Nothing
        If String.IsNullOrEmpty(ImageFilePath) Then
            ' A null or empty path throws before the Try, so it is not turned into a Nothing
            ' result.
            Throw New ArgumentNullException("Image File Name Cannot be Null or Empty", "ImageFilePath")
        End If
        Try
            Dim _FileInfo As New System.IO.FileInfo(ImageFilePath)
            Dim _NumBytes As Long = _FileInfo.Length
            Dim _FStream As New System.IO.FileStream(ImageFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim _BinaryReader As New System.IO.BinaryReader(_FStream)
            _ByteArray = _BinaryReader.ReadBytes(Convert.ToInt32(_NumBytes))
            _FileInfo = Nothing
            _NumBytes = 0
            _FStream.Close()
            _FStream.Dispose()
            _BinaryReader.Close()
            'Return the byte data
            Return _ByteArray
        Catch _Exception As Exception
            ' Any I/O failure returns Nothing, including a file too large for Convert.ToInt32.
            Return Nothing
        End Try
    End Function
    Public Sub StartProces(ByVal sLink As String)
        Try
            sLink = sLink.Trim
            If sLink.Trim.Length > 0 Then
                Dim oProcess As New System.Diagnostics.Process
                With oProcess
                    .StartInfo.CreateNoWindow = True
                    ' Because shell execute is used, a URL or document path opens in the program
                    ' associated with it, not only executables. Blank input does nothing.
                    .StartInfo.UseShellExecute = True
                    .StartInfo.FileName = sLink
                End With
                oProcess.Start()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub GridRowSelect(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal iID As Integer, ByVal sColumnKey As String)
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        'Kada nova transakcija zatvara postojeću transakciju
        Try
            If iID > 0 Then
                For Each oRow In oGrid.Rows.GetRowEnumerator(Infragistics.Win.UltraWinGrid.GridRowType.DataRow, Nothing, Nothing)
                    ' The first data row whose column equals iID becomes active. If nothing
                    ' matches, or iID is 0 or negative, the active row is cleared below.
                    If iID = mod_Global.GetValue(oRow, sColumnKey) Then
                        oGrid.ActiveRow = oRow
                        Return
                    End If
                Next
            End If
            oGrid.ActiveRow = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Public Sub GridRowSelect(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal gID As Guid, ByVal sColumnKey As String)
        Try

            ' Unlike the Integer overload, this one checks only the grid's top-level Rows by
            ' index. When nothing matches, or the ID is Guid.Empty, the current active row is left
            ' as it is.
            If gID <> Guid.Empty Then
                Dim i As Integer
                For i = 0 To oGrid.Rows.Count - 1
                    If (gID.Equals(mod_Global.GetValue(oGrid.Rows(i), sColumnKey))) Then
                        oGrid.ActiveRow = oGrid.Rows(i)
                        Return
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Function Date_to_SQLDate(ByVal myDate As DateTime) As String
        Dim sDate As String = ""
        Try
            ' Produces a quoted year-month-day text without zero padding, so month 3 and day 5 end
            ' in "-3-5'". The surrounding single quotes let it be placed directly into SQL text.
            sDate = "'" & myDate.Year.ToString & "-" & myDate.Month.ToString & "-" & myDate.Day.ToString & "'"
        Catch ex As Exception
        End Try
        Return sDate
    End Function
    ''' <summary>
    ''' A parameterless Sub delegate with no return value.
    ''' </summary>
    Public Delegate Sub SetActivateForm()

End Module

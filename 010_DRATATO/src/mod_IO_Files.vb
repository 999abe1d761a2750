' Collects file-system helpers used by the rest of the program. They download a URL to disk,
' decode Base64 text into PDF files and test whether a file is locked. Others list directory
' contents as DataTable or DataView rows and move tables to and from delimited text. Most helpers
' catch every exception and report failure through a Boolean, Nothing or a ResultStruct. That
' ResultStruct has iCodeID 1 on success and -1 on an exception, with the message in sMessage.
' DataTable2CSV always writes, and OpenDelimitedFile by default reads, code page 1250.
Imports System.IO
Imports System.Text
Imports System.Net

Public Module mod_IO_Files

    ''' <summary>
    ''' Any failure, such as an unreachable host or an unwritable path, is swallowed and reported
    ''' only as False; the Using block disposes the WebClient either way.
    ''' </summary>
    Public Function Download_HTTP_file(sLink As String, sPath As String) As Boolean
        Try
            Using oDownloader As New WebClient()
                oDownloader.DownloadFile(sLink, sPath)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function DECODE_BASE64_txtFILE_TO_pdfFILE(ByVal sFile As String) As Boolean
        ' Function used to decode Base64 string from text file ... decode and save to pdf file
        Dim ReadOutputFileResponse As System.IO.StreamReader

        ' A missing source file returns False without touching the disk, the same result as a
        ' decode failure below.
        If System.IO.File.Exists(sFile) Then
            Try

                ' The whole file is read as one string; FromBase64String ignores whitespace such
                ' as line breaks, so wrapped Base64 text still decodes.
                ReadOutputFileResponse = New System.IO.StreamReader(sFile)
                Dim sBase64EncodedISO As String = ReadOutputFileResponse.ReadToEnd()
                ReadOutputFileResponse.Close()
                ReadOutputFileResponse.Dispose()

                ' Only the extension is swapped, so "c:\data\scan.txt" becomes "c:\data\scan.pdf"
                ' and the PDF lands beside the source file. A source that already ends in .pdf
                ' returns False.
                Dim sFILE_PDF As String = System.IO.Path.ChangeExtension(sFile, ".pdf")
                If String.Equals(sFILE_PDF, sFile, StringComparison.OrdinalIgnoreCase) Then Return False

                ' Text that is not valid Base64 throws FormatException here, which is caught
                ' below, and because this comes before File.Open no PDF is created.
                Dim binPDF As Byte() = System.Convert.FromBase64String(sBase64EncodedISO)

                ' FileMode.Create truncates and overwrites an existing PDF of the same name.
                Using WrtieToPDF As New System.IO.BinaryWriter(System.IO.File.Open(sFILE_PDF, FileMode.Create))
                    WrtieToPDF.Write(binPDF)
                    WrtieToPDF.Close()
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The caller picks the full output path, and the bytes are written to it whatever extension
    ''' sPath has.
    ''' </summary>
    Public Function DECODE_BASE64_STRING_TO_pdfFILE(ByVal sBASE64_STRING As String, ByVal sPath As String) As Boolean
        ' Function used to decode Base64 string from Twilliu provider 

        Try

            'DECODE MEDIA OBHECT FROM TWILLIU
            Dim binPDF As Byte() = System.Convert.FromBase64String(sBASE64_STRING)

            ' Decoding already happened above, so bad Base64 leaves no file at sPath.
            Dim WrtieToPDF As New System.IO.BinaryWriter(System.IO.File.Open(sPath, FileMode.Create))
            WrtieToPDF.Write(binPDF)
            WrtieToPDF.Close()


        Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tab-separated shortcut for the three-argument overload below.
    ''' </summary>
    Public Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String)

        DataTable2CSV(table, filename, Constants.vbTab)

    End Sub

    ''' <summary>
    ''' Tests for a lock by opening the file for read/write with LockReadWrite sharing; if another
    ''' process holds it, FileOpen throws and the file counts as in use. Any other open failure,
    ''' such as a read-only file or missing rights, also returns True, and a file that does not
    ''' exist returns False.
    ''' </summary>
    Public Function FileInUse(ByVal sFile As String) As Boolean
        If File.Exists(sFile) Then
            Try
                ' FreeFile hands out an unused legacy VB file number, so this check does not clash
                ' with other FileOpen handles.
                Dim i As Short = CShort(FreeFile())
                FileOpen(i, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite, -1)
                FileClose(i)
            Catch
                Return True
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Names are matched by a case-sensitive substring search; an empty in_TextInside matches every
    ''' name because IndexOf("") returns 0.
    ''' </summary>
    Public Function GetFilesFromSpecificLocation(ByVal in_Dirpath As String, ByVal in_TextInside As String) As DataView
        ' Function used to read  
        ' in_TextInside is "" ... all files 
        ' in_TextInside is "<some_text>" ... files containing <some_text>
        Dim oNewDataTable As DataTable
        oNewDataTable = New DataTable

        With oNewDataTable.Columns
            .Add("FileNameFull", Type.GetType("System.String"))
            .Add("FileName", Type.GetType("System.String"))
            .Add("FileExt", Type.GetType("System.String"))
            .Add("CreationTime", Type.GetType("System.DateTime"))

        End With

        ' Declare variables for finding file information.
        Dim dirInfo As IO.DirectoryInfo
        Dim files() As IO.FileInfo
        Dim fileInfoItem As IO.FileInfo

        Dim strName As String

        Try
            ' Get file information.
            dirInfo = New IO.DirectoryInfo(in_Dirpath)
            ' Only the top directory is scanned; a missing directory or denied access throws, and
            ' the function returns Nothing.
            files = dirInfo.GetFiles()

            For Each fileInfoItem In files

                strName = fileInfoItem.Name
                If strName.IndexOf(in_TextInside) > -1 Then

                    Dim oNewRow As DataRow = oNewDataTable.NewRow
                    With oNewRow
                        .Item(0) = fileInfoItem.FullName
                        .Item(1) = fileInfoItem.Name
                        .Item(2) = fileInfoItem.Extension
                        .Item(3) = fileInfoItem.CreationTime
                        oNewDataTable.Rows.Add(oNewRow)
                    End With
                End If
            Next fileInfoItem
            'returns sorted slice
            Dim oDataView As DataView = oNewDataTable.DefaultView
            ' Ascending CreationTime puts the oldest file first; the view is over the table, so
            ' callers see rows in that order through it.
            oDataView.Sort = "CreationTime"

            Return oDataView

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The writer opens in append mode, so each call adds a header line plus rows after any
    ''' existing content instead of replacing the file. Values are written without quoting or
    ''' escaping.
    ''' </summary>
    Public Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String, ByVal sepChar As String)

        Dim writer As System.IO.StreamWriter = Nothing
        Try
            writer = New System.IO.StreamWriter(filename, True, System.Text.Encoding.GetEncoding(1250))

            ' first write a line with the columns name
            Dim sep As String = ""
            Dim builder As New System.Text.StringBuilder
            For Each col As DataColumn In table.Columns
                builder.Append(sep).Append(col.ColumnName)
                sep = sepChar
            Next
            writer.WriteLine(builder.ToString)

            ' then write all the rows
            For Each row As DataRow In table.Rows
                sep = ""
                builder = New System.Text.StringBuilder

                For Each col As DataColumn In table.Columns
                    ' Append takes the value's string form, so a DBNull cell becomes an empty
                    ' field.
                    builder.Append(sep).Append(row(col.ColumnName))
                    sep = sepChar
                Next
                writer.WriteLine(builder.ToString)
            Next
        Finally
            ' Closing in Finally flushes and releases the file even when a row throws, and the
            ' exception still reaches the caller.
            If Not IsNothing(writer) Then writer.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a DataTable of string columns from a delimited text file. With a header, the first
    ''' record names the columns. Without one, the first record sets the column count under default
    ''' names and is also kept as data. Any read or parse error shows a message box and returns
    ''' Nothing.
    ''' </summary>
    Public Function OpenDelimitedFile(ByVal sPath As String, ByVal bHaveHeader As Boolean, ByVal sDelimiter As String, Optional ByVal iCodePage As Integer = 1250) As DataTable
        Dim dtDT As New DataTable
        Dim [iF] As Integer, iLastFieldIndex As Integer
        Dim bFirst As Boolean = True
        Dim bOverFlow As Boolean = False
        Static currentRow As String()
        Dim drOneDataRow As DataRow

        Try
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(sPath, System.Text.Encoding.GetEncoding(iCodePage))

                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(sDelimiter)

                Do While Not MyReader.EndOfData
                    currentRow = MyReader.ReadFields()

                    ' Example: lines "id;name" and "1;Ann" give columns id and name with one row;
                    ' with bHaveHeader False they give two rows, the first holding "id" and
                    ' "name".
                    If bFirst And bHaveHeader Then
                        For [iF] = 0 To currentRow.Length - 1
                            ' Duplicate header names make Columns.Add throw, so such a file ends
                            ' in the Catch.
                            dtDT.Columns.Add(currentRow([iF]))
                        Next
                        bFirst = False
                    ElseIf bFirst Then
                        bFirst = False
                        drOneDataRow = dtDT.NewRow
                        For [iF] = 0 To currentRow.Length - 1
                            dtDT.Columns.Add()
                            drOneDataRow([iF]) = currentRow([iF])
                        Next
                        dtDT.Rows.Add(drOneDataRow)
                    Else
                        ' Later records fill the existing columns; a record with more fields than
                        ' columns throws on the index and discards the whole read, while a shorter
                        ' one leaves the rest DBNull.
                        drOneDataRow = dtDT.NewRow()
                        For [iF] = 0 To currentRow.Length - 1
                            drOneDataRow([iF]) = currentRow([iF])
                        Next
                        dtDT.Rows.Add(drOneDataRow)
                    End If
                Loop
                iLastFieldIndex = dtDT.Columns.Count - 1
            End Using
            ' AcceptChanges marks every loaded row Unchanged, so a caller's later edits show up as
            ' changes.
            dtDT.AcceptChanges()
        Catch ex As Exception
            dtDT = Nothing
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

        Return dtDT

    End Function
    ''' <summary>
    ''' Returns 1 when the subfolder is created, -2 when sPath does not exist (nothing is created),
    ''' and -1 with the message on an exception; a subfolder that already exists still gives 1.
    ''' </summary>
    Public Function CreateDirectory(ByVal sPath As String, ByVal sDirectoryName As String) As ResultStruct
        Dim tResult As New ResultStruct

        Try
            If System.IO.Directory.Exists(sPath) Then
                ' The backslash keeps "c:\data" plus "out" as "c:\data\out" rather than
                ' "c:\dataout".
                If Not sPath.EndsWith("\") Then sPath += "\"
                System.IO.Directory.CreateDirectory(sPath + sDirectoryName)
                tResult.iCodeID = 1
            Else
                tResult.iCodeID = -2
            End If

        Catch ex As Exception
            tResult.iCodeID = -1
            tResult.sMessage = ex.Message
        End Try

        Return tResult

    End Function

    ''' <summary>
    ''' Creates every missing folder along sPath, so, unlike the two-argument overload, the parent
    ''' need not exist.
    ''' </summary>
    Public Function CreateDirectory(ByVal sPath As String) As ResultStruct
        Dim tResult As New ResultStruct

        Try
            System.IO.Directory.CreateDirectory(sPath)
            tResult.iCodeID = 1
        Catch ex As Exception
            tResult.iCodeID = -1
            tResult.sMessage = ex.Message
        End Try

        Return tResult
    End Function


    Public Function mod_FileDelete(ByVal file_path As String) As ResultStruct
        Dim tResult As New ResultStruct
        Try
            ' File.Delete does not throw for a missing file in an existing folder, so that case
            ' still returns 1.
            System.IO.File.Delete(file_path)
            tResult.iCodeID = 1
        Catch ex As Exception
            tResult.iCodeID = -1
            tResult.sMessage = ex.Message
        End Try
        Return tResult
    End Function
    Public Function CopyFile(ByVal sSourceFullPath As String, ByVal DestinationFullPath As String) As ResultStruct
        Dim tResults As New ResultStruct
        Try
            ' The folder is everything before the last backslash, so "c:\out\a\b.pdf" gives
            ' "c:\out\a", which is created with its parents if absent. A path with no backslash
            ' makes Substring throw, which returns -1.
            Dim sDestinatioDirPath As String = DestinationFullPath.Substring(0, DestinationFullPath.LastIndexOf("\"))
            If Not System.IO.Directory.Exists(sDestinatioDirPath) Then
                System.IO.Directory.CreateDirectory(sDestinatioDirPath)
            End If

            ' Overwrite is True, so an existing destination file is replaced.
            System.IO.File.Copy(sSourceFullPath, DestinationFullPath, True)
            tResults.iCodeID = 1
        Catch ex As Exception
            tResults.iCodeID = -1
            tResults.sMessage = ex.Message
        End Try
        Return tResults
    End Function
    Public Function DirectoryExists(ByVal sPath As String) As Boolean
        Try

            If System.IO.Directory.Exists(sPath) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Walks Head_folder and every subfolder into a table named after the folder. Unlike
    ''' GetFilesFromSpecificLocation, exceptions such as an unreadable subfolder reach the caller,
    ''' and rows stay in enumeration order.
    ''' </summary>
    Public Function FileSystem_GetFilesDataTable(ByVal Head_folder As String) As DataTable
        Dim dtFiles As New DataTable(Head_folder)
        Dim colFullPath As New DataColumn("MediaFullPath")
        Dim colName As New DataColumn("MediaName")
        Dim colExt As New DataColumn("MediaExt")
        colFullPath.DataType = Type.GetType("System.String")
        colName.DataType = Type.GetType("System.String")
        colExt.DataType = Type.GetType("System.String")
        dtFiles.Columns.Add(colFullPath)
        dtFiles.Columns.Add(colName)
        dtFiles.Columns.Add(colExt)

        Dim oFileInfo As System.IO.FileInfo
        Dim sFileName As String, sName As String, sExt As String, sFullPath As String, sCreated As String
        Dim drRow As DataRow

        For Each sFile As String In System.IO.Directory.GetFiles(Head_folder, "*", SearchOption.AllDirectories)
            oFileInfo = New System.IO.FileInfo(sFile)
            sFileName = oFileInfo.Name
            sExt = oFileInfo.Extension
            sName = sFileName
            sFullPath = oFileInfo.FullName
            sCreated = CStr(oFileInfo.CreationTime)
            drRow = dtFiles.NewRow
            drRow(0) = sFullPath
            drRow(1) = sName
            drRow(2) = sExt
            dtFiles.Rows.Add(drRow)
        Next

        Return dtFiles
    End Function

    ''' <summary>
    ''' Codes set in this module: 1 for success, -1 for an exception with its message in sMessage,
    ''' and -2 only from CreateDirectory when the parent folder is missing.
    ''' </summary>
    Structure ResultStruct
        Public iCodeID As Integer
        Public sMessage As String
        Public sMessageDescription As String
    End Structure

End Module

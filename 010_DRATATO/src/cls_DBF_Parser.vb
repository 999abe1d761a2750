' Reads a dBASE table file into a DataTable, either through the Jet OLE DB provider or by decoding
' the file bytes directly. The direct parser maps the fixed header and each field descriptor onto
' packed structures and builds one typed column per descriptor. It then walks every record,
' skipping those flagged as deleted, and fills row values in the same descriptor order. IsNumber
' guards the numeric, float and date parsing, and JulianToDateTime turns the day numbers of T
' fields into dates. The Jet reader needs the folder and table name split from the path, while the
' parser takes the path and a code page for text fields.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Public Class cls_DBF_Parser

    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure DBFHeader
        Public version As Byte
        Public updateYear As Byte
        Public updateMonth As Byte
        Public updateDay As Byte
        Public numRecords As Integer
        Public headerLen As Short
        Public recordLen As Short
        Public reserved1 As Short
        Public incompleteTrans As Byte
        Public encryptionFlag As Byte
        Public reserved2 As Integer
        Public reserved3 As Long
        Public MDX As Byte
        Public language As Byte
        Public reserved4 As Short
    End Structure

    ''' <summary>
    ''' One field descriptor as stored after the header. The name is a fixed 11-character text, and
    ''' fieldType, fieldLen and the descriptor order are what the parser uses to type and slice each
    ''' record.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure FieldDescriptor
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=11)> _
        Public fieldName As String
        Public fieldType As Char
        Public address As Integer
        Public fieldLen As Byte
        Public count As Byte
        Public reserved1 As Short
        Public workArea As Byte
        Public reserved2 As Short
        Public flag As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> _
        Public reserved3() As Byte
        Public indexFlag As Byte
    End Structure

    ''' <summary>
    ''' The Jet provider treats the folder as the database and the file name without extension as
    ''' the table, so "dir\name.dbf" is queried as [name]. Any error is caught and the table is
    ''' returned as filled so far, which is usually empty. That includes a path with no backslash or
    ''' no dot, which makes Substring throw.
    ''' </summary>
    Public Shared Function ReadDBF_MicrosoftJet(ByVal dbfFile As String) As DataTable

        Dim rez As New DataTable

        Try
            Dim dir As String = dbfFile.Substring(0, dbfFile.LastIndexOf("\"))
            Dim tabela As String = dbfFile.Substring(dbfFile.LastIndexOf("\") + 1)
            tabela = tabela.Substring(0, tabela.LastIndexOf("."))

            Using conn As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dir & ";Extended Properties=dBASE IV;User ID=Admin;Password=;")
            conn.Open()
            ' Closing brackets are removed from the name so it cannot end the bracketed identifier
            ' early.
            Dim SQL As String = "select * from [" & tabela.Replace("]", "") & "] ;"

            Dim da As New System.Data.OleDb.OleDbDataAdapter()
            da.SelectCommand = New System.Data.OleDb.OleDbCommand(SQL, conn)
            da.Fill(rez)
            End Using

        Catch ex As Exception

        End Try

        Return rez
    End Function

    ''' <summary>
    ''' Returns an empty table when the file does not exist; other read errors are rethrown after
    ''' the file is closed. CODE_PAGE selects how C fields are decoded, with zero or less meaning
    ''' ASCII.
    ''' </summary>
    Public Shared Function ReadDBF_Parser(ByVal dbfFile As String, ByVal CODE_PAGE As Integer) As DataTable
        Dim started As Long = Date.Now.Ticks
        Dim table As New DataTable
        If Not File.Exists(dbfFile) Then
            Return table
        End If

        Dim br As BinaryReader
        Dim recordReader As BinaryReader
        Dim lnctr As Integer
        Dim dbfHdr As DBFHeader
        Dim fldDescArray As ArrayList
        Dim col As DataColumn
        Dim row As DataRow
        Dim colnum As Integer
        Dim bytebuffer() As Byte
        Dim bytebufferPtr As GCHandle
        Dim year As String
        Dim month As String
        Dim day As String
        Dim nhn As Long
        Dim nms As Long
        Dim nf As System.Globalization.NumberFormatInfo
        ' Numbers are parsed with a period as decimal separator and no group separator, so
        ' "1234.50" reads as 1234.50 whatever the machine culture.
        nf = New System.Globalization.CultureInfo("en-US", False).NumberFormat
        nf.NumberDecimalSeparator = "."
        nf.NumberGroupSeparator = ""
        nf.NumberDecimalDigits = 2
        Dim x As String
        Dim fd As FieldDescriptor
        br = Nothing
        Try
            Dim ENKODING As Text.Encoding = System.Text.Encoding.GetEncoding(1250)

            ' Code page 1250 here only affects PeekChar on the header; field values are decoded
            ' separately per type.
            br = New BinaryReader(File.OpenRead(dbfFile), ENKODING)

            ' read in the header info structure
            bytebuffer = br.ReadBytes(Marshal.SizeOf(GetType(DBFHeader)))

            ' The bytes are pinned so PtrToStructure can read them at a fixed address. The handle
            ' is freed straight after so the buffer is not held in place longer.
            bytebufferPtr = GCHandle.Alloc(bytebuffer, GCHandleType.Pinned)
            dbfHdr = CType(Marshal.PtrToStructure(bytebufferPtr.AddrOfPinnedObject, GetType(DBFHeader)), DBFHeader)
            bytebufferPtr.Free()

            fldDescArray = New ArrayList()
            ' have to do the following section for each field in the record:
            ' read in the field info structure
            ' 13 = 0x0D, the end-of-header marker
            While 13 <> br.PeekChar()
                ' read in the field info structure
                bytebuffer = br.ReadBytes(Marshal.SizeOf(GetType(FieldDescriptor)))
                ' Descriptors are read until the next byte is the 13 marker, so the list holds one
                ' entry per field, in file order.
                bytebufferPtr = GCHandle.Alloc(bytebuffer, GCHandleType.Pinned)
                fldDescArray.Add(CType(Marshal.PtrToStructure(bytebufferPtr.AddrOfPinnedObject, GetType(FieldDescriptor)), FieldDescriptor))
                bytebufferPtr.Free()
            End While

            ' now set position to read table data
            br.BaseStream.Seek(dbfHdr.headerLen + 1, SeekOrigin.Begin)

            ' read in the first record as an array of bytes
            bytebuffer = br.ReadBytes(dbfHdr.recordLen)
            ' create a new reader with a memory stream based on this byte array
            recordReader = New BinaryReader(New MemoryStream(bytebuffer))
            col = Nothing
            ' add the DataColumn to the internal DataTable object for each field
            For Each fd In fldDescArray
                x = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(fd.fieldLen))
                ' Only N, C, T, D, L and F are decoded. Any other type gets a String column that
                ' stays empty.
                Select Case fd.fieldType
                    Case "N"c
                        ' numeric
                        If x.IndexOf(".") > -1 Then
                            col = New DataColumn(fd.fieldName, GetType(Decimal))
                        Else
                            col = New DataColumn(fd.fieldName, GetType(Decimal))
                        End If
                    Case "C"c
                        ' string
                        col = New DataColumn(fd.fieldName, GetType(String))
                    Case "T"c
                        ' date/time
                        ' should be time span in ms since midnight
                        ' encoded as little endian long, julian day number
                        col = New DataColumn(fd.fieldName, GetType(DateTime))
                    Case "D"c
                        ' date in YYYYMMDD format
                        col = New DataColumn(fd.fieldName, GetType(DateTime))

                    Case "L"c
                        ' boolean
                        col = New DataColumn(fd.fieldName, GetType(Boolean))
                    Case "F"c
                        ' float
                        col = New DataColumn(fd.fieldName, GetType(Double))
                    Case Else
                        col = New DataColumn(fd.fieldName, GetType(String))
                End Select

                table.Columns.Add(col)
            Next

            ' Back to the start of the first record, this time including its deletion flag, which
            ' the loop reads first.
            br.BaseStream.Seek(dbfHdr.headerLen, SeekOrigin.Begin)

            ' Each pass consumes exactly recordLen bytes, so a record skipped as deleted still
            ' keeps the stream aligned. The table can end up with fewer rows than numRecords.
            For lnctr = 0 To dbfHdr.numRecords - 1
                ' read the next record to process
                bytebuffer = br.ReadBytes(dbfHdr.recordLen)
                recordReader = New BinaryReader(New MemoryStream(bytebuffer))

                ' 42 = 0x2A, deleted record marker
                If recordReader.ReadChar() = Chr(42) Then
                    Continue For
                End If

                ' colnum advances once per descriptor, matching the order in which the columns
                ' were added above.
                colnum = 0
                row = table.NewRow

                For Each fd In fldDescArray
                    Select Case fd.fieldType
                        Case "N"c
                            x = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(fd.fieldLen))
                            x = x.Trim
                            ' Blank or non-numeric text becomes 0 instead of DBNull, so "   12.50"
                            ' stores 12.50 and an empty field stores 0.
                            If IsNumber(x) Then

                                If x.IndexOf(".") > -1 Then
                                    If (x.IndexOf(".07") > -1) Then
                                        row(colnum) = Decimal.Parse(x.Trim, nf)
                                    Else
                                        row(colnum) = Decimal.Parse(x.Trim, nf)
                                    End If
                                    row(colnum) = Decimal.Parse(x.Trim, nf)
                                Else
                                    ' Parsed as Decimal, matching the column type.
                                    row(colnum) = Decimal.Parse(x, nf)
                                End If

                            Else
                                row(colnum) = 0
                            End If

                        Case "C"c
                            ' string
                            If CODE_PAGE > 0 Then
                                Dim codePageEncoding As Text.Encoding = System.Text.Encoding.GetEncoding(CODE_PAGE)
                                row(colnum) = CheckCroatian(codePageEncoding.GetString(recordReader.ReadBytes(fd.fieldLen)))
                            Else
                                row(colnum) = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(fd.fieldLen))
                            End If

                        Case "D"c
                            ' date in YYYYMMDD format
                            year = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(4))
                            month = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(2))
                            day = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(2))
                            ' skipping any error checking
                            row(colnum) = DBNull.Value
                            Try
                                If IsNumber(year) AndAlso IsNumber(month) AndAlso IsNumber(day) Then
                                    ' A year of 1900 or less keeps DBNull. A month such as 13
                                    ' makes DateTime throw, and the empty Catch leaves that value
                                    ' as DBNull too.
                                    If Integer.Parse(year) > 1900 Then
                                        row(colnum) = New DateTime(Integer.Parse(year), Integer.Parse(month), Integer.Parse(day))
                                    End If
                                End If
                            Catch
                            End Try

                        Case "T"c
                            ' date/time
                            ' julian date, ms into day - these decode as follows:
                            nhn = recordReader.ReadInt32
                            ' The second Int32 is milliseconds since midnight. Multiplying by
                            ' 10000 converts it to ticks, so 3600000 ms becomes 36000000000 ticks,
                            ' one hour.
                            nms = recordReader.ReadInt32 * 10000L
                            ' A zero day number marks an empty value and stays DBNull.
                            If nhn = 0 Then
                                row(colnum) = DBNull.Value
                            Else
                                row(colnum) = JulianToDateTime(nhn).AddTicks(nms)
                            End If

                        Case "L"c
                            ' boolean
                            If "YyTt".IndexOf(Chr(recordReader.ReadByte())) > -1 Then
                                ' "Y", "y", "T" and "t" count as True. Every other value is
                                ' False.
                                row(colnum) = True
                            Else
                                row(colnum) = False
                            End If
                        Case "F"c
                            ' float
                            x = System.Text.Encoding.ASCII.GetString(recordReader.ReadBytes(fd.fieldLen))
                            ' Unlike N fields the text is not trimmed first; non-numeric text
                            ' stores 0.
                            If IsNumber(x) Then
                                row(colnum) = Double.Parse(x, nf)
                            Else
                                row(colnum) = 0.0F
                            End If
                        Case Else
                            ' The bytes are still read so later fields in the record stay aligned.
                            recordReader.ReadBytes(fd.fieldLen)
                            row(colnum) = DBNull.Value
                    End Select

                    colnum = colnum + 1
                Next
                recordReader.Close()
                table.Rows.Add(row)
            Next


        Catch ex As Exception
            ' Rethrows with the original stack; the Finally closes the file reader either way.
            Throw
        Finally
            If br IsNot Nothing Then br.Close()

        End Try

        Dim t As Long = Date.Now.Ticks - started

        Return table
    End Function

    ''' <summary>
    ''' A leading period gets a zero prefix, so ".5" is tested as "0.5". A Nothing argument throws
    ''' inside StartsWith and yields False.
    ''' </summary>
    Public Shared Function IsNumber(ByVal numberString As String) As Boolean
        Try
            If numberString.StartsWith(".") Then
                numberString = "0" & numberString

            End If
            Return IsNumeric(numberString)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns a Julian day number into a Gregorian date with whole-number Floor arithmetic. Months
    ''' are counted from March internally, so a j_I of 11 or 12 makes q equal 1, which wraps mon to
    ''' 1 or 2 and adds one to the year.
    ''' </summary>
    Private Shared Function JulianToDateTime(ByVal lJDN As Long) As DateTime
        ' NOTE: This code does NOT handle BC dates

        Dim p, q, y, j_F, j_E, j_G, h, mon, j_I, j_J As Double
        p = Convert.ToDouble(lJDN)
        q = p + 68569
        j_F = Math.Floor(4 * q / 146097)
        h = q - Math.Floor((146097 * j_F + 3) / 4.0)
        j_E = Math.Floor(4000 * (h + 1) / 1461001)
        j_G = h - Math.Floor(1461 * j_E / 4) + 31
        j_I = Math.Floor(80 * j_G / 2447)
        j_J = j_G - Math.Floor(2447 * j_I / 80)
        q = Math.Floor(j_I / 11)
        mon = j_I + 2 - 12 * q
        y = 100 * (j_F - 49) + j_E + q

        Return New DateTime(Convert.ToInt32(y), Convert.ToInt32(mon), Convert.ToInt32(j_J))
    End Function

End Class

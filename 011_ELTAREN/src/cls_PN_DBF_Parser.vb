Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Data.OleDb

''' <summary>
''' Reads a dBase file into a DataTable, either through the Jet OLE DB provider or by parsing
''' the header, the field descriptors and the fixed-length records directly.
''' </summary>
Public Class cls_PN_DBF_Parser

    ' PACK ( 1 ) 
    ' means that the structure should be packed on byte boundaries. 
    ' Visual Basic .NET is almost always aligned on the native routine boundary,
    ' so we must tell Visual Basic .NET to pack it on byte boundaries instead.
    ' WITHOUT PACK(1) it causes incorrect field details in FieldDescriptor structure – so avoid it. 

    ''' <summary>
    ''' Dbase 3 File Header Structure - 32 Bytes fixed length
    ''' </summary>
    ''' <remarks></remarks>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure DBFHeader
        ''' <summary>
        ''' The field sizes add up to exactly 32 bytes only with Pack:=1. Marshal.SizeOf of this
        ''' structure decides how many header bytes are read, so adding or resizing a field
        ''' shifts everything read after it.
        ''' </summary>
        Public version As Byte              ' Version number
        Public updateYear As Byte           ' Date of last update
        Public updateMonth As Byte
        Public updateDay As Byte
        Public numRecords As Integer        ' Number of records in database
        Public headerLen As Short           ' Length of header in bytes
        Public recordLen As Short           ' Length of each record
        Public reserved1 As Short           ' not used
        Public incompleteTrans As Byte      ' Incomplete transaction
        Public encryptionFlag As Byte       ' Encryption flag
        Public reserved2 As Integer         ' not used
        Public reserved3 As Long            ' not used for non-networked use
        Public MDX As Byte                  ' Production MDX file existance in dbf
        Public language As Byte             ' Language ID
        Public reserved4 As Short           ' not used
    End Structure

    ''' <summary>
    ''' Each Field Descriptor Structure - 32 bytes.
    ''' </summary>
    ''' <remarks></remarks>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure FieldDescriptor
        ''' <summary>
        ''' With fieldType marshalled as one byte, the sizes add up to 32
        ''' (11+1+4+1+1+2+1+2+1+7+1), and each descriptor read consumes exactly that many bytes.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=11)> _
        Public fieldName As String          ' Name of field in ASCII zero-filled
        Public fieldType As Char            ' Type of Field
        Public address As Integer           ' Not used in Dbase
        Public fieldLen As Byte             ' Length of field in bytes (binary)
        Public count As Byte                ' Field decimal count in bytes
        Public reserved1 As Short           ' not used
        Public workArea As Byte             ' Work area ID
        Public reserved2 As Short           ' not used
        Public flag As Byte                 ' Set field if field is used in a .MDX 
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> _
        Public reserved3 As Byte()
        Public indexFlag As Byte
    End Structure

    ''' <summary>
    ''' Read dbf file by using ODBC jet driver-- also works great  
    ''' Supports dbase 4 format
    ''' </summary>
    ''' <param name="dbfFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReadDBF_MicrosoftJet(dbfFile As String) As DataTable

        Dim dataTab As New DataTable

        Try
            ' Jet treats the folder as the database and the file name without its extension as
            ' the table. The path therefore needs both a backslash and a dot; without them
            ' Substring throws and the empty table is returned.
            Dim dbfDir As String = dbfFile.Substring(0, dbfFile.LastIndexOf("\"))
            Dim dbfTable As String = dbfFile.Substring(dbfFile.LastIndexOf("\") + 1)
            dbfTable = dbfTable.Substring(0, dbfTable.LastIndexOf("."))
            Dim cs As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbfDir & ";Extended Properties=dBASE IV;" & _
                                "User ID=Admin;Password=;"
            Using ocConnection As OleDbConnection = New OleDbConnection(cs)
            ocConnection.Open()
            ' Closing brackets in the table name are doubled so the name cannot end the
            ' bracketed identifier early.
            Dim s As String = "select * from [" & dbfTable.Replace("]", "]]") & "] ;"
            Dim cmd As New OleDbDataAdapter
            cmd.SelectCommand = New OleDbCommand(s, ocConnection)
            ' Any failure while opening or filling is swallowed and yields an empty table with
            ' no columns.
            cmd.Fill(dataTab)
            End Using
        Catch ex As Exception
        End Try

        Return dataTab

    End Function

    ''' <summary>
    ''' Parse Dbf file
    ''' </summary>
    ''' <param name="dbfFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReadDBF_Parser(dbfFile As String) As DataTable

        Dim ticksStart As Long = Date.Now.Ticks


        Dim dataTab As New DataTable

        ' check file exists
        If (Not File.Exists(dbfFile)) Then
            ' A missing file gives an empty table with no columns rather than an exception.
            Return dataTab
        End If

        ' Read in all the field descriptors. Per the spec, 13 (0Dh) marks the end of the field descriptors
        ' ReadInt32 / Int32 => 4 bytes
        ' ReadChar => 1 - 2 bytes

        ' make global NumberFormatInfo to handle dot and comma differently...
        Dim cultureUS As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
        ' Built with useUserOverride False so the user's regional settings cannot change the
        ' separators. Numeric fields in the file are always parsed with a dot.
        Dim providerUS As System.Globalization.NumberFormatInfo = cultureUS.NumberFormat

        providerUS.NumberDecimalSeparator = "."
        providerUS.NumberGroupSeparator = ""
        providerUS.NumberDecimalDigits = 2 ' point is included in DecimalDigits length...

        Dim binaryReader As BinaryReader = Nothing

        Try

            binaryReader = _
               New BinaryReader(File.OpenRead(dbfFile))
            Dim buffer As Byte() = _
               binaryReader.ReadBytes(Marshal.SizeOf(GetType(DBFHeader)))

            ' The buffer is pinned so PtrToStructure reads from a fixed address, and the
            ' handle is released straight after.
            Dim pinedArray As GCHandle = _
               GCHandle.Alloc(buffer, GCHandleType.Pinned)
            Dim header As DBFHeader = _
               CType(Marshal.PtrToStructure(pinedArray.AddrOfPinnedObject(),
               GetType(DBFHeader)), DBFHeader)
            pinedArray.Free()

            Dim fieldDescriptors As New ArrayList
            Dim field As FieldDescriptor
            ' Descriptors follow the header at 32 bytes each until the byte 13 terminator.
            While (13 <> binaryReader.PeekChar())

                buffer = binaryReader.ReadBytes(
                   Marshal.SizeOf(GetType(FieldDescriptor)))

                pinedArray = _
                   GCHandle.Alloc(buffer, GCHandleType.Pinned)
                fieldDescriptors.Add(
                   CType(Marshal.PtrToStructure(
                   pinedArray.AddrOfPinnedObject(),
                   GetType(FieldDescriptor)), FieldDescriptor))

                pinedArray.Free()

            End While

            ' IF WE DON"T USE POKE SHIFT THROWS CORRECT DATA
            binaryReader.BaseStream.Seek(header.headerLen + 1, SeekOrigin.Begin)

            ' Read in the first row of records, we need this to help determine column types below
            buffer = binaryReader.ReadBytes(header.recordLen)

            ' Column types come from fieldType alone, so this sample of the first record does
            ' not change them.
            Dim binaryReader2 As BinaryReader = New BinaryReader(New MemoryStream(buffer))

            '  Create the DataTable
            Dim dc As DataColumn = Nothing
            Dim s As String
            ' N, C, T, D, L and F are mapped, any other type is kept as text, and the row loop
            ' handles the same set.
            ' Columns are added in descriptor order, which fieldIndex relies on.
            For Each field In fieldDescriptors

                s = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(field.fieldLen))

                Select Case field.fieldType

                    Case "N"
                        If s.IndexOf(".") > -1 Then
                            dc = New DataColumn(field.fieldName, GetType(Decimal)) ' USE DECIMAL so we dont lose precision 2.** != 2.** CRASH
                        Else
                            dc = New DataColumn(field.fieldName, GetType(Decimal))
                        End If

                    Case "C"
                        dc = New DataColumn(field.fieldName, GetType(String))

                    Case "T"
                        dc = New DataColumn(field.fieldName, GetType(System.DateTime))

                    Case "D"
                        dc = New DataColumn(field.fieldName, GetType(System.DateTime))

                    Case "L"
                        dc = New DataColumn(field.fieldName, GetType(Boolean))

                    Case "F"
                        dc = New DataColumn(field.fieldName, GetType(Double))

                    Case Else
                        dc = New DataColumn(field.fieldName, GetType(String))

                End Select

                dataTab.Columns.Add(dc)

            Next

            Dim fieldIndex As Integer

            ' prepare position to read data rows
            binaryReader.BaseStream.Seek(header.headerLen, SeekOrigin.Begin)

            ' Rows start at headerLen. Each record is recordLen bytes long and its first byte
            ' is the deletion flag. numRecords also counts deleted records, so the table may
            ' hold fewer rows.
            For rows = 0 To header.numRecords - 1

                buffer = binaryReader.ReadBytes(header.recordLen)

                ' Second reader used for data rows
                binaryReader2 = New BinaryReader(New MemoryStream(buffer))

                ' Is this row deleted
                If (binaryReader2.ReadChar() = "*") Then
                    Continue For
                End If

                fieldIndex = 0

                Dim dr As DataRow = dataTab.NewRow()

                For Each field In fieldDescriptors
                    Dim sField As String
                    Select Case field.fieldType

                        Case "N"

                            sField = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(field.fieldLen))


                            ' Blank or non-numeric N values become 0, never DBNull.
                            sField = sField.Trim()

                            If IsNumber(sField) Then
                                If sField.IndexOf(".") > -1 Then
                                    ' check decimal place
                                    If sField.IndexOf(".07") > -1 Then
                                        dr(fieldIndex) = Decimal.Parse(sField.Trim(), providerUS)
                                    Else
                                        dr(fieldIndex) = Decimal.Parse(sField.Trim(), providerUS)
                                    End If

                                    dr(fieldIndex) = Decimal.Parse(sField.Trim(), providerUS)
                                Else
                                    ' Values without a dot go through Decimal.Parse, so more
                                    ' than ten digits, such as 3000000000, still fit the
                                    ' Decimal column.
                                    dr(fieldIndex) = Decimal.Parse(sField, providerUS)
                                End If
                            Else
                                dr(fieldIndex) = 0
                            End If

                        Case "C"
                            ' Text keeps its trailing pad spaces, and bytes above 127 decode
                            ' as "?" under ASCII.
                            dr(fieldIndex) = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(field.fieldLen))

                        Case "D"

                            ' A D field is read as exactly 8 ASCII characters: year, month,
                            ' day.
                            Dim sY As String = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(4))
                            Dim sM As String = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(2))
                            Dim sD As String = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(2)) ' empty, do NOT convert to datetime

                            ' Stays DBNull for blank digits, for a year of 1900 or earlier,
                            ' and for an impossible month or day, whose exception the empty
                            ' Catch absorbs.
                            dr(fieldIndex) = DBNull.Value

                            Try
                                If IsNumber(sY) AndAlso IsNumber(sM) AndAlso IsNumber(sD) Then
                                    If Integer.Parse(sY) > 1900 Then
                                        dr(fieldIndex) = New DateTime(Integer.Parse(sY), Integer.Parse(sM), Integer.Parse(sD))
                                    End If
                                End If
                            Catch
                            End Try

                        Case "T"
                            Dim lJulianDate As Int64
                            Dim lMsecsSinceMidnight As Int64
                            Dim DateValue As DateTime
                            ' A T field holds two Int32 values: a Julian day number, then
                            ' milliseconds since midnight. For example, 3600000 ms times 10000
                            ' gives 36000000000 ticks, which is one hour.
                            lJulianDate = binaryReader2.ReadInt32() 'returns the Julian date
                            'calculate miliiseconds from midinight  
                            'constant 10 000 represent number of ticks in one ms
                            lMsecsSinceMidnight = binaryReader2.ReadInt32() * 10000L
                            'date calculation, with ticks
                            ' An empty or out-of-range day number leaves the field DBNull.
                            dr(fieldIndex) = DBNull.Value
                            Try
                            DateValue = JulianToDateTime(lJulianDate).AddTicks(lMsecsSinceMidnight)
                            'returns date 
                            dr(fieldIndex) = DateValue
                            Catch
                            End Try

                        Case "L"

                            ' A Y, y, T or t byte gives True; any other byte, blank
                            ' included, gives False.
                            Dim bLogical As Byte = binaryReader2.ReadByte()
                            If bLogical = AscW("Y"c) OrElse bLogical = AscW("y"c) OrElse bLogical = AscW("T"c) OrElse bLogical = AscW("t"c) Then
                                dr(fieldIndex) = True
                            Else
                                dr(fieldIndex) = False
                            End If

                        Case "F"
                            ' Dbase Virtual Field. Represents a float though.
                            ' working assumption here is that if the type is F, we can read a double.
                            ' it looks like they can be stored in dbf files as strings

                            sField = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(field.fieldLen))

                            If IsNumber(sField) Then
                                ' Double.Parse accepts the surrounding pad spaces. Non-numeric
                                ' text stores 0.
                                dr(fieldIndex) = Double.Parse(sField, providerUS)
                            Else
                                dr(fieldIndex) = 0.0F
                            End If

                        Case Else
                            dr(fieldIndex) = System.Text.Encoding.ASCII.GetString(binaryReader2.ReadBytes(field.fieldLen))

                    End Select

                    fieldIndex += 1

                Next

                ' Closes only this record's in-memory reader; the file reader stays open until
                ' Finally.
                binaryReader2.Close()
                dataTab.Rows.Add(dr)

            Next

        Catch
            ' Rethrows with the original stack trace, and Finally still closes the file.
            Throw
        Finally

            If binaryReader IsNot Nothing Then
                binaryReader.Close()
            End If
        End Try

        ' Finished. Return the DataTable.
        Dim ticksFinish As Long = Date.Now.Ticks - ticksStart

        Return dataTab

    End Function

    ''' <summary>
    ''' Check for valid Number 
    ''' </summary>
    ''' <param name="numberString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsNumber(numberString As String) As Boolean
        Try
            ' A leading dot gets a zero in front so values like ".5" are accepted. A Nothing
            ' argument throws inside the Try and gives False.
            If numberString.StartsWith(".") Then
                numberString = "0" & numberString
            End If
            Return IsNumeric(numberString)
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Convert Julian Date/Time to Date
    ''' </summary>
    ''' <param name="lJDN"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function JulianToDateTime(lJDN As Int64) As DateTime
        ' Converts a day number to a Gregorian year, month and day, using doubles and
        ' Math.Floor for integer division.
        Dim dblTemp As Double, dblJDN As Double, p As Double, q As Double
        Dim dblJ As Double, dblK As Double, dblM As Double, dblD As Double
        Dim dblY As Double
        dblJDN = Convert.ToDouble(lJDN) ' dbf safe
        dblTemp = dblJDN + 68569
        p = (Math.Floor(4 * dblTemp / 146097))
        q = dblTemp - Math.Floor(((146097 * p) + 3) / 4)
        dblY = Math.Floor(4000 * (q + 1) / 1461001)
        dblTemp = (q - Math.Floor(1461 * (dblY) / 4) + 31)
        dblM = Math.Floor(80 * dblTemp / 2447)
        dblD = dblTemp - Math.Floor(2447 * (dblM) / 80)
        dblTemp = Math.Floor(dblM / 11)
        dblJ = dblM + 2 - 12 * dblTemp
        dblK = 100 * (p - 49) + dblY + dblTemp
        ' Day number 0, as in an empty T field, gives year -4713, which the Date constructor
        ' rejects, so this function throws and the caller leaves the field DBNull.
        Return New Date(Convert.ToInt32(dblK), Convert.ToInt32(dblJ), Convert.ToInt32(dblD))

    End Function

End Class

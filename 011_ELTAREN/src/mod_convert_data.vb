' Converts values between the app's form and the database's. In the app, -1 marks a missing
' integer, an empty string marks missing text, and year 1 (DateTime.MinValue) marks a missing
' date. The APP_To_DB functions turn these markers into DBNull.Value, and the DB_To_APP functions
' turn DBNull back into them (0 for doubles, False for booleans), so a round trip keeps the empty
' state. The string helpers format and parse numbers with "." as the thousands separator and ","
' as the decimal separator. Every function except APP_To_DB_Get_TEXT catches its own exceptions
' and returns the marker.
Imports System.Globalization
Module mod_convert_data

    Public Function mod_convert_data_INTEGER_To_STRING(ByVal iImput As Integer) As String
        Try
            Dim sRET As String
            ' Because -1 is the empty marker, a real value of -1 also becomes empty text.
            If iImput = -1 Then
                sRET = ""
            Else
                sRET = iImput.ToString()
            End If
            Return sRET
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function mod_convert_data_DOUBLE_To_STRING(ByVal iImput As Double) As String
        Try
            ' The format keeps at least one integer digit. Example: 1234.5 gives "1,234.50" and
            ' ends as "1.234,50"; 5 ends as "5,00".
            Dim sRET As String = iImput.ToString("#,0.00", CultureInfo.InvariantCulture)
            ' "#" holds the commas aside while dots become commas, so the two separators swap
            ' without overwriting each other.
            sRET = sRET.Replace(",", "#")
            sRET = sRET.Replace(".", ",")
            sRET = sRET.Replace("#", ".")
            Return sRET
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function mod_convert_data_STRING_To_INTEGER(ByVal iImput As String) As Integer
        Try
            Dim iRET As Integer = -1
            If iImput = "" Then
                iRET = -1
            Else
                ' CInt throws on text that isn't a number, and the Catch turns that into -1.
                iRET = CInt(iImput)
            End If
            Return iRET
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function mod_convert_data_STRING_To_DOUBLE(ByVal iImput As String) As Double
        Try
            Dim dRET As Double = 0
            ' An input of Nothing fails this test and reaches Double.Parse, which throws, so it
            ' also ends as 0.
            If iImput Is "" Then
                dRET = 0
            Else
                ' Parses the app's own format ("." thousands, "," decimals) whatever the current
                ' culture. Any failure returns 0, the same as empty input.
                Dim nfi As NumberFormatInfo = CType(CultureInfo.InvariantCulture.NumberFormat.Clone(), NumberFormatInfo)
                nfi.NumberDecimalSeparator = ","
                nfi.NumberGroupSeparator = "."
                dRET = Double.Parse(iImput, NumberStyles.Number, nfi)
            End If
            Return dRET
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function mod_convert_data_APP_To_DB_Get_TEXT(ByVal iImput As String) As Object
        ' In Visual Basic, Nothing = "" is True, so the first test alone already covers Nothing.
        If iImput = "" Or iImput Is Nothing Then
            Return DBNull.Value
        Else
            Return iImput
        End If
    End Function

    Public Function mod_convert_data_APP_To_DB_Get_INTEGER(ByVal iImput As Object) As Object
        Try
            ' The late-bound comparison throws for input that can't be compared with a number, and
            ' the Catch returns DBNull for that as well.
            If iImput = -1 Then
                Return DBNull.Value
            End If
            Return iImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    Public Function mod_convert_data_APP_To_DB_Get_DATE(ByVal dateImput As DateTime) As Object
        Try
            ' Only the year is checked, so any date in year 1, not just DateTime.MinValue, is
            ' stored as NULL. This matches the MinValue that DB_To_APP_Get_DATE returns for NULL.
            If dateImput.Year = 1 Then
                Return DBNull.Value
            End If
            Return dateImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    Public Function mod_convert_data_APP_To_DB_Get_IMAGE(ByVal iImput As Object) As Object
        Try
            If iImput Is Nothing Then
                Return DBNull.Value
            End If
            Return iImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_TEXT(ByVal iImput As Object) As String
        Try
            If iImput Is DBNull.Value Then
                Return ""
            End If
            Return CStr(iImput)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_INTEGER(ByVal iImput As Object) As Object
        Try
            If iImput Is DBNull.Value Then
                Return -1
            End If
            If Not IsNumeric(iImput) Then
                Return -1
            End If
            ' The original object is returned unconverted: a numeric string such as "12" comes
            ' back as a String.
            Return iImput
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_DOUBLE(ByVal input As Object) As Double
        Try
            If input Is DBNull.Value Then
                Return 0
            End If
            If Not IsNumeric(input) Then
                Return 0
            End If
            ' CDbl converts numeric strings using the current culture, unlike the fixed format
            ' parsed by mod_convert_data_STRING_To_DOUBLE.
            Return CDbl(input)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_DATE(ByVal iImput As Object) As DateTime
        Try
            If iImput Is DBNull.Value Then
                Return DateTime.MinValue
            End If
            Return CDate(iImput)
        Catch ex As Exception
            Return DateTime.MinValue
        End Try
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_BOOLEAN(ByVal iImput As Object) As Object
        Try
            If iImput Is DBNull.Value Then
                Return False
            End If
            ' Non-null values pass through unconverted, so the result keeps the type the column
            ' held.
            Return iImput
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module

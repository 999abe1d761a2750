' Drives a two-line text display on a serial port, taking the port number, baud rate, field widths
' and device control strings from a settings object. A caller opens the port with OpenPort, then
' calls one of the DISPLAY_TEXT methods. Each one pads or cuts every piece to a fixed width, joins
' the pieces into one stream, optionally folds Croatian letters to ASCII, and writes the cursor
' mode, the cursor-home string and then the text. Every DISPLAY_ method does nothing while the
' port is closed, and errors are shown through SHOW_EXCEPTION_MESSAGE instead of reaching the
' caller.
Imports System.IO.Ports
Imports DRATATO

Public Class cls_display_kupac

    ''' <summary>
    ''' Created once in the constructor and reused for every open and close; its name and speed are
    ''' only set in OpenPort.
    ''' </summary>
    Public COM_Obj As SerialPort
    Public SettignsObj As cls_settings_display_kupac

    Private ComPort As String = ""
    Private ComSpeed As Integer = 0

    ''' <summary>
    ''' These fields hold the padded pieces and the joined stream from the latest display call; each
    ''' call overwrites the ones it uses, so their values mean nothing between calls.
    ''' </summary>
    Private UpText As String

    Private UpTextL As String
    Private UpTextR As String

    Private DownText As String
    Private DownTextL As String
    Private DownTextR As String

    Private PrintText As String


    '---------------------------------------ESC_POS------------------------
    Public Sub New(ByVal settings_Obj As cls_settings_display_kupac)
        Try
            ' The settings object is kept by reference and read again on every call, so settings
            ' changed before OpenPort or between display calls take effect.
            SettignsObj = settings_Obj
            COM_Obj = New SerialPort()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420016" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "API"

    Public Function OpenPort() As String
        Try
            ' The setting holds only the number, so a COM_Port of 3 gives the port name "COM3".
            COM_Obj.PortName = "COM" & SettignsObj.COM_Port.ToString()
            COM_Obj.BaudRate = SettignsObj.COM_Speed
            COM_Obj.Open()

            ' An empty string means success; any other value is the exception text, for example
            ' when the port is already open or cannot be found.
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function ClosePort() As Boolean
        Try
            COM_Obj.Close()

            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420000" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function

    Public Function COM_Port_Opened() As Boolean
        Try
            Return COM_Obj.IsOpen
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420001" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function

    Public Sub DISPLAY_TEXT_UPDOWN(ByVal Text_Up As String, ByVal Text_Down As String)
        Try

            If COM_Obj.IsOpen = True Then
                ' Each row is padded or cut to the full display width, so a longer text loses its
                ' tail and never spills into the other row.
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                ' The rows are joined with no separator, so the first row's padded width alone
                ' decides where the second row's text begins in the stream.
                PrintText = UpText & DownText

                ' Each letter is replaced by exactly one character, so the widths set by the
                ' padding above stay correct.
                If SettignsObj.Display_CorrectCroatianLetters = True Then PrintText = API_CorrectCroatianLetters(PrintText)

                ' The cursor mode is sent again on every update, which overrides any earlier
                ' DISPLAY_CURSOR_SHOW or DISPLAY_CURSOR_HIDE call.
                If SettignsObj.Display_ShowCursor Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If

                ' The home string is written before the text, so every update goes out from the
                ' same starting point rather than after the previous text.
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_TEXT_UP2DOWN2(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                ' Left pieces are padded after the text and right pieces before it, so with widths
                ' 12 and 8, "Total" and "12.50" become "Total" plus 7 spaces, followed by 3 spaces
                ' plus "12.50".
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                PrintText = UpTextL & UpTextR & DownTextL & DownTextR

                If SettignsObj.Display_CorrectCroatianLetters = True Then PrintText = API_CorrectCroatianLetters(PrintText)

                If SettignsObj.Display_ShowCursor Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If

                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)
            End If

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE("23420003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_TEXT_UP2DOWN(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down As String)
        Try
            If COM_Obj.IsOpen = True Then
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                ' The first row here is Line1_Left plus Line1_Right wide, while the second row
                ' uses TOTAL, so the second row starts where the two first-row widths end.
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                PrintText = UpTextL & UpTextR & DownText

                If SettignsObj.Display_CorrectCroatianLetters = True Then PrintText = API_CorrectCroatianLetters(PrintText)

                If SettignsObj.Display_ShowCursor Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If

                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_TEXT_UPDOWN2(ByVal Text_Up As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen Then
                ' This is the reverse of DISPLAY_TEXT_UP2DOWN: the first row is TOTAL wide and the
                ' second row is split into left and right fields.
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                PrintText = UpText & DownTextL & DownTextR

                If SettignsObj.Display_CorrectCroatianLetters = True Then PrintText = API_CorrectCroatianLetters(PrintText)

                If SettignsObj.Display_ShowCursor Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If

                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE("23420005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_CLEARALL()
        Try
            If COM_Obj.IsOpen = True Then
                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)

                End If

                ' Only the cursor mode and the clear string are sent; no home string is written
                ' here.
                COM_Obj.Write(SettignsObj.CONTROL_Text_Clear)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_BLINK_START()
        Try
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Blink_ON)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_BLINK_STOP()
        Try

            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Blink_OFF)

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_CURSOR_SHOW()
        Try
            If COM_Obj.IsOpen = True Then
                ' This lasts only until the next text or clear call, which sends the cursor mode
                ' from Display_ShowCursor again.
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DISPLAY_CURSOR_HIDE()
        Try
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420010" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "F107 - Pomocne funkcije"
    ''' <summary>
    ''' SerialPort writes strings with ASCII encoding by default, so these letters would otherwise
    ''' go out as '?'. Folding them keeps the base letter readable. Null input throws inside the Try
    ''' and returns an empty string.
    ''' </summary>
    Public Function API_CorrectCroatianLetters(ByVal inString As String) As String
        Try
            Dim Ret As String = inString

            Ret = Ret.Replace("š", "s")
            Ret = Ret.Replace("đ", "d")
            Ret = Ret.Replace("č", "c")
            Ret = Ret.Replace("ć", "c")
            Ret = Ret.Replace("ž", "z")

            Ret = Ret.Replace("Š", "S")
            Ret = Ret.Replace("Đ", "D")
            Ret = Ret.Replace("Č", "C")
            Ret = Ret.Replace("Ć", "C")
            Ret = Ret.Replace("Ž", "Z")

            Return Ret
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420011" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' TotalLength is a String and is converted implicitly in the comparison, the Substring call
    ''' and the arithmetic. A null in_string throws on Length and yields an empty string.
    ''' </summary>
    Public Function API_AddSpacesAfterText_ToString(ByVal in_string As String, ByVal TotalLength As String) As String
        Try
            Dim Ret As String = ""
            Dim iUkupnoDot As Integer = in_string.Length

            If iUkupnoDot > TotalLength Then
                ' Text longer than the field is cut to the field width, and its end is dropped.
                Ret = in_string.Substring(0, TotalLength)
            Else
                Ret = in_string
                Dim iBrojKaraktera As Integer
                ' The loop runs from 0 to TotalLength - 1 - length, adding TotalLength - length
                ' spaces. For example, "ABC" with 20 runs k = 0 to 16 and adds 17 spaces, giving
                ' 20 characters. When the text exactly fills the field, the loop runs 0 to -1 and
                ' adds nothing.
                iBrojKaraktera = CInt(TotalLength - 1) - in_string.Length
                Dim k As Integer
                For k = 0 To iBrojKaraktera
                    Ret = Ret & " "
                Next k
            End If

            Return Ret
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420012" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Does the same as API_AddSpacesAfterText_ToString but puts the spaces in front, which
    ''' right-aligns the text in its field.
    ''' </summary>
    Public Function API_AddSpacesBeforeText_ToString(ByVal in_string As String, ByVal TotalLength As String) As String
        Try
            Dim Ret As String = ""
            Dim iUkupnoDot As Integer = in_string.Length


            If iUkupnoDot > TotalLength Then
                Ret = in_string.Substring(0, TotalLength)
            Else
                Ret = in_string
                Dim iBrojKaraktera As Integer
                ' This is the same count as the left-aligned version, written in a different
                ' order. For example, "12.50" in a width of 8 runs k = 0 to 2 and adds 3 leading
                ' spaces.
                iBrojKaraktera = TotalLength - in_string.Length - 1
                Dim k As Integer
                For k = 0 To iBrojKaraktera
                    Ret = " " & Ret
                Next k
            End If

            Return Ret
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("23420013" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function
#End Region


End Class

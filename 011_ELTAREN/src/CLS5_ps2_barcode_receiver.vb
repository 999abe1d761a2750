''' <summary>
''' Collects the characters a barcode reader types into one code and publishes that code when Enter
''' arrives. The caller passes each character to NewCharReceived and the terminator to
''' EnterReceived. The first character of a code starts WaitTimer. The timer is not restarted on
''' later characters, so a whole code must arrive within one interval from its first character, or
''' the tick discards it. On Enter, a code shorter than MinTextLength raises only the diagnostic
''' ActionInfo event; a longer one raises CodeRecieved. CurrentCode and the timer are cleared after
''' every Enter.
''' </summary>
Public Class cls_ps2_barcode_receiver
    Private WaitTimer As New Timer
    Dim CurrentCode As String = ""
    Dim MinTextLength As Integer

    Public Event CodeRecieved(ByVal CodeText As String)
    Public Event ActionInfo(ByVal ActionDesc As String)

    Public Sub New(ByVal CodeTimeout_miliSec As Integer, ByVal minCodeLength As Integer)
        WaitTimer = New Timer

        ' The interval is never below 200 ms; for example, 150 becomes 200 and 500 stays 500.
        If CodeTimeout_miliSec < 200 Then
            WaitTimer.Interval = 200
        Else
            WaitTimer.Interval = CodeTimeout_miliSec
        End If

        AddHandler WaitTimer.Tick, AddressOf WaitTimer_Tick
        WaitTimer.Enabled = False

        ' The minimum length is never below 5; for example, 3 becomes 5.
        If minCodeLength < 5 Then
            MinTextLength = 5
        Else
            MinTextLength = minCodeLength
        End If
    End Sub

    Private Sub WaitTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Discarding the partial code here keeps stray keystrokes from being prefixed to the next
        ' scan.
        CurrentCode = ""
        RaiseEvent ActionInfo("TIMER STOPPED ON TIMER TICK")
        WaitTimer.Enabled = False
    End Sub

    Public Sub NewCharReceived(ByVal inChar As Char)
        CurrentCode = CurrentCode + inChar.ToString
        RaiseEvent ActionInfo("CHAR RECEIVED-" + inChar.ToString + "  CUR CODE-" + CurrentCode)

        ' The timer is enabled only by the first character, so later characters extend the code
        ' without extending the deadline.
        If WaitTimer.Enabled = False Then
            RaiseEvent ActionInfo("TIMER STARTED")
            WaitTimer.Enabled = True
        End If
    End Sub

    Public Sub EnterReceived()
        ' With a minimum of 8, "12345" has a length of 5 and is rejected, while "12345678" is
        ' published.
        If CurrentCode.Length < MinTextLength Then
            RaiseEvent ActionInfo("ENTER RECEIVED-MIN LENGTH CODE REJECTED" + CurrentCode)
        Else
            RaiseEvent CodeRecieved(CurrentCode)
        End If

        ' The buffer is cleared whether the code was accepted or rejected.
        CurrentCode = ""
        If WaitTimer.Enabled = True Then
            RaiseEvent ActionInfo("TIMER STOPPED ON ENTER RECEIVED")
            WaitTimer.Enabled = False
        End If
    End Sub
End Class

<Serializable()>
Public Class cls_settings_barcode_skener
    Public BarCode_IsUsed As Boolean
    Public BarCode_MinCodeLength As Integer
    Public BarCode_ReadCodeTimeout_MiliSec As Integer
    Public BarCode_SoundSignal As Boolean
    Public BarCode_SelNewArticleAfterInsert As Boolean
End Class

<Serializable()>
Public Class cls_settings_display_kupac
    Public Display_IsUsed As Boolean
    Public COM_Port As Integer
    Public COM_Speed As Integer
    Public Display_NrOfChars_TOTAL As Integer
    Public Display_NrOfChars_Line1_Left As Integer
    Public Display_NrOfChars_Line1_Right As Integer
    Public Display_NrOfChars_Line2_Left As Integer
    Public Display_NrOfChars_Line2_Right As Integer
    Public Display_CorrectCroatianLetters As Boolean
    Public Display_ShowCursor As Boolean
    Public Display_DeviceTypeName As String

    Public CONTROL_Cursor_Home As String = ""
    Public CONTROL_Text_Clear As String = ""
    Public CONTROL_Cursor_OFF As String = ""
    Public CONTROL_Cursor_ON As String = ""
    Public CONTROL_Blink_ON As String = ""
    Public CONTROL_Blink_OFF As String = ""

    Public CONTROL_SOURCE_Cursor_Home As String = ""
    Public CONTROL_SOURCE_Text_Clear As String = ""
    Public CONTROL_SOURCE_Cursor_OFF As String = ""
    Public CONTROL_SOURCE_Cursor_ON As String = ""
    Public CONTROL_SOURCE_Blink_ON As String = ""
    Public CONTROL_SOURCE_Blink_OFF As String = ""
End Class

<Serializable()>
Public Class cls_settings_kartica_konobar
    Public Kartica_SoundSignal As Boolean
End Class

<Serializable()>
Public Class cls_settings_sms
    Public Use_SMS_feature As Boolean
    Public Mob_NR_1 As String
    Public Mob_NR_2 As String
    Public Mob_NR_3 As String
    Public ComPort_Nr As Integer
    Public ComPort_Speed As Integer
    Public Use_FinIzvj As Boolean
    Public Use_FinIzvj_PoKonobarima As Boolean
End Class

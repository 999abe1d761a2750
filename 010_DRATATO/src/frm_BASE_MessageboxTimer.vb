' Shows a message that blinks between two colours and closes itself after a fixed number of timer
' ticks. The constructor sets the text and font, and the form's Load event starts the timer. Each
' tick flips the text colour and counts up. The Closing handler rejects every close until the
' sixth tick sets the flag, so the user cannot dismiss the dialog early. The tick then sets
' DialogResult to OK, which ends the dialog when it was shown with ShowDialog.
Imports System.ComponentModel
Public Class frm_BASE_MessageboxTimer

    Dim timer_counter As Integer = 0
    Dim color_flag As Boolean = False
    Dim flag_close As Boolean = False
    Private Color1 As Color
    Private Color2 As Color


    Public Sub New(ByVal in_message As String)

        ' This call is required by the designer.
        InitializeComponent()
        lab_message.Text = in_message

        ' Messages longer than 38 characters use 20pt bold so they fit, and shorter ones use 32pt
        ' regular; a 40-character message gets 20pt.
        If in_message.Length > 38 Then
            lab_message.Font = New Font("Tahoma", 20, System.Drawing.FontStyle.Bold)
        Else
            lab_message.Font = New Font("Tahoma", 32, System.Drawing.FontStyle.Regular)
        End If

        Display_GUI()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frm_messageboxTimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = ""
        Timer_Close.Enabled = True
    End Sub

    Private Sub frm_messageboxTimer_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' The title-bar close button and Alt+F4 are refused until the timer has set flag_close.
        If flag_close = True Then
            'Do Nothing
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub Display_GUI()

        Try
            Me.BackColor = Var_Color_PanelBackground
            lab_message.ForeColor = Color.Black
            Color1 = Color.Red
            Color2 = Color.Maroon

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Timer_Close_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Close.Tick
        Try
            Me.Refresh()
            ' color_flag alternates on each tick, so the text goes Red, Maroon, Red and so on,
            ' starting with Red on the first tick.
            If color_flag = False Then
                lab_message.ForeColor = Color1
                color_flag = True
            Else
                lab_message.ForeColor = Color2
                color_flag = False
            End If
            lab_message.Refresh()

            timer_counter = timer_counter + 1

            ' The flag is set before DialogResult so that the Closing handler lets the resulting
            ' close through.
            If timer_counter = 6 Then
                Timer_Close.Enabled = False
                flag_close = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception

        End Try


    End Sub

End Class

''' <summary>
''' Wait dialog with a running (marquee) bar for work that goes on in the caller's own
''' BackgroundWorker. The caller closes it when the work ends; Cancel (when allowed) returns
''' DialogResult.Cancel so the caller can stop its worker.
''' </summary>
Public Class frm_HELP_PROGRES_ROTOR

    Public Sub New(ByVal sTitle As String, ByVal sMessage As String, ByVal dValue As Double, ByVal iMaximum As Integer, ByVal bCanCancel As Boolean)
        InitializeComponent()
        Me.Text = sTitle
        lblMessage.Text = sMessage
        btnCancel.Visible = bCanCancel
        If iMaximum > 0 Then
            ProgressBar1.Style = ProgressBarStyle.Continuous
            ProgressBar1.Maximum = iMaximum
            ProgressBar1.Value = Math.Min(iMaximum, CInt(dValue))
        End If
        ' Its window exists from the start, so a worker's completion can be handed on to its thread before it shows.
        CreateHandle()
    End Sub

    ''' <summary>As frm_HELP_PROGRES: a Close of a worker done before this dialog is the active window ends it as Cancel does.</summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H10 AndAlso Me.Modal Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
        MyBase.WndProc(m)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class

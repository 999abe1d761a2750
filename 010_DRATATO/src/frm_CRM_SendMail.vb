''' <summary>
''' Mail-sending dialog form that runs its static-string setup on load and fixes the dialog result
''' when it closes.
''' </summary>
Public Class frm_CRM_SendMail
    Private Sub frmSendMail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, so ShowDialog callers get Abort even if a different result was set
        ' before closing.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub
    Private Sub frm_SendMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FrmLicence_SetAllStaticStrings()

    End Sub
    Sub FrmLicence_SetAllStaticStrings()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    End Sub

End Class

''' <summary>
''' Edits one line of text, here the connection string. OK closes with DialogResult.OK; the caller
''' reads txtIMPUT.
''' </summary>
Public Class frm_Edit

    Public Sub New(ByVal sText As String)

        ' This call is required by the designer.
        InitializeComponent()

        Me.txtIMPUT.Text = sText
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class

''' <summary>
''' One-line text editor of the travel-order settings (e.g. the connection string): OK hands the text back in txtIMPUT.
''' </summary>
Public Class frm_PN_EditTxt

    Public Sub New(ByVal sText As String)
        InitializeComponent()
        txtIMPUT.Text = sText
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Me.StartPosition = FormStartPosition.Manual AndAlso Me.Location = Point.Empty Then Me.CenterToParent()
        Me.ActiveControl = txtIMPUT
    End Sub

End Class

''' <summary>
''' The travel report text of a travel order: OK hands the edited text back in txtIzvjestaj (the caller stores it).
''' </summary>
Public Class frm_PN_Izvjestaj

    Public Sub New(ByVal sText As String)
        InitializeComponent()
        txtIzvjestaj.Text = sText
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Me.StartPosition = FormStartPosition.Manual AndAlso Me.Location = Point.Empty Then Me.CenterToParent()
        Me.ActiveControl = txtIzvjestaj
    End Sub

End Class

''' <summary>
''' Small info window: who created a document and when.
''' </summary>
Public Class frm_BASE_CreationInfo

    Public Sub New(ByVal sUserCreated As String, ByVal datCreated As Date)
        InitializeComponent()
        lblUser.Text = "Kreirao: " & sUserCreated
        ' Date.MinValue leaves the date empty; any other value is shown as day.month.year and a
        ' 24-hour time.
        lblDate.Text = "Datum kreiranja: " & If(datCreated = Date.MinValue, "", datCreated.ToString("dd.MM.yyyy. HH:mm"))
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape OrElse e.KeyCode = Keys.Enter Then Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

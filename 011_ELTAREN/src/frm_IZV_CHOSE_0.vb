' Serves as a menu form that opens report windows. The constructor shows the price-list button
' only when a database setting allows it. Load applies the shared panel and form colours. Each
' report button checks the logged-in user's permission, then opens its report form modally and
' disposes it after it closes. Any exception is shown as a message.
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class frm_IZV_CHOSE_0
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()

        ' This must follow InitializeComponent, because the button does not exist before it runs.
        btnCjenikKupaca.Visible = G_Postavke_DB.FIN_HAVE_CJENICI
    End Sub

#Region "Form  "

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ' Every key except Escape is passed on to ShowPrecaci.
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub frm_Admin_Chose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.pan1.BackColor = Var_Color_PanelBackground

        Me.pan2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns
        ' Cancel to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "Methods "

    Private Sub btnArtiklPonude_Click(sender As Object, e As EventArgs) Handles btnArtiklPonude.Click
        Try
            ' Users without the permission get a silent return with no message.
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub

            Dim frm As New frm_IZV_FIN_PONUDE_ARTIKLI_POJED
            frm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here.
            frm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtiklRacuni_Click(sender As Object, e As EventArgs) Handles btnArtiklRacuni.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub

            Dim frm As New frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI(New BASE_FILTER, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class

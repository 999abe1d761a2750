''' <summary>
''' About window: program name, version, the licensed company and the licence state.
''' </summary>
Public Class frm_BASE_about

    Public Sub New(ByVal sProgramName As String)
        InitializeComponent()
        Me.Text = sProgramName
        lblProgram.Text = sProgramName
        lblVersion.Text = "Verzija: " & Application.ProductVersion
        Try
            ' The company line is filled only when the settings and their company are loaded.
            ' Otherwise the label keeps its designer text.
            If G_Postavke_DB IsNot Nothing AndAlso G_Postavke_DB.COMPANY IsNot Nothing Then lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
            ' Any error here leaves the remaining labels unchanged, and the form still opens.
            lblLicence.Text = If(G_LicenceStruct.IS_MAIN_PACKAGE_Registered, "Licenca: važeća", "Licenca: nije registrirana")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

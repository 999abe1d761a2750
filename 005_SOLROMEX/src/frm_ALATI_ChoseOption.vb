''' <summary>
''' Asks where the recipients come from; OptionChosed holds the Opcije_Kampanje value (1 companies,
''' 2 contacts, 3 campaigns, 4 groups). Izlaz cancels.
''' </summary>
Public Class frm_ALATI_ChoseOption

    ''' <summary>
    ''' Stays 0 until a choice is made; Cancel leaves the IZLAZ value in it, so DialogResult, not
    ''' this field, tells a cancel apart.
    ''' </summary>
    Public OptionChosed As Integer = 0

    Private Sub Chose(ByVal iOption As Opcije_Kampanje)
        OptionChosed = iOption
        ' Setting DialogResult closes the modal dialog; IZLAZ maps to Cancel and every other
        ' option to OK.
        Me.DialogResult = If(iOption = Opcije_Kampanje.IZLAZ, DialogResult.Cancel, DialogResult.OK)
    End Sub

    Private Sub btnFirme_Click(sender As Object, e As EventArgs) Handles btnFirme.Click
        Chose(Opcije_Kampanje.FIRME)
    End Sub

    Private Sub btnKontakti_Click(sender As Object, e As EventArgs) Handles btnKontakti.Click
        Chose(Opcije_Kampanje.KONTAKTI)
    End Sub

    Private Sub btnKampanje_Click(sender As Object, e As EventArgs) Handles btnKampanje.Click
        Chose(Opcije_Kampanje.KAMPANJE)
    End Sub

    Private Sub btnGrupe_Click(sender As Object, e As EventArgs) Handles btnGrupe.Click
        Chose(Opcije_Kampanje.GRUPE)
    End Sub

    Private Sub btnIzlaz_Click(sender As Object, e As EventArgs) Handles btnIzlaz.Click
        Chose(Opcije_Kampanje.IZLAZ)
    End Sub

    ''' <summary>
    ''' Escape goes through Chose with IZLAZ, giving the same field value and Cancel result as the
    ''' Izlaz button.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Chose(Opcije_Kampanje.IZLAZ)
    End Sub
End Class

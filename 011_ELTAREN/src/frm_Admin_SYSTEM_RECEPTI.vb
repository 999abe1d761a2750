''' <summary>
''' Settings of the HZZO prescriptions (recepti, DB_SETTINGS RCPT_*): VAT group of medical aids, supplier
''' name and code, competent branch office, default activities, payment types and the HZZO partner.
''' The VAT group and the partner are chosen from their lists; Spremi refuses a VAT group that does not exist.
''' RefreshData reads the settings again (callers open it when RCPT_POMAGALO_TAX_ID is not set).
''' </summary>
Public Class frm_Admin_SYSTEM_RECEPTI
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke recepata (HZZO)")
        Dim d As Func(Of Object) = Function() G_Postavke_DB
        AddField(d, "RCPT_POMAGALO_TAX_ID", "PDV grupa pomagala (ID)", "RCPT_POMAGALO_TAX_ID")
        AddField(d, "RCPT_POMAGALO_TAX_VALUE", "PDV stopa pomagala (%)", "RCPT_POMAGALO_TAX_VALUE").Enabled = False
        AddField(d, "RCPT_ISPORUCITELJ_NAZIV", "Naziv isporučitelja", "RCPT_ISPORUCITELJ_NAZIV")
        AddField(d, "RCPT_ISPORUCITELJ_SIFRA", "Šifra isporučitelja", "RCPT_ISPORUCITELJ_SIFRA")
        AddField(d, "RCPT_SIFRA_NADLEZNE_ISPOSTAVE", "Šifra nadležne ispostave", "RCPT_SIFRA_NADLEZNE_ISPOSTAVE")
        AddField(d, "RCPT_DEFAULT_ISPOSTAVA_ID", "Zadana ispostava (ID)", "RCPT_DEFAULT_ISPOSTAVA_ID")
        AddField(d, "RCPT_AKTIVNOST_OSNOVNO_DEFAULT", "Aktivnost - osnovno", "RCPT_AKTIVNOST_OSNOVNO_DEFAULT")
        AddField(d, "RCPT_AKTIVNOST_DOPUNSKO_DEFAULT", "Aktivnost - dopunsko", "RCPT_AKTIVNOST_DOPUNSKO_DEFAULT")
        AddField(d, "RCPT_NP_HZZO_ID", "Način plaćanja HZZO (ID)", "RCPT_NP_HZZO_ID")
        AddField(d, "RCPT_NP_VISE_ID", "Način plaćanja razlike (ID)", "RCPT_NP_VISE_ID")
        AddField(d, "RCPT_HZZO_COMPANY_ID", "Partner HZZO (ID)", "RCPT_HZZO_COMPANY_ID")
        AddAction("PDV grupa...", AddressOf btnTax_Click)
        AddAction("Partner HZZO...", AddressOf btnCompany_Click)
        FinishLayout()
    End Sub

    Private Sub btnTax_Click(sender As Object, e As EventArgs)
        Dim frm As New DRATATO.frm_BASE_TAX_Lista(True)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_VALUTA_ID > 0 Then
            CType(FieldControl("RCPT_POMAGALO_TAX_ID"), NumericUpDown).Value = frm.CHOSED_VALUTA_ID
            CType(FieldControl("RCPT_POMAGALO_TAX_VALUE"), NumericUpDown).Value = CDec(frm.CHOSED_VALUTA_TECAJ)
        End If
        frm.Dispose()
    End Sub

    Private Sub btnCompany_Click(sender As Object, e As EventArgs)
        Dim frm As New DRATATO.frm_BASE_CompanyList(1, True)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_COMPANY_ID > 0 Then CType(FieldControl("RCPT_HZZO_COMPANY_ID"), NumericUpDown).Value = frm.CHOSED_COMPANY_ID
        frm.Dispose()
    End Sub

    ''' <summary>The tax rate of a VAT group from the tax list, or -1 when the group does not exist.</summary>
    Private Function TaxValue(ByVal iTaxID As Integer) As Double
        If G_TaxGroups Is Nothing Then GetAllTaxes()
        For Each r As DataRow In G_TaxGroups.Rows
            If CInt(GetValue(r, "TAX_ID")) = iTaxID Then Return CDbl(GetValue(r, "TAX_VALUE"))
        Next
        Return -1
    End Function

    Protected Overrides Function ValidateData() As String
        Dim iTax As Integer = CInt(CType(FieldControl("RCPT_POMAGALO_TAX_ID"), NumericUpDown).Value)
        If iTax > 0 Then
            Dim dValue As Double = TaxValue(iTax)
            If dValue < 0 Then Return "PDV grupa " & iTax & " ne postoji!"
            CType(FieldControl("RCPT_POMAGALO_TAX_VALUE"), NumericUpDown).Value = CDec(dValue)
        End If
        Return MyBase.ValidateData()
    End Function
End Class

''' <summary>
''' Warehouse (robno) settings of this computer (G_Postavke_LOCAL, saved to the local settings file): default
''' warehouses, cost centre, document type and partner of warehouse documents, and the warehouse switches.
''' </summary>
Public Class frm_ADMIN_LOCAL_ROBNO
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Lokalne postavke - robno")
        ' Each field gets its target through this lambda, which returns whatever object
        ' G_Postavke_LOCAL holds when it is called, not the object present at construction.
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "RM_DEFAULT_SKLADISTE_ID", "Zadano skladište (ID)")
        AddField(l, "SkladisteDefaultVeleprodaja_ID", "Skladište veleprodaje (ID)")
        AddField(l, "SkladisteDefaultMaloprodaja_ID", "Skladište maloprodaje (ID)")
        AddField(l, "RM_DEFAULT_MJESTOTROSKA_ID", "Zadano mjesto troška (ID)")
        AddField(l, "RM_DEFAULT_DOCUMENT_ID", "Zadana vrsta dokumenta (ID)")
        AddField(l, "RM_DOC_DEFAULT_COMPANY_ID", "Zadani partner dokumenata (ID)")
        AddField(l, "RM_HAVE_PURCHASE_ORDER", "Narudžbe dobavljačima")
        AddField(l, "RM_SHOW_KOLICINA_SUM", "Prikaz zbroja količina")
        AddField(l, "RM_HIDE_IVENTURA_LABEL", "Sakrij oznaku inventure")
        AddField(l, "SHOW_PAKIRANJA_IN_PRIMKA", "Pakiranja u primci")
        AddField(l, "SHOW_BARKOD_IN_OTPREMNICA", "Barkod u otpremnici")
        AddAction("Skladište...", AddressOf btnSkl_Click)
        AddAction("Partner...", AddressOf btnCompany_Click)
        FinishLayout()
    End Sub

    Private Sub btnSkl_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_RM_SkladisteLista(True, 0)
        ' Only an OK result with an ID above 0 overwrites the field, so Cancel or a zero ID leaves
        ' the current value. An ID above the control's Maximum would make the Value assignment
        ' throw.
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then CType(FieldControl("RM_DEFAULT_SKLADISTE_ID"), NumericUpDown).Value = frm.CHOSED_ID
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
    End Sub

    Private Sub btnCompany_Click(sender As Object, e As EventArgs)
        Dim frm As New DRATATO.frm_BASE_CompanyList(1, True)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_COMPANY_ID > 0 Then
            ' The ID goes into the field control and is stored with the other fields.
            CType(FieldControl("RM_DOC_DEFAULT_COMPANY_ID"), NumericUpDown).Value = frm.CHOSED_COMPANY_ID
            ' The partner name is written straight into G_Postavke_LOCAL at once, without going
            ' through a field, so it is set even if the form is later closed without saving.
            G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY = frm.CHOSED_COMPANY_NAME
        End If
        frm.Dispose()
    End Sub
End Class

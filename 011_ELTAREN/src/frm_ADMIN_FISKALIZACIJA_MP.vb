''' <summary>
''' Fiscalization settings of the POS on this computer (varConfig_FISKALIZACIJA, file
''' str_CONFIG_FILE_NAME_Fiskalizacija; certificate password in varConfig_CERTIFIKAT): business premises,
''' payment device, warehouse and default payment type of retail, the sequence mark (P per premises, N per
''' device), the POS switches, and whether fiscalization is on (DB_SETTINGS FIN_FISKAL_ACTIVE). Premises and
''' device are chosen from their lists; Spremi refuses an unknown sequence mark or, with fiscalization on,
''' missing premises/device, then writes the files and reloads the retail premises, device and warehouse.
''' </summary>
Public Class frm_ADMIN_FISKALIZACIJA_MP
    Inherits frm_ADMIN_FISKALIZACIJA_BASE

    Public Sub New()
        MyBase.New("Postavke fiskalizacije - maloprodaja", "_MP")
        Dim t As Func(Of Object) = Function() varConfig_FISKALIZACIJA
        AddField(Function() G_Postavke_DB, "FIN_FISKAL_ACTIVE", "Fiskalizacija uključena", "FIN_FISKAL_ACTIVE")
        AddField(t, "ID_PoslovnogProstora_MP", "Poslovni prostor (ID)")
        AddField(t, "ID_NaplIDatnog_Uredaja_MP", "Naplatni uređaj (ID)")
        AddField(t, "SKLADISTE_MP_ID", "Skladište (ID)")
        AddField(t, "MP_NACIN_PLACANJA_ID", "Zadani način plaćanja (ID)")
        AddField(t, "v_Oznaka_Slijednosti", "Oznaka slijednosti (P / N)")
        AddField(Function() varConfig_CERTIFIKAT, "v_Password", "Lozinka certifikata")
        AddField(t, "MP_POS_HEADER", "Zaglavlje POS računa")
        AddField(t, "MP_POS_FOOTER", "Podnožje POS računa")
        AddField(t, "AUTO_POLOG_IZNOS", "Automatski polog")
        AddField(t, "AUTO_UNFISCAL_CHECK", "Provjera nefiskaliziranih računa")
        AddField(t, "SWITCH_ON_OFF_UPIT_ZA_POTPISIVANJE_RACUNA", "Upit za potpisivanje računa")
        AddField(t, "SWITCH_ON_BLAGAJNA", "Blagajna uključena")
        AddField(t, "AUTO_LADICA_OPEN", "Automatsko otvaranje ladice")
        AddField(t, "POVRAT_NOVCA", "Izračun povrata novca")
        AddField(t, "MANUAL_RABAT_CHANGE", "Ručna promjena rabata")
        AddField(t, "KOLICINA_ON_ENTER_PRESS", "Količina na Enter")
        AddField(t, "AUTENTICATE_ON_BILL_CLOSE", "Prijava djelatnika pri zatvaranju računa")
        AddField(t, "POS_BILL_PRINT_COPPY", "Ispis kopije računa")
        AddPremisesActions()
        AddAction("Način plaćanja...", AddressOf btnPT_Click)
        FinishLayout()
        CType(FieldControl("v_Password"), TextBox).UseSystemPasswordChar = True
    End Sub

    Private Sub btnPT_Click(sender As Object, e As EventArgs)
        Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_PT_ID > 0 Then CType(FieldControl("MP_NACIN_PLACANJA_ID"), NumericUpDown).Value = frm.CHOSED_PT_ID
        frm.Dispose()
    End Sub

    Protected Overrides Sub SaveTargets()
        With varConfig_FISKALIZACIJA
            .MP_NACIN_PLACANJA = GetPaymentTypeNameByID(.MP_NACIN_PLACANJA_ID)
            .MP_NACIN_PLACANJA_PTF = GetPaymentType_PTF_OZNAKA_ByID(.MP_NACIN_PLACANJA_ID)
        End With
        SaveFiles()
        G_POSLOVNI_PROSTOR_MP = New FIS_PoslovniProstor(varConfig_FISKALIZACIJA.ID_PoslovnogProstora_MP)
        G_NAPLATNI_UREDJAJ_MP = New FIS_NaplatniUredjaj(varConfig_FISKALIZACIJA.ID_NaplIDatnog_Uredaja_MP)
        G_MP_SKLADISTE = New RM_Skladiste(varConfig_FISKALIZACIJA.SKLADISTE_MP_ID)
    End Sub
End Class

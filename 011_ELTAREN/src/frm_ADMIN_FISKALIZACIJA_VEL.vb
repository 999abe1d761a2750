''' <summary>
''' Fiscalization settings of wholesale (veleprodaja) on this computer (varConfig_FISKALIZACIJA, file
''' str_CONFIG_FILE_NAME_Fiskalizacija; certificate password in varConfig_CERTIFIKAT): tax-service address,
''' sequence mark, business premises, payment device and warehouse of wholesale bills, and whether
''' fiscalization is on (DB_SETTINGS FIN_FISKAL_ACTIVE); the local addresses of the e-invoice intermediary and of the
''' FIS sales connector with its key (empty address: the code's own). The retail counterpart is frm_ADMIN_FISKALIZACIJA_MP.
''' </summary>
Public Class frm_ADMIN_FISKALIZACIJA_VEL
    Inherits frm_ADMIN_FISKALIZACIJA_BASE

    Public Sub New()
        MyBase.New("Postavke fiskalizacije - veleprodaja", "_VP")
        Dim t As Func(Of Object) = Function() varConfig_FISKALIZACIJA
        AddField(Function() G_Postavke_DB, "FIN_FISKAL_ACTIVE", "Fiskalizacija uključena", "FIN_FISKAL_ACTIVE")
        AddField(t, "v_HostName", "Adresa servisa fiskalizacije")
        AddField(t, "v_Oznaka_Slijednosti", "Oznaka slijednosti (P / N)")
        AddField(t, "ID_PoslovnogProstora_VP", "Poslovni prostor (ID)")
        AddField(t, "ID_NaplIDatnog_Uredaja_VP", "Naplatni uređaj (ID)")
        AddField(t, "SKLADISTE_VP_ID", "Skladište (ID)")
        AddField(Function() varConfig_CERTIFIKAT, "v_Password", "Lozinka certifikata")
        AddField(Function() G_Postavke_LOCAL, "FIN_ERACUN_URL", "Adresa posrednika eRačuna")
        AddField(Function() G_Postavke_LOCAL, "FIS_API_URL", "Adresa FIS konektora")
        AddField(Function() G_Postavke_LOCAL, "FIS_API_KEY", "FIS API ključ")
        AddPremisesActions()
        FinishLayout()
        CType(FieldControl("v_Password"), TextBox).UseSystemPasswordChar = True
    End Sub

    Protected Overrides Sub SaveTargets()
        SaveFiles()
        G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor(varConfig_FISKALIZACIJA.ID_PoslovnogProstora_VP)
        G_NAPLATNI_UREDJAJ_VP = New FIS_NaplatniUredjaj(varConfig_FISKALIZACIJA.ID_NaplIDatnog_Uredaja_VP)
        G_VP_SKLADISTE = New RM_Skladiste(varConfig_FISKALIZACIJA.SKLADISTE_VP_ID)
    End Sub
End Class

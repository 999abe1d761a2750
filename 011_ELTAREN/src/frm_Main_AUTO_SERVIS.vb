''' <summary>
''' Main window of the auto-service module (the launchers' auto-service tile): the auto-service
''' orders and vehicles, with the service pages, offers, bills and articles.
''' </summary>
Public Class frm_Main_AUTO_SERVIS
    Inherits frm_Main_Module
    Public Event ServisAuto_FormClosed()

    Public Sub New()
        MyBase.New()
        ' ShowWelcome passes m_WelcomeModul to frm_WELCOME. Of the module forms shown, only this
        ' one changes it from the base default of 0.
        m_WelcomeModul = 5
        ' After the module name, the arguments are key/text pairs. StartModule turns each pair
        ' into a side-bar item, and a clicked key reaches ShowModulePage unless the base ShowPage
        ' handles it first (FIND, O_PROGRAMU, IZLAZ).
        StartModule("AUTO SERVIS",
                    "SERVICE_ORDERS", "Radni nalozi", "NEW_SERVICE_ORDER", "Novi radni nalog", "VOZILA", DRATATO.mod_Language.SetControlStatic("Vozila", "SER_PREDMET_MN_NOM", False),
                    "CHECK_IN_OUT", "Prijave / odjave", "STATUSI", "Statusi naloga",
                    "OFFER_LIST", "Ponude", "BILL_LIST", "Računi", "NEW_BILL", "Novi račun", "ARTICLES", "Artikli",
                    "IZVJESTAJI", "Izvještaji", "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        ' EndProcedure calls this only after the user confirms the exit, and before Me.Close.
        RaiseEvent ServisAuto_FormClosed()
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        If PageName = "VOZILA" Then
            ' Only the vehicles page opens here, and it needs the service licence. Every other key
            ' goes to frm_Main_SERVIS.ShowServisPage, and it falls through to the shared pages
            ' only when that call returns False.
            ShowChild(GetType(frm_SER_VozilaLista), Function() New frm_SER_VozilaLista(New BASE_FILTER, False), G_LicenceStruct.IS_Servis_Registered)
        ElseIf Not frm_Main_SERVIS.ShowServisPage(Me, PageName, True) Then
            ShowCommonPage(PageName)
        End If
    End Sub

End Class

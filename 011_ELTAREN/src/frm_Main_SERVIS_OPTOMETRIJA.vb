''' <summary>
''' Main window of the optometry module (the launcher's optometry tile, switched on by
''' G_Postavke_DB.SER_MODULE_OPTOMETRIJA): optometry orders, prescriptions, the service pages, bills,
''' articles and contacts.
''' </summary>
Public Class frm_Main_SERVIS_OPTOMETRIJA
    Inherits frm_Main_Module

    Public Sub New()
        MyBase.New()
        m_WelcomeModul = 5
        StartModule("OPTOMETRIJA",
                    "SERVICE_ORDERS", "Nalozi", "NEW_SERVICE_ORDER", "Novi nalog", "RECEPTI", "Recepti",
                    "CHECK_IN_OUT", "Prijave / odjave", "STATUSI", "Statusi naloga", "CONTACTS", "Kontakti",
                    "BILL_LIST", "Računi", "NEW_BILL", "Novi račun", "ARTICLES", "Artikli",
                    "IZVJESTAJI", "Izvještaji", "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        ' The gate here is the database setting that switches the module on, not a licence entry.
        Dim bLic As Boolean = G_Postavke_DB.SER_MODULE_OPTOMETRIJA
        Select Case PageName
            Case "NEW_SERVICE_ORDER"
                ' This key is handled here instead of by the shared service page, so it opens the
                ' optometry order card.
                If Not IsYearOpen() OrElse Not IsAllowed(bLic) Then Exit Sub
                Dim frm As New frm_SER_ServisniNalog_OPTOMETRIJA
                frm.SetMode(3)
                ' Mode 3 on an empty card starts it as a new order.
                ShowModal(frm)
            Case "RECEPTI"
                ShowChild(GetType(frm_Recepti_Lista), Function() New frm_Recepti_Lista(New BASE_FILTER, False, False, True), bLic)
            Case Else
                ' Other keys go first to the shared service pages with bAuto False.
                ' SERVICE_ORDERS, for example, shows the base list gated by IS_Servis_Registered,
                ' not by bLic. Keys it does not know reach ShowCommonPage.
                If Not frm_Main_SERVIS.ShowServisPage(Me, PageName) Then ShowCommonPage(PageName)
        End Select
    End Sub

End Class

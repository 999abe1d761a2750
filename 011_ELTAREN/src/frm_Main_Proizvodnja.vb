''' <summary>
''' Main window of the production module (the launchers' production tile): production work orders
''' and their operations, normatives, work-order statuses, sales orders, articles and the local
''' production settings.
''' </summary>
Public Class frm_Main_Proizvodnja
    Inherits frm_Main_Module

    Public Sub New()
        MyBase.New()
        ' The service and optometry windows set the same welcome value; here it is assigned before
        ' StartModule runs.
        m_WelcomeModul = 5
        StartModule("PROIZVODNJA",
                    "WORK_ORDERS", "Radni nalozi", "NEW_WORK_ORDER", "Novi radni nalog", "OPERATIONS", "Operacije",
                    "NORMATIVI", "Normativi", "WO_STATUSI", "Statusi radnih naloga",
                    "SO_LIST", "Prodajni nalozi", "ARTICLES", "Artikli",
                    "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Dim bLic As Boolean = G_LicenceStruct.IS_Proizvodnja_Registered
        ' Admins see the production pages even without the view right. Each page below passes both
        ' flags to ShowChild or IsAllowed, except ADMIN, which needs the licence and admin.
        Dim bRight As Boolean = G_Korisnik_Logged.USR_CAN_VIEW_MANUFACTURE_MODUL Or G_Korisnik_Logged.IsAdmin
        Select Case PageName
            Case "WORK_ORDERS"
                ' Work orders of the production type (4), as on the work-order main window.
                Dim BF As New BASE_FILTER
                BF.INDEX = 0
                ' The 4 is the same order type that NewServisniNalog gets below, so the list and
                ' new orders share the production type.
                ShowChild(GetType(frm_SER_ServisniNalogList_Administration_AUTO), Function() New frm_SER_ServisniNalogList_Administration_AUTO(BF, False, 4, False), bLic, bRight)
            Case "NEW_WORK_ORDER"
                If IsAllowed(bLic, bRight) Then mod_Functions.NewServisniNalog(Nothing, Nothing, Nothing, 4, Nothing)
            Case "OPERATIONS"
                Dim BF As New BASE_FILTER
                BF.INDEX = 1
                ShowChild(GetType(frm_SER_OperacijeList), Function() New frm_SER_OperacijeList(BF, False, True), bLic, bRight)
            Case "NORMATIVI"
                ' With these arguments the list is not a chooser and has no article. m_OnlyArtical
                ' becomes False and btnOK is hidden, so all normatives are listed and Cancel reads
                ' "Zatvori".
                ShowChild(GetType(frm_NormativList), Function() New frm_NormativList(False, Nothing, False), bLic, bRight)
            Case "WO_STATUSI"
                ' The statuses open as a dialog, not as a docked child.
                If IsAllowed(bLic, bRight) Then ShowModal(New frm_WO_WorkOrderStatusLista(False))
            Case "ADMIN"
                ' The production view right is not enough here; the settings need the licence plus
                ' admin.
                If IsAllowed(bLic, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_ADMIN_PROIZVODNJA_LOCAL)
            Case Else
                ' Keys not handled here, such as SO_LIST, ARTICLES and FIND, go to the base
                ' handler.
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

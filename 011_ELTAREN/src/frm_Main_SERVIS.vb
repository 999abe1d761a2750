''' <summary>
''' Main window of the service module (the launchers' service tile): service orders, the check-in /
''' check-out journal and its recap, order statuses, offers, bills, articles and the service settings.
''' The launchers follow its closing through the form's own FormClosed.
''' </summary>
Public Class frm_Main_SERVIS
    Inherits frm_Main_Module

    Public Sub New()
        MyBase.New()
        m_WelcomeModul = 5
        StartModule("SERVIS",
                    "SERVICE_ORDERS", "Servisni nalozi", "NEW_SERVICE_ORDER", "Novi servisni nalog",
                    "CHECK_IN_OUT", "Prijave / odjave", "JOURNAL_REPORT", "Rekapitulacija prijava / odjava", "STATUSI", "Statusi naloga",
                    "OFFER_LIST", "Ponude", "BILL_LIST", "Računi", "NEW_BILL", "Novi račun", "ARTICLES", "Artikli",
                    "IZVJESTAJI", "Izvještaji", "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        If Not ShowServisPage(Me, PageName) Then ShowCommonPage(PageName)
    End Sub

    ''' <summary>
    ''' The service pages the service main windows share; False for a key that is not one of them.
    ''' The order list is the base one, or the auto-service one when bAuto.
    ''' </summary>
    Friend Shared Function ShowServisPage(ByVal frmMain As frm_Main_Module, ByVal PageName As String, Optional ByVal bAuto As Boolean = False) As Boolean
        With frmMain
            Select Case PageName
                Case "SERVICE_ORDERS"
                    Dim BF As New BASE_FILTER
                    BF.INDEX = 0
                    If Not G_Korisnik_Logged.USR_CAN_VIEW_ALL_SN Then BF = .UserFilter()
                    If bAuto Then
                        .ShowChild(GetType(frm_SER_ServisniNalogList_Administration_AUTO), Function() New frm_SER_ServisniNalogList_Administration_AUTO(BF, False, 0, False), G_LicenceStruct.IS_Servis_Registered)
                    Else
                        .ShowChild(GetType(frm_SER_ServisniNalogList_Administration_BASE), Function() New frm_SER_ServisniNalogList_Administration_BASE(BF, False, False), G_LicenceStruct.IS_Servis_Registered)
                    End If
                Case "NEW_SERVICE_ORDER"
                    If .IsAllowed(G_LicenceStruct.IS_Servis_Registered) Then mod_Functions.NewServisniNalog(Nothing, Nothing, Nothing, 2, Nothing)
                Case "CHECK_IN_OUT"
                    ' Today's check-ins and check-outs.
                    Dim BF As New BASE_FILTER
                    BF.DateFrom = DRATATO.Mod_Main.DateToMinHour(Now)
                    BF.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
                    If .IsAllowed(G_LicenceStruct.IS_Servis_Registered) Then .ShowModal(New frm_SER_JOURNAL_Lista(BF))
                Case "JOURNAL_REPORT"
                    If .IsAllowed(G_LicenceStruct.IS_Servis_Registered) Then .ShowModal(New frm_SER_IZV_JournalPeriod_GroupByDate)
                Case "STATUSI"
                    If .IsAllowed(G_LicenceStruct.IS_Servis_Registered) Then .ShowModal(New frm_SER_StatusLista(False, False, False))
                Case "ADMIN"
                    If Not .IsAllowed(G_LicenceStruct.IS_Servis_Registered, G_Korisnik_Logged.IsAdmin) Then Return True
                    Dim frmC As New frm_BASE_ChoseFORM(True)
                    frmC.ADD_OPTION(1, "Postavke servisa - sustav", 0)
                    frmC.ADD_OPTION(2, "Postavke servisa - lokalno", 0)
                    frmC.ADD_OPTION(99, "Odustani", 0)
                    If frmC.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If frmC.OptionChosed = 1 Then
                            ' Loaded before it opens, as every other caller does: unloaded it shows nothing and saves blanks.
                            Dim frmS As New frm_Admin_SYSTEM_SERVIS
                            frmS.RefreshData()
                            .ShowModal(frmS)
                        End If
                        If frmC.OptionChosed = 2 Then .ShowModal(New frm_ADMIN_LOCAL_SERVIS_ORIG)
                    End If
                    frmC.Dispose()
                Case Else
                    Return False
            End Select
        End With
        Return True
    End Function

End Class

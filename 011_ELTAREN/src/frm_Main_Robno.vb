''' <summary>
''' Main window of the warehouse module (the launchers' warehouse tile): the warehouse journal and
''' new documents, stock, purchase orders, stock-takes, warehouses, the warehouse recaps, articles
''' and the warehouse settings.
''' </summary>
Public Class frm_Main_Robno
    Inherits frm_Main_Module
    ''' <summary>
    ''' Raised from OnModuleClosed for the owner.
    ''' </summary>
    Public Event Main_FormClosed()

    Public Sub New()
        MyBase.New()
        StartModule("ROBNO",
                    "DOCUMENTS", "Dnevnik skladišta", "NEW_DOC", "Novi dokument", "STANJE", "Stanje skladišta",
                    "PURCHASE_ORDERS", "Narudžbe dobavljačima", "INVENTURE", "Inventure", "SKLADISTA", "Skladišta",
                    "REKAP_UI", "Rekapitulacija ulaza / izlaza", "REKAP_DOC", "Rekapitulacija dokumenata",
                    "ARTICLES", "Artikli", "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent Main_FormClosed()
    End Sub

    ''' <summary>The default warehouse and this month up to now, as the back office opens the warehouse reports.</summary>
    Private Function MonthFilter() As BASE_FILTER
        ' A new filter is built on every call, so a page that changes its copy (as INVENTURE does)
        ' leaves the others unaffected.
        Dim BF As New BASE_FILTER
        mod_Functions.SetDefaultSkladisteToFilter(BF)
        ' On day 17 of a month, the range runs from day 1 at midnight to the end of day 17.
        BF.DateFrom = New Date(Now.Year, Now.Month, 1)
        BF.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
        Return BF
    End Function

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        ' Only the licence is shared by all pages; the right differs per page.
        Dim bLic As Boolean = G_LicenceStruct.IS_Robno_Registered
        Select Case PageName
            Case "DOCUMENTS"
                ShowChild(GetType(frm_RM_DnevnikSkladista_o), Function() New frm_RM_DnevnikSkladista_o(MonthFilter(), False, 2), bLic, G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Case "NEW_DOC"
                ' A new document needs the administrate right, not just the view right, and an
                ' open year.
                If Not IsYearOpen() OrElse Not IsAllowed(bLic, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE) Then Exit Sub
                Dim frm As New frm_RM_DOKUMENTI_Lista(True, 3, 0)
                ' A document is created only on OK with a positive chosen type; Cancel or an id of
                ' 0 creates nothing.
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                    mod_Functions.NewSkladisniDokument(frm.CHOSED_ID, Nothing, Nothing, Nothing, 0)
                End If
                ' Disposed on both paths, since ShowDialog leaves the form undisposed.
                frm.Dispose()
            Case "STANJE"
                Dim BF As New BASE_FILTER
                ' Only DateFrom is set, at the end of today, so the stock shown includes all of
                ' today's movements.
                BF.DateFrom = DRATATO.Mod_Main.DateToMaxHour(Now)
                mod_Functions.SetDefaultSkladisteToFilter(BF)
                ShowChild(GetType(frm_RM_IZV_SkladisteZaDan_orig), Function() New frm_RM_IZV_SkladisteZaDan_orig(BF, False), bLic, G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Case "PURCHASE_ORDERS"
                ShowChild(GetType(frm_RM_PurchaseOrder_Administration), Function() New frm_RM_PurchaseOrder_Administration(New BASE_FILTER, False), bLic, G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Case "INVENTURE"
                Dim BF As BASE_FILTER = MonthFilter()
                ' The month filter is widened to start on the first day of the year, making the
                ' stock-takes year-to-date.
                BF.DateFrom = New Date(Now.Year, 1, 1)
                ShowChild(GetType(frm_RM_INVENTURA_Administration), Function() New frm_RM_INVENTURA_Administration(BF, False), bLic, G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Case "SKLADISTA"
                ' Managing warehouses needs the administrate right, not just the view right.
                ShowChild(GetType(frm_RM_SkladisteLista), Function() New frm_RM_SkladisteLista(False, 3), bLic, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE)
            Case "REKAP_UI"
                ShowChild(GetType(frm_RM_IZV_RekapUI_GrupiranoPoArtiklu), Function() New frm_RM_IZV_RekapUI_GrupiranoPoArtiklu(MonthFilter(), False, 3), bLic, G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Case "REKAP_DOC"
                ShowChild(GetType(frm_RM_IZV_RekapSklDocPoArtiklima), Function() New frm_RM_IZV_RekapSklDocPoArtiklima(MonthFilter(), False, 3, False), bLic, G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Case "ADMIN"
                ' Settings need the licence plus admin.
                If IsAllowed(bLic, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_RM_ADMIN_SYSTEM)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

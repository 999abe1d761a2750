' Opens the side-bar pages that several modules share. Each module's ShowModulePage passes unknown
' keys here through Case Else, and a key not listed below does nothing. List pages go through
' ShowChild, so an already open instance is reactivated rather than duplicated, while new
' documents and report choosers open modally through ShowModal. Licences come from G_LicenceStruct
' and rights from G_Korisnik_Logged. New-document keys check IsYearOpen before anything else.
Partial Public Class frm_Main_Module

    ''' <summary>
    ''' The sales pages several modules share (offers, sales orders, bills, articles, partners and the
    ''' sales reports), with the checks of the work-order main window; a module's ShowModulePage
    ''' hands the keys it does not have on to here.
    ''' </summary>
    Protected Sub ShowCommonPage(ByVal PageName As String)
        With G_LicenceStruct
            Select Case PageName
                Case "OFFER_LIST"
                    Dim BF As BASE_FILTER = UserFilter()
                    BF.INDEX = G_Postavke_LOCAL.FIN_OFFER_STATUS_INDEX
                    ' Offers need either the sales or the service licence. The list is filtered to
                    ' the logged user and starts on the locally configured status index.
                    ShowChild(GetType(frm_FIN_OfferList_Administration), Function() New frm_FIN_OfferList_Administration(BF, False), .IS_Prodaja_Registered Or .IS_Servis_Registered)
                Case "NEW_OFFER"
                    If Not IsYearOpen() OrElse Not IsAllowed(.IS_Prodaja_Registered Or .IS_Servis_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS) Then Exit Sub
                    Dim frm As New frm_FIN_Offer()
                    frm.SetMode(3, Nothing)
                    ShowModal(frm)
                Case "SO_LIST"
                    Dim BF As BASE_FILTER = UserFilter()
                    BF.INDEX = 0
                    BF.YEAR = 0
                    ' The sales-order list also needs the USR_CAN_ADMINISTRATE_SO right, checked
                    ' after the licence.
                    ShowChild(GetType(frm_FIN_SellerOrderList_Administration), Function() New frm_FIN_SellerOrderList_Administration(BF, False), .IS_Prodaja_Registered Or .IS_Servis_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO)
                Case "BILL_LIST"
                    ' Any one of the three rights is enough. For example, a user with only the
                    ' current-day right still opens the list.
                    Dim bRight As Boolean = G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Or G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS Or G_Korisnik_Logged.IsAdmin
                    ' The sales bill list with the sales licence, else the retail one; without the
                    ' view-all right (retail: always) the list holds the user's own bills.
                    Dim BF As BASE_FILTER = If(G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS And .IS_Prodaja_Registered, New BASE_FILTER, UserFilter())
                    BF.IS_PLACANJE = True
                    BF.PLACANJE_INDEX = 1
                    If .IS_Prodaja_Registered Then
                        ' The licence argument is True because this branch already requires the
                        ' sales licence.
                        ShowChild(GetType(frm_FIN_BillList_Administration), Function() New frm_FIN_BillList_Administration(BF, False, False), True, bRight)
                    Else
                        ShowChild(GetType(frm_MP_BillList), Function() New frm_MP_BillList(BF, False), .IS_Maloprodaja_Registered, bRight)
                    End If
                Case "NEW_BILL"
                    If Not IsYearOpen() OrElse Not IsAllowed(.IS_Prodaja_Registered Or .IS_Maloprodaja_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS) Then Exit Sub
                    ' The sales bill list is refreshed only when NewBill returns True and that
                    ' list is open. frm_MP_BillList is not refreshed here.
                    If mod_Functions.NewBill(Nothing, Nothing, Nothing, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                        Dim frm As frm_FIN_BillList_Administration = CType(GetIstance(GetType(frm_FIN_BillList_Administration)), frm_FIN_BillList_Administration)
                        If frm IsNot Nothing Then frm.btnFind_Click(Nothing, Nothing)
                    End If
                Case "ARTICLES"
                    ' Articles open modally with no licence or right check.
                    ShowModal(New frm_FIN_ArticleList(7, False, False, -1, False, False, False, 3, False, "", True, "", False, 2, False))
                Case "COMPANIES"
                    ' Partners and contacts open with the default checks, so they are not gated.
                    ShowChild(GetType(frm_BASE_CompanyList), Function() New frm_BASE_CompanyList(3, False, False))
                Case "CONTACTS"
                    ShowChild(GetType(frm_BASE_ContactList), Function() New frm_BASE_ContactList(False, False))
                Case "IZVJESTAJI"
                    ' The licence argument is True, so only the view-all-bills right decides
                    ' access.
                    If IsAllowed(True, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS) Then ShowModal(New frm_IZV_CHOSE_0)
            End Select
        End With
    End Sub

End Class

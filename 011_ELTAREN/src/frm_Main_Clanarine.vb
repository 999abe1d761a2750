''' <summary>
''' Main window of the membership module (the launchers' membership tile): membership cards (also the
''' blood-donor layout), charges, membership types, measurements and their ranking, the card history,
''' the members' charge reports, the reception quick entry and entries / exits, and the local
''' membership settings.
''' </summary>
Public Class frm_Main_Clanarine
    Inherits frm_Main_Module
    Public Event Main_FormClosed()

    ''' <summary>
    ''' StartModule also loads the local and finance settings and shows either the login page or the
    ''' welcome page, so the side-bar pairs must all be passed in this one call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        StartModule("ČLANARINE",
                    "CARDS", "Članske iskaznice", "CARDS_TELRETRA", "Članske iskaznice - darivatelji", "ZADUZENJA", "Zaduženja",
                    "TIPOVI", "Vrste članarina", "MJERENJA", "Mjerenja", "MJERENJA_RANK", "Rang lista mjerenja",
                    "HISTORY", "Povijest iskaznica", "IZV_DETAIL", "Zaduženja članova - detaljno", "IZV_GROUP", "Zaduženja članova - grupirano",
                    "QUICK", "Brza prijava", "ULAZI_IZLAZI", "Ulazi / izlazi",
                    "BILL_LIST", "Računi", "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        ' This runs from EndProcedure once the exit is confirmed, while the form is still open.
        RaiseEvent Main_FormClosed()
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        ' Every page here checks the membership licence. ADMIN also needs an administrator, and
        ' keys not handled below (BILL_LIST) fall through to ShowCommonPage.
        Dim bLic As Boolean = G_LicenceStruct.IS_Clanarine_Registered
        Select Case PageName
            Case "CARDS"
                ' ShowChild reactivates an open child of exactly this type. The lambda, and the
                ' licence check, only run when no such child exists.
                ShowChild(GetType(frm_MEM_ClanskeIskazniceLista), Function() New frm_MEM_ClanskeIskazniceLista(New BASE_FILTER), bLic)
            Case "CARDS_TELRETRA"
                ShowChild(GetType(frm_MEM_ClanskeIskazniceLista_TELRETRA), Function() New frm_MEM_ClanskeIskazniceLista_TELRETRA(New BASE_FILTER), bLic)
            Case "ZADUZENJA"
                ShowChild(GetType(frm_MEM_ZaduzenjaLista), Function() New frm_MEM_ZaduzenjaLista(New BASE_FILTER, False), bLic)
            Case "TIPOVI"
                ShowChild(GetType(frm_MEM_ClanarinaTipLista), Function() New frm_MEM_ClanarinaTipLista(False), bLic)
            Case "MJERENJA"
                ShowChild(GetType(frm_MEM_MjerenjaLista), Function() New frm_MEM_MjerenjaLista(New BASE_FILTER, False), bLic)
            Case "MJERENJA_RANK"
                ShowChild(GetType(frm_MEM_MjerenjaRank), Function() New frm_MEM_MjerenjaRank(New BASE_FILTER, False), bLic)
            Case "HISTORY"
                ShowChild(GetType(frm_MEM_ClanskeIskaznice_HISTORY), Function() New frm_MEM_ClanskeIskaznice_HISTORY(New BASE_FILTER), bLic)
            Case "IZV_DETAIL"
                ' Both charge reports open on the current month up to today, from MonthFilter.
                ShowChild(GetType(frm_MEM_IZV_CLANOVI_ZADUZENJA_DETAIL), Function() New frm_MEM_IZV_CLANOVI_ZADUZENJA_DETAIL(MonthFilter()), bLic)
            Case "IZV_GROUP"
                ShowChild(GetType(frm_MEM_IZV_CLANOVI_ZADUZENJA_GROUP), Function() New frm_MEM_IZV_CLANOVI_ZADUZENJA_GROUP(MonthFilter()), bLic)
            ' ShowChild returns Nothing when the licence check fails or m_ModalPages is set, so in
            ' those cases G_QUICK_PRIJAVA becomes Nothing.
            Case "QUICK"
                ' The reception quick entry is the one the rest of the module reaches as G_QUICK_PRIJAVA.
                G_QUICK_PRIJAVA = CType(ShowChild(GetType(frm_UI_QUICK), Function() New frm_UI_QUICK, bLic), frm_UI_QUICK)
            Case "ULAZI_IZLAZI"
                Dim BF As New BASE_FILTER
                ' From and To come from the same Now, so the list opens on the current day's
                ' entries only.
                BF.DateFrom = DRATATO.Mod_Main.DateToMinHour(Now)
                BF.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
                ShowChild(GetType(frm_UI_ULAZI_IZLAZI_Lista), Function() New frm_UI_ULAZI_IZLAZI_Lista(BF), bLic)
            Case "ADMIN"
                ' The settings open modally and are disposed when closed, rather than docked as a
                ' child.
                If IsAllowed(bLic, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_ADMIN_LOCAL_CLANARINE)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

    ''' <summary>
    ''' Run on the 17th of a month, this filter spans the 1st at midnight to DateToMaxHour of the
    ''' 17th, so the whole current day is included.
    ''' </summary>
    Private Function MonthFilter() As BASE_FILTER
        Dim BF As New BASE_FILTER
        BF.DateFrom = New Date(Now.Year, Now.Month, 1)
        BF.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
        Return BF
    End Function

End Class

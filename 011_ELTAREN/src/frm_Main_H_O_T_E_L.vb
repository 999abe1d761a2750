''' <summary>
''' Main window of the hotel program (TELRAVO's start with the hotel licence): the reservations
''' board and list, new reservations, resources, reservation statuses, bills, partners and the local
''' reservation settings.
''' </summary>
Public Class frm_Main_H_O_T_E_L
    Inherits frm_Main_Module

    Public Sub New()
        MyBase.New()
        StartModule("HOTEL",
                    "REZERVACIJE", "Rezervacije", "REZ_LIST", "Lista rezervacija", "REZ_NEW", "Rezervacije - raspored",
                    "RESOURCES", "Resursi", "REZ_STATUSI", "Statusi rezervacija",
                    "BILL_LIST", "Računi", "NEW_BILL", "Novi račun", "COMPANIES", "Partneri", "CONTACTS", "Kontakti",
                    "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    ''' <summary>From seven days back to three months ahead, as the launcher opens the reservations.</summary>
    Private Function RezFilter() As BASE_FILTER
        Dim BF As New BASE_FILTER
        BF.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
        BF.DateFrom = Now.AddDays(-7)
        BF.DateTo = Now.AddMonths(3)
        Return BF
    End Function

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Dim bLic As Boolean = G_LicenceStruct.IS_HOTEL_Registered
        Select Case PageName
            Case "REZERVACIJE"
                ShowChild(GetType(frm_REZERVACIJE), Function() New frm_REZERVACIJE(RezFilter()), bLic)
            Case "REZ_LIST"
                ShowChild(GetType(frm_RezervacijeLista), Function() New frm_RezervacijeLista(RezFilter(), False), bLic)
            Case "REZ_NEW"
                ShowChild(GetType(frm_REZERVACIJE_NEW), Function() New frm_REZERVACIJE_NEW(0, False, 0, True, RezFilter(), True, 1, True, "REZERVACIJE"), bLic)
            Case "RESOURCES"
                ShowChild(GetType(frm_ResourceLista), Function() New frm_ResourceLista(False, 0, 0, ""), bLic)
            Case "REZ_STATUSI"
                If IsAllowed(bLic) Then ShowModal(New frm_RezervacijaItemStatusLista(False))
            Case "ADMIN"
                If IsAllowed(bLic, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_ADMIN_REZERVACIJE_LOCAL)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

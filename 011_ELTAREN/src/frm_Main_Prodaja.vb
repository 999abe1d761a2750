''' <summary>
''' Main window of the sales module (the Prodaja program and the launchers' sales tile): offers,
''' sales orders, bills, debits, articles, partners and the sales reports and settings.
''' </summary>
Public Class frm_Main_Prodaja
    Inherits frm_Main_Module
    Public Event PRODAJA_FormClosed()

    Public Sub New()
        MyBase.New()
        StartModule("PRODAJA",
                    "OFFER_LIST", "Ponude", "NEW_OFFER", "Nova ponuda", "SO_LIST", "Prodajni nalozi",
                    "BILL_LIST", "Računi", "NEW_BILL", "Novi račun", "ZADUZENJA", "Zaduženja",
                    "ARTICLES", "Artikli", "COMPANIES", "Partneri", "CONTACTS", "Kontakti",
                    "IZVJESTAJI", "Izvještaji", "ADMIN", "Postavke", "FIND", "Traži",
                    "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent PRODAJA_FormClosed()
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Select Case PageName
            Case "ZADUZENJA"
                ShowChild(GetType(frm_FIN_ZaduzenjaLista), Function() New frm_FIN_ZaduzenjaLista(New BASE_FILTER, False), G_LicenceStruct.IS_Prodaja_Registered)
            Case "ADMIN"
                If IsAllowed(G_LicenceStruct.IS_Prodaja_Registered, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_ADMIN_CHOSE_VELE)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

''' <summary>
''' Main window of the cash-desk module (the launchers' cash-desk tile): cash pay-ins and pay-outs at
''' the local cash desk, the daily cash-desk report, bills and the cash desk's local settings.
''' </summary>
Public Class frm_Main_Blagajna
    Inherits frm_Main_Module
    Public Event Main_FormClosed()

    Public Sub New()
        MyBase.New()
        StartModule("BLAGAJNA",
                    "NEW_ENTRY", "Nova uplata / isplata", "DNEVNI_IZVJESTAJ", "Dnevni blagajnički izvještaj",
                    "BILL_LIST", "Računi", "NEW_BILL", "Novi račun",
                    "ADMIN", "Postavke blagajne", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent Main_FormClosed()
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Dim bLic As Boolean = G_LicenceStruct.IS_Blagajna_Registered
        Select Case PageName
            Case "NEW_ENTRY"
                If Not IsYearOpen() OrElse Not IsAllowed(bLic, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS) Then Exit Sub
                ' The chooser gives 2 for a cash pay-in and 4 for a pay-out.
                Dim frmC As New frm_BLG_ADD_CHOSE
                If frmC.ShowDialog = Windows.Forms.DialogResult.OK AndAlso (frmC.iChosen = 2 Or frmC.iChosen = 4) Then
                    Dim frm As New frm_BLG_Transaction_Gotovina
                    frm.m_Transaction.IS_UPLATA = (frmC.iChosen = 2)
                    frm.LoadData(frm.m_Transaction)
                    ShowModal(frm)
                End If
                frmC.Dispose()
            Case "DNEVNI_IZVJESTAJ"
                If Not IsAllowed(bLic, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS) Then Exit Sub
                ' One day's report for the local premises and device, as the back office makes it.
                Dim frmD As New DRATATO.frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
                If frmD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If G_POSLOVNI_PROSTOR_MP Is Nothing Then mod_CONFIG.Init_Config_Fiskalizacija()
                    Dim BF As New BASE_FILTER
                    BF.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                    BF.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                    BF.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                    BF.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                    BF.DateFrom = DRATATO.Mod_Main.DateToMinHour(frmD.CHOSED_VALUE)
                    BF.DateTo = DRATATO.Mod_Main.DateToMaxHour(frmD.CHOSED_VALUE)
                    ShowModal(New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(BF, False))
                End If
                frmD.Dispose()
            Case "ADMIN"
                If IsAllowed(bLic, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_ADMIN_LOCAL_BLAGAJNA)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

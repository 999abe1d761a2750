''' <summary>
''' Main window of the beauty-salon module (the launchers' salon tile): the customer file, the salon
''' orders (service orders of type 3) and the services report, bills, articles and the salon's local
''' settings.
''' </summary>
Public Class frm_Main_FRIZER
    Inherits frm_Main_Module
    Public Event Main_FormClosed()

    Public Sub New()
        MyBase.New()
        StartModule("SALON",
                    "KARTOTEKA", "Kartoteka", "NALOZI", "Nalozi", "NEW_NALOG", "Novi nalog", "RADNJE", "Izvještaj radnji",
                    "BILL_LIST", "Računi", "NEW_BILL", "Novi račun", "ARTICLES", "Artikli",
                    "ADMIN", "Postavke", "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        ' This is raised only after EndProcedure's exit question is confirmed.
        RaiseEvent Main_FormClosed()
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        ' The salon pages are gated by the service licence, not by a separate salon flag.
        Dim bLic As Boolean = G_LicenceStruct.IS_Servis_Registered
        Select Case PageName
            Case "KARTOTEKA"
                ShowChild(GetType(frm_FRIZ_KARTOTEKA), Function() New frm_FRIZ_KARTOTEKA, bLic)
            Case "NALOZI"
                Dim BF As New BASE_FILTER
                BF.INDEX = 0
                ' TIP_ID 3 narrows the shared service-order administration list to this module's
                ' orders, and INDEX 0 is what the list opens with.
                BF.TIP_ID = 3
                ShowChild(GetType(frm_SER_ServisniNalogList_Administration_BASE), Function() New frm_SER_ServisniNalogList_Administration_BASE(BF, False, False), bLic)
            Case "NEW_NALOG"
                ' A closed year is refused first. No right is passed, so IsAllowed checks only the
                ' licence.
                If Not IsYearOpen() OrElse Not IsAllowed(bLic) Then Exit Sub
                Dim frm As New frm_FRIZ_Nalog
                frm.SetMode(3)
                ShowModal(frm)
            Case "RADNJE"
                Dim BF As New BASE_FILTER
                ' The range runs from the 1st of this month at midnight up to the current moment.
                ' Unlike MonthFilter in the membership module, it does not extend to the end of
                ' today.
                BF.DateFrom = New DateTime(Now.Year, Now.Month, 1)
                BF.DateTo = Now
                BF.INDEX = 2
                ShowChild(GetType(frm_IZV_FRIZ_RADNJE), Function() New frm_IZV_FRIZ_RADNJE(BF, False), bLic)
            Case "ADMIN"
                If IsAllowed(bLic, G_Korisnik_Logged.IsAdmin) Then ShowModal(New frm_ADMIN_SALON_LOCAL)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

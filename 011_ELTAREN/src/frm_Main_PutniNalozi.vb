''' <summary>
''' Main window of the travel-order module (the PutniNalozi program and the launchers' travel-order
''' tile): its own login page (frm_PN_Login), the lists of the travel orders and of the local drives, new
''' ones, and the module's settings.
''' </summary>
Public Class frm_Main_PutniNalozi
    Inherits frm_Main_Module
    Public Event PN_FormClosed()

    ''' <summary>
    ''' WithEvents lets the Logged and ExitAplication handlers below react to this login page.
    ''' </summary>
    Private WithEvents m_frmPNLogin As frm_PN_Login

    Public Sub New()
        MyBase.New()
        StartModule("PUTNI NALOZI",
                    "PN_LIST", "Putni nalozi", "NEW_PN", "Novi putni nalog", "LOCO_LIST", "Loko vožnje", "NEW_LOCO", "Nova loko vožnja",
                    "ADMIN", "Postavke", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent PN_FormClosed()
    End Sub

    Protected Overrides Sub ShowLogin()
        ' An open login page is reused; a new one is created and docked only when GetIstance finds
        ' none.
        m_frmPNLogin = CType(GetIstance(GetType(frm_PN_Login)), frm_PN_Login)
        If m_frmPNLogin Is Nothing Then
            m_frmPNLogin = New frm_PN_Login
            ShowAsPage(m_frmPNLogin)
        End If
        ' Either instance is activated, so a repeated call brings the existing page to the front.
        m_frmPNLogin.Activate()
    End Sub

    Private Sub m_frmPNLogin_Logged() Handles m_frmPNLogin.Logged
        ' A successful module login hands control back to the base startup.
        StartAplication()
    End Sub

    Private Sub m_frmPNLogin_ExitAplication() Handles m_frmPNLogin.ExitAplication
        ' Leaving the login closes the whole module window.
        Me.Close()
    End Sub

    ''' <summary>The travel-order settings (G_Postavke_PN) the order screens read.</summary>
    Protected Overrides Sub OnLogged()
        Try
            ' If the constructor throws, the assignment never happens and G_Postavke_PN keeps its
            ' earlier value.
            G_Postavke_PN = New PN_PutniNalogPostavke
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        ' Only the listed keys are handled; with no Case Else, ShowCommonPage is not called from
        ' here.
        Select Case PageName
            Case "PN_LIST"
                ' Both lists need the licence and the administrate right; viewing alone is not a
                ' separate right here.
                ShowChild(GetType(frm_PN_PutniNaloziLista), Function() New frm_PN_PutniNaloziLista(1), G_LicenceStruct.IS_PutniNalozi_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PUTNI_NALOG)
            Case "LOCO_LIST"
                ShowChild(GetType(frm_PN_LokoVoznjeLista), Function() New frm_PN_LokoVoznjeLista, G_LicenceStruct.IS_PutniNalozi_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PUTNI_NALOG)
            Case "NEW_PN"
                ' The open-year check comes first; with OrElse, IsAllowed is not evaluated when
                ' the year is closed.
                If Not IsYearOpen() OrElse Not IsAllowed(G_LicenceStruct.IS_PutniNalozi_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PUTNI_NALOG) Then Exit Sub
                Dim frm As New frm_PN_PutniNalog
                frm.SetMode(3)
                ShowModal(frm)
            Case "NEW_LOCO"
                If Not IsYearOpen() OrElse Not IsAllowed(G_LicenceStruct.IS_PutniNalozi_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PUTNI_NALOG) Then Exit Sub
                Dim frm As New frm_PN_LocoVoznja
                frm.SetMode(3)
                ShowModal(frm)
            Case "ADMIN"
                ' The settings open without a licence or right check, unlike the other pages.
                ShowModal(New frm_PN_ADMIN_SuperForm)
        End Select
    End Sub

End Class

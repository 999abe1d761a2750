''' <summary>
''' Main window of the retail module (the launchers' POS tile): the POS screens (classic and the two
''' touch layouts, whose Logoff returns to the login page), the retail bill list, the control
''' centre, the retail reports and the POS printer settings.
''' </summary>
Public Class frm_Main_Maloprodaja
    Inherits frm_Main_Module
    Public Event POS_FormClosed()

    Private WithEvents m_POS_TOUCH As frm_POS_TOUCH
    Private WithEvents m_POS_TOUCH_VERTIKAL As frm_POS_TOUCH_VERTIKAL
    Private WithEvents m_POS As frm_POS

    Public Sub New()
        MyBase.New()
        StartModule("MALOPRODAJA",
                    "POS", "Blagajna (POS)", "POS_TOUCH", "Touch blagajna", "POS_TOUCH_VERTIKAL", "Touch blagajna - vertikalna",
                    "BILL_LIST", "Računi", "ARTICLES", "Artikli", "KONTROLNI_CENTAR", "Kontrolni centar",
                    "IZVJESTAJI", "Izvještaji", "ADMIN", "Postavke POS pisača", "FIND", "Traži",
                    "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent POS_FormClosed()
    End Sub

    Private Sub POS_Logoff() Handles m_POS_TOUCH.Logoff, m_POS_TOUCH_VERTIKAL.Logoff
        LoginForm()
    End Sub

    ''' <summary>The classic till is a dialog: its Logoff closes it (after its exit question), then the login page shows.</summary>
    Private Sub POS_Classic_Logoff() Handles m_POS.Logoff
        m_POS.DialogResult = DialogResult.Abort
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Select Case PageName
            Case "POS"
                If Not IsYearOpen() OrElse Not IsAllowed(G_LicenceStruct.IS_Maloprodaja_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS) Then Exit Sub
                Dim frm As New frm_POS
                m_POS = frm
                frm.SetMode(3)
                If frm.ShowDialog() = DialogResult.Abort Then LoginForm()
                If frm.ISChanged Then
                    Dim frmList As frm_MP_BillList = CType(GetIstance(GetType(frm_MP_BillList)), frm_MP_BillList)
                    If frmList IsNot Nothing Then frmList.btnFind_Click(Nothing, Nothing)
                End If
                frm.Dispose()
            Case "POS_TOUCH"
                If Not IsYearOpen() Then Exit Sub
                m_POS_TOUCH = CType(ShowChild(GetType(frm_POS_TOUCH), Function() NewTouch(New frm_POS_TOUCH), G_LicenceStruct.IS_Maloprodaja_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS), frm_POS_TOUCH)
            Case "POS_TOUCH_VERTIKAL"
                If Not IsYearOpen() Then Exit Sub
                m_POS_TOUCH_VERTIKAL = CType(ShowChild(GetType(frm_POS_TOUCH_VERTIKAL), Function() NewTouch(New frm_POS_TOUCH_VERTIKAL), G_LicenceStruct.IS_Maloprodaja_Registered, G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS), frm_POS_TOUCH_VERTIKAL)
            Case "KONTROLNI_CENTAR"
                If IsAllowed(G_LicenceStruct.IS_Maloprodaja_Registered) Then ShowModal(New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R)
            Case "IZVJESTAJI"
                If IsAllowed(G_LicenceStruct.IS_Maloprodaja_Registered, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS) Then ShowModal(New frm_IZV_CHOSE_MALOPRODAJA)
            Case "ADMIN"
                If IsAllowed(True, G_Korisnik_Logged.IsAdmin) Then
                    ' Loaded before it opens, as the control centre does.
                    Dim frmPrinter As New frm_ADMIN_POS_PRINTER
                    frmPrinter.LoadData()
                    ShowModal(frmPrinter)
                End If
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

    ''' <summary>A touch POS page starts on a new bill.</summary>
    Private Function NewTouch(ByVal frm As Object) As Form
        frm.SetMode(3)
        Return CType(frm, Form)
    End Function

End Class

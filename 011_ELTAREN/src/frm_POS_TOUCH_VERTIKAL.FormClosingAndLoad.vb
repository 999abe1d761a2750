' Opens and closes the point-of-sale touch form. Loading applies localized strings and the global
' theme colors to panels, tabs and buttons. It then checks for unsigned bills, enables the
' licence-dependent membership button, lays out the horizontal button panel again, clears the data
' and focuses the search box. Closing checks for unsigned bills again and asks for confirmation,
' except when m_mode is 2. Both handlers read the shared m_mode field, so it needs its value
' before Load runs.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every close request. Choosing Cancel sets e.Cancel, so the form stays open with its
    ''' data intact, while OK lets the close go through. In mode 2, neither the bill check nor the
    ''' prompt happens.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> 2 Then 'otvoren bez parametara, prodaja
            CheckForUnsignedBills()

            ' The text comes from the language module by key, with the Croatian wording passed
            ' alongside it. Because the Then branch is empty, OK simply falls through.
            If MessageBox.Show(DRATATO.mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

#Region "   Form Load"

#End Region

#Region "Control Declaration"

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class respond to this article list form's
    ''' events whenever an instance is assigned to the field.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

#End Region

    ''' <summary>
    ''' Strings load first. Every color is then copied once from the global settings, so later
    ''' changes to those settings do not reach an already open form through this handler.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        panTitle.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
        pan3.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        panBillDetail.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        panIznosTotal.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Panel1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground

        panel_list_horizontal.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground

        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground

        Me.UltraTabControl_Artikli.Appearance.ForeColor = Color.White
        Me.UltraTabControl_Artikli.Appearance.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
        Me.UltraTabControl_Artikli.Appearance.BackColor2 = DRATATO.mod_Global.Var_Color_TitleBackground

        ' The active tab uses a fixed light gradient with black text, independent of the global
        ' theme.
        Me.UltraTabControl_Artikli.ActiveTabAppearance.BackColor = Color.FromArgb(252, 208, 166)
        Me.UltraTabControl_Artikli.ActiveTabAppearance.BackColor2 = Color.White
        Me.UltraTabControl_Artikli.ActiveTabAppearance.ForeColor = Color.Black

        btn_H1_Artikli.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_H2_DeleteAll.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_H3_R1.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_H4_Kontakt.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_H5_NP.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_H6_Napomena.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btnNapojnice.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground

        btn_H8_Membership.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground

        btn_list_vertical_1.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_list_vertical_2.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_list_vertical_3.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_list_vertical_4.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btn_list_vertical_5.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground

        btnBlagajna.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btnGridSettings.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btnBillList.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btnDiscount.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground
        btnSaveStavke.Appearance.BackColor = DRATATO.mod_Global.Var_Color_TitleBackground

        ' BeginInvoke queues EnterEditModeOnAddRow on the grid's message loop, so it runs only
        ' after this Load handler has returned.
        If m_mode = 1 Or m_mode = 3 Then
            Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow)) 'ak dodas ovu liniju, aktivira se grid i ne mozes pohraniti artikl u jednoj akciji
        End If

        Me.ttInfo.SetToolTip(Me.btnBillList, "Zadnji račun")
        Me.ttInfo.SetToolTip(Me.btnDiscount, "Popust na sve stavke")

        ' Runs on every open whatever the mode, unlike the close path, which skips it in mode 2.
        CheckForUnsignedBills()

        ' The button is usable only when the licence has that feature registered.
        Me.btn_H8_Membership.Enabled = DRATATO.mod_Global.G_LicenceStruct.IS_Clanarine_Registered

        ' Mono's auto-scaling sizes this panel (which lays its buttons out) before it scales the buttons once more: laid out again.
        panel_list_horizontal_Resize(Nothing, Nothing)
        ' The resize call above passes Nothing for both arguments, so that handler must not rely
        ' on sender or e. The data is cleared after layout, then the search box takes focus.
        ClearData()

        Me.txtSearch.Focus()

    End Sub

End Class

' Sets up the form when it loads and guards it when it closes. On load it loads the static
' strings, paints the panels, tabs and header buttons with the shared Var_Color_* values, and
' enables the membership button from the licence flag. It then lays out the horizontal panel again
' and clears the data. On close it asks for confirmation unless m_mode is 2. Both events call
' CheckForUnsignedBills, so it runs once while the form opens and again before each close prompt.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mdlButtons_Log
Imports DRATATO.mod_Security

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

#Region "VARIABLES AND ENUMS"

    ''' <summary>
    ''' When m_mode is 2 the form closes with no check and no prompt. In any other mode, any answer
    ''' but OK sets e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then Exit Sub

        ' Runs before the prompt, so it happens even when the user then cancels the close.
        CheckForUnsignedBills()
        Dim mOK As DialogResult = MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If mOK <> Windows.Forms.DialogResult.OK Then e.Cancel = True

    End Sub

#End Region

    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        panTitle.BackColor = Var_Color_FormBackground

        pan3.BackColor = Var_Color_PanelBackground
        panBillDetail.BackColor = Var_Color_PanelBackground
        panIznosTotal.BackColor = Var_Color_PanelBackground

        pan1.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        UltraTabControl_Artikli.Appearance.ForeColor = Color.White
        UltraTabControl_Artikli.Appearance.BackColor = Var_Color_FormBackground
        UltraTabControl_Artikli.Appearance.BackColor2 = Var_Color_TitleBackground

        ' The active tab gets a fixed orange-to-white gradient with black text, whatever the theme
        ' variables hold.
        UltraTabControl_Artikli.ActiveTabAppearance.BackColor = Color.FromArgb(252, 208, 166)
        UltraTabControl_Artikli.ActiveTabAppearance.BackColor2 = Color.White
        UltraTabControl_Artikli.ActiveTabAppearance.ForeColor = Color.Black

        btn_H1_Artikli.Appearance.BackColor = Var_Color_TitleBackground
        btn_H2_DeleteAll.Appearance.BackColor = Var_Color_TitleBackground

        btn_H3_R1.Appearance.BackColor = Var_Color_TitleBackground
        btn_H4_Kontakt.Appearance.BackColor = Var_Color_TitleBackground
        btn_H5_NP.Appearance.BackColor = Var_Color_TitleBackground
        btn_H6_Napomena.Appearance.BackColor = Var_Color_TitleBackground
        btnNapojnice.Appearance.BackColor = Var_Color_TitleBackground
        btn_H8_Membership.Appearance.BackColor = Var_Color_TitleBackground

        btn_list_vertical_1.Appearance.BackColor = Var_Color_TitleBackground
        btn_list_vertical_2.Appearance.BackColor = Var_Color_TitleBackground
        btn_list_vertical_3.Appearance.BackColor = Var_Color_TitleBackground

        btn_list_vertical_4.Appearance.BackColor = Var_Color_TitleBackground
        btn_list_vertical_5.Appearance.BackColor = Var_Color_TitleBackground

        btnBlagajna.Appearance.BackColor = Var_Color_TitleBackground
        btnGridSettings.Appearance.BackColor = Var_Color_TitleBackground

        btnBillList.Appearance.BackColor = Var_Color_TitleBackground
        btnDiscount.Appearance.BackColor = Var_Color_TitleBackground

        btnSaveStavke.Appearance.BackColor = Var_Color_TitleBackground

        ' BeginInvoke queues EnterEditModeOnAddRow on the grid's message loop, so it runs only
        ' after this Load handler has returned.
        If (m_mode = 1 Or m_mode = 3) Then
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow)) 'Ovo je da odma na početku posle učitavanja unosiš scaner.
        End If
        ' These tooltip texts are fixed literals and do not go through SetControlStatic as the
        ' close prompt does.
        ttInfo.SetToolTip(btnBillList, "Zadnji račun")
        ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke")
        CheckForUnsignedBills()
        ' This is set on every load, so the licence flag overrides any enabled state the button
        ' had before.
        btn_H8_Membership.Enabled = G_LicenceStruct.IS_Clanarine_Registered
        ' Mono's auto-scaling sizes this panel (which lays its buttons out) before it scales the buttons once more: laid out again.
        panel_list_horizontal_Resize(Nothing, Nothing)
        ' ClearData runs at the end of Load, yet the edit-mode call queued above still runs after
        ' it.
        ClearData()


    End Sub

End Class

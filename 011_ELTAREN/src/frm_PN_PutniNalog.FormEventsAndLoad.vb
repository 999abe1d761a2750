' Manages the form's closing, key handling, startup styling and read-only layout. Escape goes
' through Close, so it also triggers the confirmation check in FormClosing. That check reads the
' shared public FormClose_OK flag and m_mode. Load applies the global colour and font variables to
' the tab control, the four grids, the panels and the title. SetGUI_ReadOnlyMode swaps the visible
' buttons and locks the editors through mod_GUI.
Imports DRATATO

Partial Public Class frm_PN_PutniNalog
    Inherits System.Windows.Forms.Form

#Region "FormPromjene1"
    ''' <summary>
    ''' Escape closes the form, which still raises FormClosing and its prompt; every other key is
    ''' passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_CNT_CONTRACT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            Me.Close()         'esc key
        Else
            ShowPrecaci(e)       'prečaci
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public bIsChanged As Boolean = False
    ''' <summary>
    ''' When True, FormClosing lets the form close without asking the user to confirm.
    ''' </summary>
    Public FormClose_OK As Boolean = False
    Public m_IsDuplicated As Boolean = False

    Private Sub frm_PN_PutniNalog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' When m_mode is 2, no prompt is shown and the close always proceeds; otherwise the
            ' prompt appears unless FormClose_OK is True.
            If m_mode = 2 Then

            ElseIf FormClose_OK = False Then
                ' Cancel, or dismissing the box any other way, returns a result other than OK, so
                ' e.Cancel keeps the form open; only OK lets it close.
                If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frm_PN_PutniNalog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Same handling as the other key handler: Escape's Close call goes through FormClosing, so
        ' with m_mode not 2 and FormClose_OK False the user can still stop the exit.
        If e.KeyCode = Keys.Escape Then
            Me.Close()         'esc key
        Else
            ShowPrecaci(e)       'prečaci
        End If
    End Sub
#End Region

#Region "FormPromjene3"
    Private Sub uctrlCampaign_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.LoadStaticStrings()
        ' The tab headers and the selected tab use the title colours, while the tab body uses the
        ' form background, matching lblTitle and Me below.
        tb.TabHeaderAreaAppearance.BackColor = Var_Color_TitleBackground     'contact boja
        tb.TabHeaderAreaAppearance.ForeColor = Var_Color_FontColor          'contact boja
        tb.SelectedTabAppearance.BackColor = Var_Color_TitleBackground     'contact boja
        tb.SelectedTabAppearance.ForeColor = Var_Color_FontColor          'contact boja
        tb.Appearance.BackColor = Var_Color_FormBackground 'contact boja
        tb.Appearance.ForeColor = Var_Color_FontColor
        ' Each grid gets the read-only background colour but the edit-mode font, and this is
        ' applied the same way to all four grids.
        grdIAkontacija.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly


        grdIAkontacija.Font = Var_Font_Mode_Edit


        grdDnevnice.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdDnevnice.Font = Var_Font_Mode_Edit

        grdRest.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdRest.Font = Var_Font_Mode_Edit


        grdTrosakPrijevoz.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdTrosakPrijevoz.Font = Var_Font_Mode_Edit

        pan1.BackColor = Var_Color_PanelBackground  'pozadina panela
        pan2.BackColor = Var_Color_PanelBackground  'pozadina panela
        pan3.BackColor = Var_Color_PanelBackground  'pozadina panela
        pan4.BackColor = Var_Color_PanelBackground  'pozadina panela
        pan5.BackColor = Var_Color_PanelBackground  'pozadina panela
        pan6.BackColor = Var_Color_PanelBackground  'pozadina panela
        pan7.BackColor = Var_Color_PanelBackground  'pozadina panela
        panMain.BackColor = Var_Color_PanelBackground 'pozadina panela
        Me.BackColor = Var_Color_FormBackground  'pozadina formsa
        lblTitle.BackColor = Var_Color_TitleBackground     'contact boja
        lblTitle.ForeColor = Var_Color_FontColor          'contact boja

        mod_GUI.SET_GUI_LABEL_LINK(lblCompanyName, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblVozilo, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblBrojPN, False)

        ' These tooltip texts are literal strings, unlike the closing prompt, which goes through
        ' mod_Language.
        ttInfo.SetToolTip(btnAddAkontacija, "Nova akontacija")
        ttInfo.SetToolTip(btnDetailAkontacija, "Detalji")
        ttInfo.SetToolTip(btnDeleteAkontacija, "Izbriši")

        ttInfo.SetToolTip(btnAddDnev, "Nova dnevnica")
        ttInfo.SetToolTip(btnDetaiDnev, "Detalji")
        ttInfo.SetToolTip(btnDeleteDnev, "Izbriši")

        ttInfo.SetToolTip(btnAddPut, "Novi trošak puta")
        ttInfo.SetToolTip(btnDetaiPut, "Detalji ")
        ttInfo.SetToolTip(btnDeletePut, "Izbriši ")

        ttInfo.SetToolTip(btnAddRest, "Novi trošak")
        ttInfo.SetToolTip(btnDetaiRest, "Detalji ")
        ttInfo.SetToolTip(btnDeleteRest, "Izbriši ")

    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetGUI_ReadOnlyMode()

        ' Disables Cancel in the menu and moves focus to btnClose, so Enter or Space acts on Close
        ' rather than a hidden button.
        CancelToolStripMenuItem.Enabled = False
        Me.ActiveControl = btnClose
        ' Both split containers show their second panel in this mode.
        SplitContainer1.Panel2Collapsed = False
        SplitContainer2.Panel2Collapsed = False




        ' Only Edit and Close stay visible. Save, Cancel and the vehicle, company and contact list
        ' buttons are hidden, so no change can start until Edit is pressed.
        btnEdit.Visible = True
        btnSave.Visible = False
        btnListVozila.Visible = False
        btnListCompanies.Visible = False
        btnListContacts.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        ' The three value labels are set to the width of txtOdrediste so that they line up with
        ' the text boxes in the same column.
        lblCompanyName.Width = txtOdrediste.Width
        lblVozilo.Width = txtOdrediste.Width
        lblContact.Width = txtOdrediste.Width

        ' Each editor gets False as its first argument. The second argument is True for
        ' description, report, task and DNEVNICA, and False for the others.
        mod_GUI.SET_GUI_TEXTBOX(Me.txtDescription, False, True, False)
        mod_GUI.SET_GUI_TEXTBOX(Me.txtIzvjestaj, False, True, False)
        mod_GUI.SET_GUI_TEXTBOX(Me.txtOdrediste, False, False, False)
        mod_GUI.SET_GUI_TEXTBOX(Me.txtTroskoviTerete, False, False, False)
        mod_GUI.SET_GUI_TEXTBOX(Me.txtZadatak, False, True, False)
        mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.numDNEVNICA, False, True, 2)
        mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.numTrajanje, False, False, 2)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePN, False)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtIsplata, False)
    End Sub

#End Region

End Class

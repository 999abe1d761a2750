' Fills a local finance settings form from shared settings objects and styles its controls when
' the form opens. On load, LoadStaticStrings, LoadControls and LoadData run in that order, then
' the panels, tab control, titles, labels, combos, text boxes and numeric editors get their look,
' and m_FORM_LOADED is set last. LoadControls binds the tax combo before LoadData assigns its
' stored value. LoadData also keeps several IDs and paths in form fields, beside labels that show
' the looked-up names. Each loader catches its own exceptions, shows the message and skips the
' rest of that loader.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_ADMIN_LOCAL_FINANCE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters because LoadData sets cmbTAX.Value, which can only match an item once
    ''' LoadControls has bound G_TaxGroups as the data source.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        LoadStaticStrings()
        LoadControls()
        LoadData()
        ' The styling below runs only after the three loaders, which catch their own errors, so
        ' the form is styled even if loading stops partway.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground
        pan6.BackColor = Var_Color_PanelBackground
        pan7.BackColor = Var_Color_PanelBackground
        pan8.BackColor = Var_Color_PanelBackground

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)

        SET_GUI_LABEL_VALUE(lblPocetniNacinPlacanja_IRA, False)
        SET_GUI_LABEL_VALUE(lblPocetniNacinPlacanja_URA, False)
        SET_GUI_LABEL_VALUE(lblPocetnaVrstaRacuna_URA, False)

        SET_GUI_LABEL_VALUE(lblSO_STATUS_AFTER_BILL, False)
        SET_GUI_LABEL_VALUE(lblSO_STATUS_DEFAULT, False)
        SET_GUI_LABEL_VALUE(lbl_FIN_MT_DEFAULT, False)
        SET_GUI_LABEL_VALUE(lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE, False)
        SET_GUI_LABEL_VALUE(lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT, False)

        SET_GUI_LABEL_VALUE(lbl_SO_GLS_PATH, False)

        SET_GUI_COMBO(cmbPocetnaPretragaArtikala, True, False)
        SET_GUI_COMBO(cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION, True, False)

        SET_GUI_COMBO(cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX, True, False)
        SET_GUI_COMBO(cmbArticleType, True, False)
        SET_GUI_COMBO(cmbTAX, True, False)
        SET_GUI_COMBO(cmbFIN_ERACUN_TYPE, True, False)

        SET_GUI_TEXTBOX(txtAeticleMjera, True, False, False)
        SET_GUI_TEXTBOX(txtFIN_ERACUN_PASSWORD, True, False, False)
        SET_GUI_TEXTBOX(txtFIN_ERACUN_USERNAME, True, False, False)
        SET_GUI_TEXTBOX(txtFIN_ERACUN_API_TOKEN, True, False, False)

        SET_GUI_LABEL_VALUE(lbl_FIN_ERACUN_PATH, False)

        SET_GUI_NUMERIC_EDITOR(neEUR_Default, True, True, 6)
        SET_GUI_NUMERIC_EDITOR(neNumberCopy, True, False, 0)
        SET_GUI_NUMERIC_EDITOR(neNumberCopyMonri, True, False, 0)

        'CONFIG BUTTONS
        cb_FORM_BILL_MAXIMIZE.FlatStyle = FlatStyle.Flat


        ' The flag is set only after every loader and styling call above has finished, so code
        ' that reads it sees False while the controls are being filled.
        m_FORM_LOADED = True

    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key is passed unchanged to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Clears both combo selections, then binds cmbTAX to G_TaxGroups, showing TAX_NAME and using
    ''' TAX_ID as the value, and preselects the default tax.
    ''' </summary>
    Sub LoadControls()
        Try
            cmbArticleType.SelectedIndex = -1
            cmbTAX.SelectedIndex = -1

            ' G_TaxGroups is loaded by GetAllTaxes only when it is still Nothing, so a list loaded
            ' earlier is reused.
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            cmbTAX.DataSource = G_TaxGroups
            cmbTAX.DisplayMember = "TAX_NAME"
            cmbTAX.ValueMember = "TAX_ID"
            Dim I As Integer
            For I = 0 To cmbTAX.Items.Count - 1
                ' Matches on DataValue, the TAX_ID. For example, with items whose IDs are 1, 2 and
                ' 3 and DEFAULT_TAX_ID 2, SelectedIndex becomes 1. The loop has no early exit, so
                ' if IDs repeat the last match wins. If nothing matches, the selection is left as
                ' it was after binding.
                If cmbTAX.Items(I).DataValue = G_Postavke_DB.DEFAULT_TAX_ID Then
                    cmbTAX.SelectedIndex = I
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub LoadStaticStrings()
        Try


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Sub ClearAllTextBoxes()

    End Sub
    ''' <summary>
    ''' Copies stored settings into the controls. Some values come from the fiscalization config,
    ''' some from m_PostavkeLocal and some from G_Postavke_LOCAL directly. The selected IDs and
    ''' paths are also kept in form fields.
    ''' </summary>
    Sub LoadData()
        Try
            ' The fiscalization config is initialised only on first use; later reads of
            ' varConfig_FISKALIZACIJA depend on it not being Nothing.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()

            ' m_PostavkeLocal is taken from G_Postavke_LOCAL here, so it must be assigned before
            ' the checkboxes below read from it.
            m_PostavkeLocal = G_Postavke_LOCAL

            cb_FORM_BILL_MAXIMIZE.Checked = m_PostavkeLocal.FIN_MAXIMIZE_BILL_FORM
            cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Checked = m_PostavkeLocal.FIN_ARTIKLI_DOSTUPNI_CHECKED

            cbEnterKolicina.Checked = varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS
            cb_SHOW_DATE_ISPIS.Checked = m_PostavkeLocal.SHOW_DATE_ISPIS
            cbCOPPY_OFFER_DESC_TO_BILL.Checked = G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL

            cbSHOW_PAKIRANJA_IN_BILL.Checked = m_PostavkeLocal.SHOW_PAKIRANJA_IN_BILL
            cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Checked = m_PostavkeLocal.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT

            cbFIN_NO_COLORS_IN_ARTICLE_LIST.Checked = G_Postavke_LOCAL.FIN_NO_COLORS_IN_ARTICLE_LIST
            cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Checked = G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_IN_BILL
            cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Checked = G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL

            lblPocetniNacinPlacanja_IRA.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA

            cmbPocetnaPretragaArtikala.SelectedIndex = varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX
            cb_FIN_SHOW_NEW_ON_TOOL_BAR.Checked = G_Postavke_LOCAL.FIN_SHOW_NEW_ON_TOOL_BAR
            cbFIN_FOCUS_ON_COMPANY_LIST.Checked = G_Postavke_LOCAL.FIN_FOCUS_ON_COMPANY_LIST

            cbFOCUS_PRICE_NO_VALUE_LIST.Checked = G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST

            cb_FIN_SHOW_BILJESKA.Checked = G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA
            cb_FIN_RM_ASK_PAKIRANJE.Checked = G_Postavke_LOCAL.FIN_RM_ASK_PAKIRANJE

            ' The stored ARGB integer is used only when Color_OK is set; otherwise the label takes
            ' the panel background colour.
            If G_Postavke_LOCAL.Color_OK Then
                lblColorERROR.BackColor = Color.FromArgb(G_Postavke_LOCAL.Color_NEGATIVE_STANJE)
            Else
                lblColorERROR.BackColor = Var_Color_PanelBackground
            End If
            ' The raw IDs are kept in fields, while the labels only show names resolved by the
            ' lookup helpers.
            _POC_FIN_UL_VRSTA_RN_ID = G_Postavke_LOCAL.POC_FIN_UL_VRSTA_RN_ID
            _POC_FIN_UL_NACIN_PLACANJA_ID = G_Postavke_LOCAL.POC_FIN_UL_NACIN_PLACANJA_ID
            _POC_FIN_MT_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT

            lblPocetnaVrstaRacuna_URA.Text = GetBillSpecificationNameByID(G_Postavke_LOCAL.POC_FIN_UL_VRSTA_RN_ID)
            lblPocetniNacinPlacanja_URA.Text = GetPaymentTypeNameByID(G_Postavke_LOCAL.POC_FIN_UL_NACIN_PLACANJA_ID)

            _SO_STATUS_ID_AFTER_BILL = G_Postavke_LOCAL.SO_STATUS_ID_AFTER_BILL
            _SO_STATUS_ID_POCETNI = G_Postavke_LOCAL.SO_STATUS_ID_POCETNI

            _SO_STATUS_ID_GLS_AFTER_NALJEPNICE = G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE
            _SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT = G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT



            lblSO_STATUS_AFTER_BILL.Text = GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_AFTER_BILL)
            lblSO_STATUS_DEFAULT.Text = GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_POCETNI)

            lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Text = GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE)
            lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Text = GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT)

            cb_ARTIKAL_ADDED_SOUND.Checked = varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND
            cb_FIN_SO_STAVKE_HIDE.Checked = G_Postavke_LOCAL.FIN_SO_STAVKE_HIDE
            cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.SelectedIndex = G_Postavke_LOCAL.FIN_ARTICAL_LIST_STANJE_UPDATE_OPTION

            cb_FIN_USE_ARTICALS_VALUE_LIST.Checked = G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST

            cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.SelectedIndex = G_Postavke_LOCAL.FIN_ARTICAL_DETAIL_SOURCE_INDEX

            cb_NALOG_CLOSE_AFTER_FACTURE.Checked = m_PostavkeLocal.NALOG_AUTO_PRINT_AND_CLOSE

            cbFIN_NO_COLORS_IN_ARTICLE_LIST.Checked = G_Postavke_LOCAL.FIN_NO_COLORS_IN_ARTICLE_LIST
            cmbArticleType.SelectedIndex = G_Postavke_LOCAL.FIN_ART_DEF_TYPE_INDEX
            ' This replaces the DEFAULT_TAX_ID selection made in LoadControls with the stored tax
            ' for dependent incoming invoices.
            cmbTAX.Value = G_Postavke_LOCAL.FIN_URA_ZAVISNI_DEFAULT_TAX_ID

            txtAeticleMjera.Text = G_Postavke_LOCAL.FIN_ART_DEF_JM
            lbl_FIN_MT_DEFAULT.Text = GetMjestaTroska_By_ID(G_Postavke_LOCAL.FIN_MT_ID_DEFAULT)

            neEUR_Default.Value = G_Postavke_LOCAL.FIN_EUR_DEFAULT_TECAJ
            ' A stored copy count of 0 is shown as 1. For example, 0 gives 1 and 3 stays 3.
            If G_Postavke_LOCAL.FIN_NUMBER_COPY = 0 Then
                neNumberCopy.Value = 1
            Else
                neNumberCopy.Value = G_Postavke_LOCAL.FIN_NUMBER_COPY
            End If
            ' Same rule for the Monri copy count: 0 is shown as 1, and any other value is shown as
            ' stored.
            If G_Postavke_LOCAL.FIN_NUMBER_COPY_MONRI = 0 Then
                neNumberCopyMonri.Value = 1
            Else
                neNumberCopyMonri.Value = G_Postavke_LOCAL.FIN_NUMBER_COPY_MONRI
            End If

            cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Checked = G_Postavke_LOCAL.FIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA

            ' The GLS path is shown in the label and also kept in M_SO_GLS_PATH.
            lbl_SO_GLS_PATH.Text = G_Postavke_LOCAL.SO_GLS_PATH
            M_SO_GLS_PATH = G_Postavke_LOCAL.SO_GLS_PATH

            ' The e-invoice path is kept in both places, the same way as the GLS path.
            lbl_FIN_ERACUN_PATH.Text = G_Postavke_LOCAL.FIN_ERACUN_PATH
            M_FIN_ERACUN_PATH = G_Postavke_LOCAL.FIN_ERACUN_PATH

            cmbFIN_ERACUN_TYPE.SelectedIndex = G_Postavke_LOCAL.FIN_ERACUN_TYPE
            txtFIN_ERACUN_USERNAME.Text = G_Postavke_LOCAL.FIN_ERACUN_USERNAME
            txtFIN_ERACUN_PASSWORD.Text = G_Postavke_LOCAL.FIN_ERACUN_PASSWORD
            txtFIN_ERACUN_API_TOKEN.Text = G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN
            cmbPoslProc.Value = G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES

            cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Checked = G_Postavke_LOCAL.FIN_ERACUN_ASK_FOR_ATTACHMENTS
            Set_eracun_CREDENTIALS_VISIBLE()

            txtFIN_BARCODE_WEIGT_TEMPLATE.Text = G_Postavke_LOCAL.FIN_BARCODE_WEIGT_TEMPLATE

            ' Touch mode takes precedence over the explorer bar, which takes precedence over the
            ' plain POS layout. For example, if both T_O_U_C_H__M_O_D_E and
            ' MALOPRODAJA_EXPLORER_BAR are set, the touch option is checked. The horizontal or
            ' vertical choice is set, and gbTouch enabled, only in touch mode.
            If G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E Then
                If G_Postavke_LOCAL.T_O_U_C_H__HORIZONTAL Then
                    rb_mp_gui_pos_touch.Checked = True
                    rb_mp_gui_pos.Checked = False
                    rb_mp_gui_alatna_traka.Checked = False
                    rbHorizontal.Checked = True
                Else
                    rb_mp_gui_pos_touch.Checked = True
                    rb_mp_gui_pos.Checked = False
                    rb_mp_gui_alatna_traka.Checked = False
                    rbVertical.Checked = True
                End If
                gbTouch.Enabled = True
            ElseIf G_Postavke_LOCAL.MALOPRODAJA_EXPLORER_BAR Then 'Alatna traka
                rb_mp_gui_pos_touch.Checked = False
                rb_mp_gui_pos.Checked = False
                rb_mp_gui_alatna_traka.Checked = True
                gbTouch.Enabled = False
            Else
                rb_mp_gui_pos_touch.Checked = False
                rb_mp_gui_pos.Checked = True
                rb_mp_gui_alatna_traka.Checked = False
                gbTouch.Enabled = False
            End If
        Catch ex As Exception
            ' An exception here stops LoadData at the failing line, so every control after it
            ' keeps its designer value.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class

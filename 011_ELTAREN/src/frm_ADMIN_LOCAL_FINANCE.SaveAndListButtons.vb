' Copies the controls of the local finance settings dialog into G_Postavke_LOCAL and
' varConfig_FISKALIZACIJA, and writes both objects to their files when OK is pressed. The picker
' buttons (payment types, bill type, order statuses, profit centre, folders, colour) keep the
' chosen IDs, paths and colour in form fields, and SetData copies those fields over. The context
' menu's cancel item resets one of those fields to 0 or empty, and its copy item puts a label's
' text on the clipboard. The constructor decides which tabs are visible: either only
' FISKAL2_SETTINGS or everything except it. btnOK_Click must run SetData before the two saves, or
' the files get the values held before editing.
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO

Partial Class frm_ADMIN_LOCAL_FINANCE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is copied into its global with no check. Because an exception is caught here
    ''' and not rethrown, the assignments made before the failing one stay applied, and btnOK_Click
    ''' goes on to write the files.
    ''' </summary>
    Public Sub SetData()
        Try

            G_Postavke_LOCAL.FIN_MAXIMIZE_BILL_FORM = cb_FORM_BILL_MAXIMIZE.Checked

            G_Postavke_LOCAL.FIN_ARTIKLI_DOSTUPNI_CHECKED = cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Checked
            G_Postavke_LOCAL.SHOW_DATE_ISPIS = cb_SHOW_DATE_ISPIS.Checked

            G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL = cbCOPPY_OFFER_DESC_TO_BILL.Checked
            G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT = cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Checked
            G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL = cbSHOW_PAKIRANJA_IN_BILL.Checked

            G_Postavke_LOCAL.FIN_FOCUS_ON_COMPANY_LIST = cbFIN_FOCUS_ON_COMPANY_LIST.Checked

            G_Postavke_LOCAL.FIN_SO_STAVKE_HIDE = cb_FIN_SO_STAVKE_HIDE.Checked
            G_Postavke_LOCAL.FIN_NO_COLORS_IN_ARTICLE_LIST = cbFIN_NO_COLORS_IN_ARTICLE_LIST.Checked
            G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_IN_BILL = cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Checked
            G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL = cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Checked
            G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST = cbFOCUS_PRICE_NO_VALUE_LIST.Checked

            G_Postavke_LOCAL.FIN_SHOW_NEW_ON_TOOL_BAR = cb_FIN_SHOW_NEW_ON_TOOL_BAR.Checked

            G_Postavke_LOCAL.FIN_RM_ASK_PAKIRANJE = cb_FIN_RM_ASK_PAKIRANJE.Checked


            ' These two, and the search index below, go into varConfig_FISKALIZACIJA rather than
            ' G_Postavke_LOCAL, so they end up in the fiscalization file that btnOK_Click writes
            ' second.
            varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS = cbEnterKolicina.Checked
            varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND = cb_ARTIKAL_ADDED_SOUND.Checked

            ' With nothing selected, SelectedIndex is -1 and is stored as -1. The same holds for
            ' the other combo indexes below.
            varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = cmbPocetnaPretragaArtikala.SelectedIndex

            G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = cb_FIN_USE_ARTICALS_VALUE_LIST.Checked

            G_Postavke_LOCAL.FIN_ARTICAL_LIST_STANJE_UPDATE_OPTION = cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.SelectedIndex
            G_Postavke_LOCAL.FIN_ARTICAL_DETAIL_SOURCE_INDEX = cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.SelectedIndex

            ' These IDs come from the picker buttons and are 0 after a context-menu cancel, so 0
            ' is stored as "none chosen".
            G_Postavke_LOCAL.POC_FIN_UL_VRSTA_RN_ID = _POC_FIN_UL_VRSTA_RN_ID
            G_Postavke_LOCAL.POC_FIN_UL_NACIN_PLACANJA_ID = _POC_FIN_UL_NACIN_PLACANJA_ID

            G_Postavke_LOCAL.SO_STATUS_ID_AFTER_BILL = _SO_STATUS_ID_AFTER_BILL
            G_Postavke_LOCAL.SO_STATUS_ID_POCETNI = _SO_STATUS_ID_POCETNI

            G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE = _SO_STATUS_ID_GLS_AFTER_NALJEPNICE
            G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT = _SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT

            G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE = cb_NALOG_CLOSE_AFTER_FACTURE.Checked

            G_Postavke_LOCAL.FIN_ART_DEF_TYPE_INDEX = cmbArticleType.SelectedIndex
            G_Postavke_LOCAL.FIN_URA_ZAVISNI_DEFAULT_TAX_ID = cmbTAX.Value
            G_Postavke_LOCAL.FIN_ART_DEF_JM = txtAeticleMjera.Text
            G_Postavke_LOCAL.FIN_MT_ID_DEFAULT = _POC_FIN_MT_ID
            G_Postavke_LOCAL.FIN_EUR_DEFAULT_TECAJ = neEUR_Default.Value

            G_Postavke_LOCAL.FIN_NUMBER_COPY = neNumberCopy.Value
            G_Postavke_LOCAL.FIN_NUMBER_COPY_MONRI = neNumberCopyMonri.Value

            G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA = cb_FIN_SHOW_BILJESKA.Checked

            G_Postavke_LOCAL.FIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA = cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Checked

            ' m_COLL_ERROR stays -1 until a colour is picked in this session, and the stored
            ' colour is then left as it was. Opaque white has ToArgb = -1, so picking exactly
            ' white is also treated as no choice.
            If Not m_COLL_ERROR = -1 Then
                G_Postavke_LOCAL.Color_NEGATIVE_STANJE = m_COLL_ERROR
            End If

            G_Postavke_LOCAL.SO_GLS_PATH = M_SO_GLS_PATH
            G_Postavke_LOCAL.FIN_ERACUN_PATH = M_FIN_ERACUN_PATH
            G_Postavke_LOCAL.FIN_ERACUN_TYPE = cmbFIN_ERACUN_TYPE.SelectedIndex

            G_Postavke_LOCAL.FIN_ERACUN_USERNAME = txtFIN_ERACUN_USERNAME.Text
            G_Postavke_LOCAL.FIN_ERACUN_PASSWORD = txtFIN_ERACUN_PASSWORD.Text
            G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN = txtFIN_ERACUN_API_TOKEN.Text
            G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES = cmbPoslProc.Value
            G_Postavke_LOCAL.FIN_ERACUN_ASK_FOR_ATTACHMENTS = cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Checked


            ' Stored trimmed and upper-cased, for example " ab c " becomes "AB C".
            G_Postavke_LOCAL.FIN_BARCODE_WEIGT_TEMPLATE = txtFIN_BARCODE_WEIGT_TEMPLATE.Text.Trim().ToUpper()

            ' Each radio button stores only whether it is checked, so two flags can come from
            ' buttons of the same group.
            G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E = rb_mp_gui_pos_touch.Checked

            G_Postavke_LOCAL.MALOPRODAJA_EXPLORER_BAR = rb_mp_gui_alatna_traka.Checked
            G_Postavke_LOCAL.T_O_U_C_H__HORIZONTAL = rbHorizontal.Checked


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Setting DialogResult closes the modal dialog without saving. The initial IRA payment type,
    ''' however, was already written into varConfig_FISKALIZACIJA by its picker, and that in-memory
    ''' change is not undone.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Order matters: SetData fills the globals, then the local settings are written to
    ''' G_ApplicationPath &amp; G_ConfigFile (no "\" is added here, unlike the fiscalization path),
    ''' then the fiscalization file. If the first write throws, the second is skipped and the error
    ''' is shown.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try

            SetData()

            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

            modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private m_COLL_OK As Integer = -1
    ''' <summary>
    ''' -1 is the "no colour picked" marker that SetData checks before storing
    ''' Color_NEGATIVE_STANJE.
    ''' </summary>
    Private m_COLL_ERROR As Integer = -1

    Private m_FORM_LOADED As Boolean = False


    ''' <summary>
    ''' With True, the loop walks every tab of UltraTabControl2 and leaves only the one keyed
    ''' FISKAL2_SETTINGS visible, which is how the eRačun menu entry opens this form. With False
    ''' (the default), only that tab is hidden, by key.
    ''' </summary>
    Public Sub New(Optional ByVal bShowFiskal2_settings As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        '-----posebna app, ali da se prikazuju samo setupi vezani za finacije--------
        If bShowFiskal2_settings Then

            For FiskalizacijaSP_id = 0 To Me.UltraTabControl2.Tabs.Count - 1
                If Me.UltraTabControl2.Tabs(FiskalizacijaSP_id).Key = "FISKAL2_SETTINGS" Then
                    Me.UltraTabControl2.Tabs(FiskalizacijaSP_id).Visible = True
                Else
                    Me.UltraTabControl2.Tabs(FiskalizacijaSP_id).Visible = False
                End If

            Next

        Else

            Me.UltraTabControl2.Tabs("FISKAL2_SETTINGS").Visible = False

        End If


    End Sub

    ''' <summary>
    ''' SourceControl is the control the context menu was opened on, and its Text goes to the
    ''' clipboard. False means the data is not kept after the program exits. Errors are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim mnuStrip_Popup As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim mnuStrip_Popup_ContrlSurce As ContextMenuStrip = CType(mnuStrip_Popup.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(mnuStrip_Popup_ContrlSurce.SourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works only outside READONLY mode. It finds which label the menu was opened on and resets
    ''' that label's backing value to 0 or "" together with its text, so SetData later stores the
    ''' cleared value. The IRA payment type is cleared directly in varConfig_FISKALIZACIJA. A label
    ''' not listed here, such as the profit-centre one, is left unchanged.
    ''' </summary>
    Private Sub CancelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode <> enumFormMode.READONLY Then
            Dim mnuStrip_Popup As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim mnuStrip_Popup_ContrlSurce As ContextMenuStrip = CType(mnuStrip_Popup.Owner, ContextMenuStrip)

            If mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lblPocetniNacinPlacanja_IRA) Then

                varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID = 0
                varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA = ""
                lblPocetniNacinPlacanja_IRA.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lblPocetnaVrstaRacuna_URA) Then

                _POC_FIN_UL_VRSTA_RN_ID = 0
                lblPocetnaVrstaRacuna_URA.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lblPocetniNacinPlacanja_URA) Then

                _POC_FIN_UL_NACIN_PLACANJA_ID = 0
                lblPocetniNacinPlacanja_URA.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lblSO_STATUS_AFTER_BILL) Then

                _SO_STATUS_ID_AFTER_BILL = 0
                lblSO_STATUS_AFTER_BILL.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lblSO_STATUS_DEFAULT) Then

                _SO_STATUS_ID_POCETNI = 0
                lblSO_STATUS_DEFAULT.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE) Then

                _SO_STATUS_ID_GLS_AFTER_NALJEPNICE = 0
                lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT) Then

                _SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT = 0
                lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lbl_SO_GLS_PATH) Then
                M_SO_GLS_PATH = ""
                lbl_SO_GLS_PATH.Text = ""

            ElseIf mnuStrip_Popup_ContrlSurce.SourceControl.Equals(lbl_FIN_ERACUN_PATH) Then
                M_FIN_ERACUN_PATH = ""
                lbl_FIN_ERACUN_PATH.Text = ""
            End If

        End If

    End Sub

    Private Sub btnColorDialog_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Apart from the FIN_MAXIMIZE_BILL_FORM copy in SetData, every change of this box also sets
    ''' SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT on m_PostavkeLocal at once, without waiting for OK.
    ''' </summary>
    Private Sub cbShow_SM_ReportPreview_CheckedChanged(sender As Object, e As EventArgs) Handles cb_FORM_BILL_MAXIMIZE.CheckedChanged
        Try
            m_PostavkeLocal.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = cb_FORM_BILL_MAXIMIZE.Checked
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The label shows the colour, and its ARGB integer waits in m_COLL_ERROR until SetData.
    ''' </summary>
    Private Sub btnColorDialogERROR_Click(sender As Object, e As EventArgs) Handles btnColorDialogERROR.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblColorERROR.BackColor = ColorDialog1.Color
            m_COLL_ERROR = ColorDialog1.Color.ToArgb

        End If
    End Sub

    ''' <summary>
    ''' The initial IRA payment type skips the form fields: name and ID go straight into
    ''' varConfig_FISKALIZACIJA, and an ID of 0 or below from the list is ignored.
    ''' </summary>
    Private Sub btnListNaciniPlacanja_Click(sender As Object, e As EventArgs) Handles btnListNaciniPlacanja.Click
        Try
            Dim ObjForm = New frm_BASE_PaymentTypeista(True, False, False, False, False)
            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If ObjForm.CHOSED_PT_ID > 0 Then
                    varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA = ObjForm.CHOSED_PT_NAME
                    lblPocetniNacinPlacanja_IRA.Text = ObjForm.CHOSED_PT_NAME
                    varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID = ObjForm.CHOSED_PT_ID
                End If
            End If
            ObjForm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub pan1_Paint(sender As Object, e As PaintEventArgs) Handles pan1.Paint

    End Sub

    Private Sub UltraTabControl2_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl2.SelectedTabChanged

    End Sub

    Private Sub btnListBillType_Click(sender As Object, e As EventArgs) Handles btnListBillType.Click
        Try
            Dim ObjForm As New frm_ITEM_LIST(True, 56, False, 550, 4, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If ObjForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The ActiveRow check keeps an OK with no row selected from overwriting the
                ' current bill type.
                If ObjForm.grdItems.ActiveRow IsNot Nothing Then
                    _POC_FIN_UL_VRSTA_RN_ID = ObjForm.CHOSED_ID
                    lblPocetnaVrstaRacuna_URA.Text = ObjForm.CHOSED_NAME
                End If
            End If
            ObjForm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListPaymentType_Click(sender As Object, e As EventArgs) Handles btnListPaymentType.Click
        Try
            Dim ObjForm = New frm_BASE_PaymentTypeista(True, False, False, False, False)

            If ObjForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If ObjForm.CHOSED_PT_ID > 0 Then
                    lblPocetniNacinPlacanja_URA.Text = ObjForm.CHOSED_PT_NAME
                    _POC_FIN_UL_NACIN_PLACANJA_ID = ObjForm.CHOSED_PT_ID
                End If

            End If
            ObjForm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the initial order status. SOS_NAZIV and SOS_ID are read from the grid's active row,
    ''' and an OK with no active row changes nothing. The next three handlers do the same for the
    ''' status after billing, after GLS labels and after a payment import.
    ''' </summary>
    Private Sub btnListSO_Statusa_Click(sender As Object, e As EventArgs) Handles btnListSO_Statusa.Click
        Try

            Dim ObjForm As New frm_FIN_SellerOrderStatusLista(True, False)

            If ObjForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ObjForm.grdItems.ActiveRow IsNot Nothing Then
                    lblSO_STATUS_DEFAULT.Text = GetValue(ObjForm.grdItems.ActiveRow, "SOS_NAZIV")
                    _SO_STATUS_ID_POCETNI = GetValue(ObjForm.grdItems.ActiveRow, "SOS_ID")
                End If
            End If
            ObjForm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListSO_Statusa2_Click(sender As Object, e As EventArgs) Handles btnListSO_Statusa2.Click
        Try

            Dim ObjForm As New frm_FIN_SellerOrderStatusLista(True, False)

            If ObjForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ObjForm.grdItems.ActiveRow IsNot Nothing Then
                    lblSO_STATUS_AFTER_BILL.Text = GetValue(ObjForm.grdItems.ActiveRow, "SOS_NAZIV")
                    _SO_STATUS_ID_AFTER_BILL = GetValue(ObjForm.grdItems.ActiveRow, "SOS_ID")
                End If
            End If
            ObjForm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing sets SelectedIndex to -1, which SetData stores as FIN_ART_DEF_TYPE_INDEX = -1.
    ''' </summary>
    Private Sub btnCancelType_Click(sender As Object, e As EventArgs) Handles btnCancelType.Click
        cmbArticleType.SelectedIndex = -1
    End Sub

    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try

            ' Profit centres can be chosen only when the database setting FIN_HAVE_PROFITNI_CENTAR
            ' is on. Otherwise a message is shown and the current value stays.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim ObjForm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If ObjForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ObjForm.grdItems.ActiveRow IsNot Nothing Then
                    _POC_FIN_MT_ID = ObjForm.CHOSED_ID
                    lbl_FIN_MT_DEFAULT.Text = ObjForm.CHOSED_NAME
                End If
            End If
            ObjForm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListSO_Statusa_2_Click(sender As Object, e As EventArgs) Handles btnListSO_Statusa_2.Click

        Try

            Dim ObjForm As New frm_FIN_SellerOrderStatusLista(True, False)

            If ObjForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ObjForm.grdItems.ActiveRow IsNot Nothing Then
                    lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Text = GetValue(ObjForm.grdItems.ActiveRow, "SOS_NAZIV")
                    _SO_STATUS_ID_GLS_AFTER_NALJEPNICE = GetValue(ObjForm.grdItems.ActiveRow, "SOS_ID")
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListSO_Statusa3_Click(sender As Object, e As EventArgs) Handles btnListSO_Statusa3.Click
        Try
            Dim ObjForm As New frm_FIN_SellerOrderStatusLista(True, False)
            If ObjForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ObjForm.grdItems.ActiveRow IsNot Nothing Then
                    lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Text = GetValue(ObjForm.grdItems.ActiveRow, "SOS_NAZIV")
                    _SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT = GetValue(ObjForm.grdItems.ActiveRow, "SOS_ID")
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog opens at C:\. A chosen path longer than 100 characters (for example 101) is
    ''' refused with a message and the previous path stays. Cancel keeps it too, and errors are
    ''' ignored.
    ''' </summary>
    Private Sub btn_SO_GLS_PATH_Click(sender As Object, e As EventArgs) Handles btn_SO_GLS_PATH.Click
        Try
            Dim folderBrowserDialog1 As New FolderBrowserDialog()
            ' Show the FolderBrowserDialog.
            folderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
            folderBrowserDialog1.SelectedPath = "C:\"
            Dim result As DialogResult = folderBrowserDialog1.ShowDialog()

            If result = DialogResult.OK Then
                If folderBrowserDialog1.SelectedPath.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                M_SO_GLS_PATH = folderBrowserDialog1.SelectedPath
                lbl_SO_GLS_PATH.Text = folderBrowserDialog1.SelectedPath
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Same rules as the GLS folder: start at C:\, refuse paths over 100 characters, and keep the
    ''' old value on cancel or error. The result goes into M_FIN_ERACUN_PATH for SetData.
    ''' </summary>
    Private Sub btn_eRacunPath_Click(sender As Object, e As EventArgs) Handles btn_FIN_ERACUN_PATH.Click
        Try
            Dim folderBrowserDialog1 As New FolderBrowserDialog()
            ' Show the FolderBrowserDialog.
            folderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
            folderBrowserDialog1.SelectedPath = "C:\"
            Dim result As DialogResult = folderBrowserDialog1.ShowDialog()

            If result = DialogResult.OK Then
                If folderBrowserDialog1.SelectedPath.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                M_FIN_ERACUN_PATH = folderBrowserDialog1.SelectedPath
                lbl_FIN_ERACUN_PATH.Text = folderBrowserDialog1.SelectedPath
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

' Loads the super-admin settings screen from four sources: the installed printers, My.Settings,
' the local settings object G_Postavke_LOCAL and the database settings object G_Postavke_DB. It
' also handles the edits made on that screen. Database values are written at once through
' SaveDBSetting. Local values are written into G_Postavke_LOCAL, and is_PostavkeChanged is raised;
' nothing in this class persists them. Filling a control raises the same change events a user edit
' would, so every loader clears the shared m_FORM_LOADED flag while it sets values and then
' restores the previous value, and most handlers exit while that flag is False. LoadMySettings
' always ends by calling LoadDBSettings, so one call refreshes both the local and the database
' parts.
Partial Public Class frm_ADMIN_SUPER_ADMIN

    ''' <summary>
    ''' Fills the printer list with the installed printers and selects the one of My.Settings.Printer.
    ''' </summary>
    Private Sub LoadPrinters()
        Try
            ' Clearing first keeps repeated calls from listing each printer twice.
            cmbPrinter.Items.Clear()
            For Each sPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cmbPrinter.Items.Add(sPrinter)
            Next
            ' Setting cmbPrinter.Text would raise the combo's change handling as if the user had
            ' picked a printer. The gate is closed for that one assignment and then restored to
            ' what it was, not forced to True, so a call made while the form is still loading
            ' stays gated.
            Dim bLoaded As Boolean = m_FORM_LOADED
            m_FORM_LOADED = False
            cmbPrinter.Text = My.Settings.Printer
            m_FORM_LOADED = bLoaded
        Catch ex As Exception
            ' An error here leaves the list with whatever printers were added before the failure.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Shows My.Settings and the local settings file (G_Postavke_LOCAL) in the controls that save
    ''' them, then the database settings.
    ''' </summary>
    Private Sub LoadMySettings()
        ' The previous gate value is captured outside the Try so that the Finally block can
        ' restore it even when an early assignment throws.
        Dim bLoaded As Boolean = m_FORM_LOADED
        Try
            m_FORM_LOADED = False
            cbShowReportPreview.Checked = My.Settings.ShowReportPreview
            cbLong_ERROR_Desc.Checked = My.Settings.LOG_LongErrorDescriptions
            lbl_app_SYSTEM.Text = My.Application.Info.DirectoryPath
            lbl_G_ApplicationPath.Text = G_ApplicationPath
            ' Shows the My.Settings connection string first. A non-empty local connection string
            ' replaces it below: for example, a local value "Data Source=X" wins, while a local
            ' value of "" or Nothing leaves the My.Settings text.
            lblConnectionString.Text = My.Settings.ConnString
            LoadConnString_To_Controls()

            ' With no local settings object, only the My.Settings part of the screen is filled,
            ' and the local controls keep their current state.
            If Not G_Postavke_LOCAL Is Nothing Then
                With G_Postavke_LOCAL
                    If Txt(.ConnectionString) <> "" Then lblConnectionString.Text = .ConnectionString
                    lblLogDirectory.Text = Txt(.LogDirectory)
                    cbPonudeMaloprodaja.Checked = .MP_HAVE_PONUDE
                    cbRezervacije.Checked = .HAVE_RESERVATIONS
                    cbAllowChangeNotFiskalBill.Checked = .ALLOW_CHANGE_NOT_FISKALIZED_BILL
                    cbExport_MICRONIC.Checked = .EXPORT_MICRONIC
                    cbMP_MPC_CHANGE_FOR_USLUGA.Checked = .MP_MPC_CHANGE_FOR_USLUGA
                    cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Checked = .MP_REKAPITULACIJA_UTRZAKA_FOOL
                    cbUSE_PP_OPTION.Checked = .USE_PP_OPTION
                    cbTEST_MODE.Checked = .TEST_MODE
                    cbUSE_PN_OPTION.Checked = .USE_PN_OPTION
                    cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Checked = .OPCIJA_BRZOG_ZATVARANJA_RACUNA
                    cbAUTO_BACKUP.Checked = .AUTO_BACKUP
                    lblAUTO_BACKUP_PATH.Text = Txt(.AUTO_BACKUP_PATH)
                    lblDROPBOX_FOLDER.Text = Txt(.DROPBOX_FOLDER)
                    cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Checked = .FIN_ALLOW_DATE_DOCUMENT_EDIT
                    cbAUTENTICATE_BY_SIFRA.Checked = .AUTENTICATE_BY_SIFRA
                    cbSER_CAN_BILLED_NALOG_CHANGE.Checked = .SER_CAN_BILLED_NALOG_CHANGE
                    cbMALOPRODAJA_EXPLORER_BAR.Checked = .MALOPRODAJA_EXPLORER_BAR
                    ' The two radio buttons are both set explicitly from the one stored flag, so
                    ' exactly one of them ends up checked: True gives Horizontal and False gives
                    ' Vertical.
                    cbTOUCH_MODE.Checked = .T_O_U_C_H__M_O_D_E
                    rbHorizontal.Checked = .T_O_U_C_H__HORIZONTAL
                    rbVertical.Checked = Not .T_O_U_C_H__HORIZONTAL
                    lblTouchFontOffest.Text = .FIN_TOUCH_FONT_OFFSET.ToString
                    cb_WO_ALLOW_CHANGE.Checked = .WO_ALLOW_CHANGE
                    cb_ODRZAVANJE_ACTIVE.Checked = .ODRZAVANJE_SUSTAVA_ACTIVE
                    cb_MEM_HAVE_ZADUZENJA.Checked = .MEM_HAVE_ZADUZENJA
                    cbAUTO_BILL.Checked = .FIN_AUTO_BILL
                    cb_FIN_HAVE_ZADUZENJA.Checked = .FIN_HAVE_ZADUZENJA
                    cb_WO_AllowMultipleIzdatnice.Checked = .WO_ALLOW_cb_WO_AllowMultipleIzdatnice
                    cbRM_PRIMKA_VALUTNA.Checked = .RM_PRIMKA_VALUTNA
                    cbRM_ALLOW_NAB_PRICE_0.Checked = .RM_ALLOW_NAB_PRICE_0
                    cbOdabirBezVrsteRacuna.Checked = .FIN_RN_OTP_WUTHOUT_VRSTA
                    cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Checked = .RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI
                    cbRM_PRIMKA_OTKUPNI_BLOK.Checked = .RM_PRIMKA_OTKUPNI_BLOK
                    cb_FIN_ART_AVAILABLE_NO_EDIT.Checked = .FIN_ART_AVAILABLE_NO_EDIT
                    cbShowPrijenosVeleprodaja.Checked = .FIN_MP_HAVE_PRIJENOS_VP
                    cb_HAVE_PURCHASE_ORDER.Checked = .RM_HAVE_PURCHASE_ORDER
                    cbRM_USE_SHORT_PRIMKA.Checked = .RM_USE_SHORT_PRIMKA
                    ' The stored flag means "disabled", so the check box shows its inverse:
                    ' LOG_POREZNA_DISABLED = False appears checked.
                    cbLOG_POREZNA.Checked = Not .LOG_POREZNA_DISABLED
                    cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Checked = .FIN_PONUDA_HAVE_POTVRDA_PREUZ
                    cbLOG_ERROR.Checked = .LOG_ERROR_ENABLED
                    cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Checked = .ODRZAVANJE_KARTICA_IZMJENA_ACTIVE
                    cbRM_HIDE_IVENTURA_LABEL.Checked = .RM_HIDE_IVENTURA_LABEL
                    cbSER_EQUIPMENT_MODE_IS_OFFLINE.Checked = .SER_EQUIPMENT_MODE_IS_OFFLINE
                    cbSER_ONLY_USLUGA_ADD_IN_NALOG.Checked = .SER_ONLY_USLUGA_ADD_IN_NALOG
                    cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Checked = .SER_STAR_FORM_OPERACIJE_ACTIVITY
                    cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Checked = .DO_BANKA_ZATVARANJA_UI_RACUNA
                    cb_FIN_EXPORT_OTHER_ERP.Checked = .FIN_EXPORT_OTHER_ERP
                    cbEvidencije.Checked = .HAVE_EVIDENCIJA_MODUL
                    cbShowQUERY.Checked = .SHOW_SQL_QUERY_IN_DELTA_SYNC
                    lblEXTERN_DELTA_OMEGA.Text = Txt(.EXTERN_DELTA_OMEGA)
                    lblEXTERN_CASE_BLUE.Text = Txt(.EXTERN_CASE_BLUE)
                    lblEXTERN_PRODUX.Text = Txt(.EXTERN_PRODUX)
                    lblEXTERN_TELRAVO.Text = Txt(.EXTERN_TELRAVO)
                    lblEXTERN_MYSQL_WEB_SHOP.Text = Txt(.EXTERN_MYSQL_WEB_SHOP)
                    lblEXTERNAL_CARD_APP_RENVORIA.Text = Txt(.EXTERNAL_CARD_APP_RENVORIA)
                    lblEXTERNAL_SN_SNACK_DB_PATH.Text = Txt(.EXTERNAL_SN_SNACK_DB_PATH)
                    lblEXTERNAL_SN_SNACK_SERVICE_PATH.Text = Txt(.EXTERNAL_SN_SNACK_SERVICE_PATH)
                    lbl_NAVA_CONN_STR.Text = Txt(.EXTERN_NAVA)
                    lbl_SWING_CONN_STR.Text = Txt(.EXTERN_SWING)
                    lbl_FIN_SQL_ART_SCRIPT.Text = Txt(.FIN_SQL_ART_SCRIPT)
                    txtWEB_URL.Text = Txt(.WOOCOMERCE_URL)
                    txtWEB_KEY.Text = Txt(.WOOCOMERCE_KEY)
                    txtWEB_SECRET.Text = Txt(.WOOCOMERCE_SECRET)
                    ' Out-of-range stored indexes are skipped by SetComboIndex, so a bad value
                    ' leaves the combo on its current selection instead of throwing.
                    SetComboIndex(cmbDisplayMode, .DISPLAY_START_FORM_INDEX)
                    SetComboIndex(cmbGUI_COLOR, .BASE_GUI_COLOR)
                    SetComboIndex(cmb_SER_NALOG_TYPE, .SER_NALOG_TYPE_INDEX)
                    SetComboIndex(cmb_MEMBERSHIP_CARD_TYPE, .MEM_CARD_TYPE)
                    SetComboIndex(cmbARTICAL_SIFRA_SEARCH_INDEX, .ARTICAL_SIFRA_SEARCH_INDEX)
                    SetComboIndex(cmbWEW_SHOP_TYPE, .EXTERN_MYSQL_WEB_SHOP_TYPE_INDEX)
                End With
            End If
            ' The local handlers above only copy back what was just read.
            is_PostavkeChanged = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Restoring here lets LoadDBSettings, which runs after the Try, gate and restore the
            ' flag on its own.
            m_FORM_LOADED = bLoaded
        End Try
        ' Runs outside the Try, so the database settings are still shown when filling the local
        ' ones failed.
        LoadDBSettings()
    End Sub

    ''' <summary>
    ''' Turns Nothing and DBNull into "" and everything else into its ToString form. For example,
    ''' DBNull gives "" and 12.5 gives "12.5". This lets labels be filled straight from nullable
    ''' setting fields.
    ''' </summary>
    Private Function Txt(oValue As Object) As String
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return ""
        Return oValue.ToString
    End Function

    ''' <summary>
    ''' Applies the index only when it lies in 0 to Items.Count - 1. With three items, 0 to 2 are
    ''' applied, while -1 or 3 are ignored and the previous selection stays.
    ''' </summary>
    Private Sub SetComboIndex(cmb As Infragistics.Win.UltraWinEditors.UltraComboEditor, iIndex As Integer)
        If iIndex >= 0 AndAlso iIndex < cmb.Items.Count Then cmb.SelectedIndex = iIndex
    End Sub

    ''' <summary>
    ''' Shows G_Postavke_DB (DB_SETTINGS) in the controls that write its columns. The database
    ''' handlers are held back (m_FORM_LOADED) while the values are set.
    ''' </summary>
    Private Sub LoadDBSettings()
        ' Without a database settings object, the database controls keep their current values and
        ' the gate is not touched.
        If G_Postavke_DB Is Nothing Then Exit Sub
        Dim bLoaded As Boolean = m_FORM_LOADED
        Try
            m_FORM_LOADED = False
            With G_Postavke_DB
                ' This setting is shown only as DA/NE text, not as a check box.
                lblFIN_FISKAL_ACTIVE.Text = If(.FIN_FISKAL_ACTIVE, "DA", "NE")
                cb_SYS_YEAR_CLOSED.Checked = .SYS_YEAR_CLOSED
                cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Checked = .SYS_YEAR_CLOSED_ALLOW_EDIT
                cb_FIN_HAVE_SELLER_ORDERS.Checked = .FIN_HAVE_SELLER_ORDERS
                cbFIN_EURO_BILL_PONUDA.Checked = .FIN_HAVE_EUR_BILL_PONUDA
                cbSYS_HAVE_PP_MARZA.Checked = .SYS_HAVE_PP_MARZA
                cbSYS_HAVE_PNP.Checked = .SYS_HAVE_PNP
                cb_SER_IS_REGISTRACIJA_UNIQUE.Checked = .SER_IS_REGISTRACIJA_UNIQUE
                cb_SER_IS_SASIJA_UNIQUE.Checked = .SER_IS_SASIJA_UNIQUE
                cb_SER_USE_YEAR_IN_LABEL.Checked = .SER_USE_YEAR_IN_LABEL
                cb_SER_HAVE_OPERACIJE.Checked = .SER_HAVE_OPERACIJE
                cbSER_PRINT_TITLE_NALAZ.Checked = .SER_PRINT_TITLE_NALAZ
                cbBASE_CHECK_CONTACT_NAZIV.Checked = .BASE_CHECK_CONTACT_NAZIV
                cbBASE_CHECK_CONTACT_PHONE.Checked = .BASE_CHECK_CONTACT_PHONE
                cbBASE_CONTACT_MOBILE_E164_CHECK.Checked = .BASE_CONTACT_MOBILE_E164_CHECK
                cb_RM_HIDE_IZDATNICA_NC.Checked = .RM_HIDE_IZDATNICA_NC
                cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Checked = .FIN_ARTIKLI_GRUPA_OBLIGATORY
                cbFIN_HAVE_NAPOJNICE.Checked = .FIN_HAVE_NAPOJNICE
                CBFIN_UPLATNICA_ART_OPIS_PRINT.Checked = .FIN_UPLATNICA_ART_OPIS_PRINT
                cbWOOCOMERCE_WARHOUSE_SINC.Checked = .WOOCOMERCE_WARHOUSE_SINC
                cbWOOCOMERCE_CREATE_NEW.Checked = .WOOCOMERCE_CREATE_NEW
                cbFIS_ACTIVE.Checked = .FIS_ACTIVE
                cbSET_FIN_KUPON_POS.Checked = .SET_FIN_KUPON_POS
                cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.Checked = .BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME
                cbFIN_COUNT_THREE_DEC_PLACES.Checked = .FIN_COUNT_THREE_DEC_PLACES
                cbFIN_HAVE_CJENICI.Checked = .FIN_HAVE_CJENICI
                cbFIN_HAVE_PROFITNI_CENTAR.Checked = .FIN_HAVE_PROFITNI_CENTAR
                cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.Checked = .FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND
                cbFIN_MONRY_PAYMENT_ACTIVE.Checked = .FIN_MONRY_PAYMENT_ACTIVE
                cbFIN_PRINT_PROMET_BLAGAJNICI.Checked = .FIN_PRINT_PROMET_BLAGAJNICI
                cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.Checked = .FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY
                cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.Checked = .FIN_PROFITNI_CENTAR_URA_MANDATOTY
                cbMEM_HAVE_LOYALTY.Checked = .MEM_HAVE_LOYALTY
                cbREZ_TYPE.Checked = .REZ_TYPE
                cbRM_CAN_DELIVER_USLUGA.Checked = .RM_CAN_DELIVER_USLUGA
                cbRS_MODULE_SMJENE_ACTIVE.Checked = .RS_MODULE_SMJENE_ACTIVE
                cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.Checked = .SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR
                cbSER_EQUIPMENT_MODE.Checked = .SER_EQUIPMENT_MODE
                cbSER_HAVE_EQUIPMENT.Checked = .SER_HAVE_EQUIPMENT
                cbSER_HAVE_EVIDENCIJE.Checked = .SER_HAVE_EVIDENCIJE
                cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.Checked = .SER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE
                cbSER_HAVE_SN_ZATVARANJA.Checked = .SER_HAVE_SN_ZATVARANJA
                cbSER_MODULE_OPTOMETRIJA.Checked = .SER_MODULE_OPTOMETRIJA
                cbSER_PRINT_HEADER.Checked = .SER_PRINT_HEADER
                cbSET_SMS_ACTIVATED.Checked = .SET_SMS_ACTIVATED
                cb_BASE_CONVERSION_SHOW_INFO.Checked = .CONVERSION_SHOW_INFO
                cb_FIN_HAVE_AMBALAZA.Checked = .FIN_HAVE_AMBALAZA
                cb_FIN_NO_VP_IN_MP.Checked = .FIN_NO_VP_IN_MP
                cb_MP_ACCEPT_PRICES_FROM_OFFER.Checked = .MP_ACCEPT_PRICES_FROM_OFFER
                cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.Checked = .PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME
                cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.Checked = .PRO_USE_PROJECT_DOC_PATH_FOR_TASK
                cb_RM_OBLIGATORY_FILD_INSERT.Checked = .RM_OBLIGATORY_FILD_INSERT
                cb_SYS_BACKUP_SKIP_INFO.Checked = .SYS_BACKUP_SKIP_INFO
                chk_FIN_HAVE_ERACUN.Checked = .FIN_HAVE_ERACUN
                cbFIN_recepti.Checked = .FIN_HAVE_HZZO_RECEPTI
                ' Any type other than 2, such as 0 or 1, is shown as the basic type, so exactly
                ' one of the two radio buttons is checked.
                rbTipOsnovni.Checked = (.PRO_TYPE_ID <> 2)
                rbTipTranslate.Checked = (.PRO_TYPE_ID = 2)
                ' Only 0 selects option 0; any other value, for example 1 or 5, shows option 1.
                rbSER_OPIS_OPTION_0.Checked = (.SER_OPIS_OPTION = 0)
                rbSER_OPIS_OPTION_1.Checked = Not rbSER_OPIS_OPTION_0.Checked
                lblSER_NALAZ_PATH.Text = Txt(.SER_NALAZ_PATH)
                lblSER_NALOZI_PATH.Text = Txt(.SER_NALOZI_PATH)
                lblSYS_NEW_SETUP_PATH.Text = Txt(.SYS_NEW_SETUP_PATH)
                lblRM_OB_IZJAVA_PRODAVATELJA.Text = Txt(.RM_OB_IZJAVA_PRODAVATELJA)
                lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.Text = Txt(.SER_NALAZ_ANAMNEZA_HEADER_TEXT)
                lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Text = Txt(.SER_EQUIPMENT_MODE_ONLINE_CONN_STRING)
                lblSER_STATUS_CHECK_URL.Text = Txt(.SER_STATUS_CHECK_URL)
                lblFIN_MAX_COUNT.Text = Txt(.FIN_MAX_COUNT)
                lblQR_CODE_POS_WIDTH.Text = Txt(.QR_CODE_POS_WIDTH)
                lblFIN_MAX_ANUAL_INCOME.Text = Txt(.FIN_MAX_ANUAL_INCOME)
                lbl_RM_OBLIGATORY_FILD_NAME.Text = Txt(.RM_OBLIGATORY_FILD_NAME)
                ' Date.MinValue stands for "no lock date" and is shown as an empty label rather
                ' than as the minimum date.
                lbl_DATE_LOCKED_FROM.Text = If(.DATE_LOCKED_FROM = Date.MinValue, "", .DATE_LOCKED_FROM.ToShortDateString)
                lblEXTERN_TELRAVO.Text = Txt(.FIN_LAST_YEAR_CON_STR)
                txtFIN_LAST_YEAR_CON_STR.Text = Txt(.FIN_LAST_YEAR_CON_STR)
                ' The stored byte array is turned into an image by BytesToImage; when there are no
                ' bytes, the bundled NO_IMAGE resource is shown.
                If Not .SER_PREDMET_IMAGE_BYTE_ARR Is Nothing Then
                    PictureBoxMAIN.Image = BytesToImage(.SER_PREDMET_IMAGE_BYTE_ARR)
                Else
                    PictureBoxMAIN.Image = My.Resources.NO_IMAGE
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            m_FORM_LOADED = bLoaded
        End Try
    End Sub

    Private Sub cbFIN_recepti_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_recepti.CheckedChanged
        Try
            ' Skips the programmatic change made by LoadDBSettings, so only a user click writes to
            ' the database.
            If (m_FORM_LOADED = False) Then Exit Sub
            ' The check box state is saved immediately, with no separate save step.
            SaveDBSetting("FIN_HAVE_HZZO_RECEPTI", cbFIN_recepti.Checked)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>Project type: 1 basic (frm_PROJ_Task1), 2 translation (frm_PROJ_Task2).</summary>
    Private Sub rbTipOsnovni_CheckedChanged(sender As Object, e As EventArgs) Handles rbTipOsnovni.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' CheckedChanged fires when rbTipOsnovni is unchecked as well as when it is checked,
            ' so this one handler covers both choices: checked stores 1, unchecked stores 2.
            SaveDBSetting("PRO_TYPE_ID", If(rbTipOsnovni.Checked, 1, 2))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub UltraButton6_Click(sender As Object, e As EventArgs) Handles UltraButton6.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' The dialog opens on the value currently stored in G_Postavke_DB.
            Dim frm As New frm_HELP_NUMERIC_orig("Unesite novu vrijednost!", G_Postavke_DB.FIN_MAX_ANUAL_INCOME, True, 2, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                lblFIN_MAX_ANUAL_INCOME.Text = frm.CHOSED_VALUE.ToString
                ' The label is updated and the value saved only when the dialog returns OK; Cancel
                ' leaves both unchanged.
                SaveDBSetting("FIN_MAX_ANUAL_INCOME", frm.CHOSED_VALUE)
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btn_DATE_LOCKED_FROM_Click(sender As Object, e As EventArgs) Handles btn_DATE_LOCKED_FROM.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' When no lock date is stored (Date.MinValue), the date dialog opens on today's date
            ' instead.
            Dim frm As New frm_HELP_Date_ENTER("Datum zaključavanja", If(G_Postavke_DB.DATE_LOCKED_FROM = Date.MinValue, Now.Date, G_Postavke_DB.DATE_LOCKED_FROM))
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                lbl_DATE_LOCKED_FROM.Text = frm.CHOSED_VALUE.ToShortDateString
                SaveDBSetting("DATE_LOCKED_FROM", frm.CHOSED_VALUE)
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub UltraButton9_Click(sender As Object, e As EventArgs) Handles UltraButton9.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' The edit dialog starts from the text currently shown in the label.
            Dim fr As New frm_HELP_EditTxt_ORIG(lbl_RM_OBLIGATORY_FILD_NAME.Text, True, "", 500, False, True, False)
            If (fr.ShowDialog = DialogResult.OK) Then
                lbl_RM_OBLIGATORY_FILD_NAME.Text = fr.txtIMPUT.Text.Trim
                ' The trimmed text is both shown and saved, so leading or trailing spaces never
                ' reach the database.
                SaveDBSetting("RM_OBLIGATORY_FILD_NAME", fr.txtIMPUT.Text.Trim)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btn_LOG_DIRECTORY_Click(sender As Object, e As EventArgs) Handles btn_LOG_DIRECTORY.Click
        Try
            Dim fbr = New FolderBrowserDialog
            ' The folder dialog is shown first; the handler then exits on any result other than
            ' OK, or when there is no local settings object.
            If fbr.ShowDialog <> DialogResult.OK OrElse G_Postavke_LOCAL Is Nothing Then Exit Sub
            lblLogDirectory.Text = fbr.SelectedPath
            G_Postavke_LOCAL.LogDirectory = fbr.SelectedPath
            ' Marks the local settings as changed; this handler only changes the in-memory object.
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>Touch screens: groups laid out horizontally or vertically, and the font size offset.</summary>
    Private Sub rbHorizontal_CheckedChanged(sender As Object, e As EventArgs) Handles rbHorizontal.CheckedChanged, rbVertical.CheckedChanged
        ' Both radio buttons raise this handler. Reading rbHorizontal.Checked instead of the
        ' sender stores the same value whichever button raised the event.
        If (m_FORM_LOADED = False) OrElse G_Postavke_LOCAL Is Nothing Then Exit Sub
        G_Postavke_LOCAL.T_O_U_C_H__HORIZONTAL = rbHorizontal.Checked
        is_PostavkeChanged = True
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            ' Unlike the database handlers, this one is not gated by m_FORM_LOADED, only by the
            ' presence of local settings.
            If G_Postavke_LOCAL Is Nothing Then Exit Sub
            Dim frm As New frm_HELP_NUMERIC_orig("Unesite novu vrijednost!", G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET, False, 0, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' CInt rounds half to even, so a returned 2.5 becomes 2 and 3.5 becomes 4.
                G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET = CInt(frm.CHOSED_VALUE)
                lblTouchFontOffest.Text = G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET.ToString
                is_PostavkeChanged = True
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>Mail text to the partner of a reservation ([PARTNER] is replaced by its name): DB_SETTINGS.MAIL_REZERVACIJA_PARTNER.</summary>
    Private Sub btnRezervacijaPartner_Click(sender As Object, e As EventArgs) Handles btnRezervacijaPartner.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' Txt turns a missing or DBNull mail text into an empty starting text.
            Dim fr As New frm_HELP_EditTxt_ORIG(Txt(G_Postavke_DB.MAIL_REZERVACIJA_PARTNER), True, btnRezervacijaPartner.Text, 4000, False, True, False)
            ' Only the database value is saved here; no label on this form shows this text.
            If (fr.ShowDialog = DialogResult.OK) Then SaveDBSetting("MAIL_REZERVACIJA_PARTNER", fr.txtIMPUT.Text.Trim)
            fr.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub UltraButton8_Click(sender As Object, e As EventArgs) Handles UltraButton8.Click
        ' Shows the ID returned by the lookup helper in an information box; no settings are read
        ' or changed.
        MessageBox.Show("TeamViewer ID: " & GetTeamViewerId().ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        ' Opens a fixed download address through StartProces; nothing on the form is used or
        ' changed.
        StartProces("http://www.download.example/preuzimanje?id=150")
    End Sub

    ''' <summary>Tests that the snack program's database file / service path set above exists.</summary>
    Private Sub btnTest_SN_SNACK_Click(sender As Object, e As EventArgs) Handles btnTest_SN_SNACK_DB.Click, btnTest_SN_SNACK_SERVICE.Click
        Try
            ' The sender picks the path to test: the DB button tests EXTERNAL_SN_SNACK_DB_PATH and
            ' the service button tests EXTERNAL_SN_SNACK_SERVICE_PATH. The path is trimmed, so a
            ' path made only of spaces counts as empty.
            Dim sPath As String = Txt(If(sender Is btnTest_SN_SNACK_DB, G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH, G_Postavke_LOCAL.EXTERNAL_SN_SNACK_SERVICE_PATH)).Trim
            ' A path passes if it names either an existing file or an existing folder; an empty
            ' path always fails.
            If sPath <> "" AndAlso (IO.File.Exists(sPath) OrElse IO.Directory.Exists(sPath)) Then
                MessageBox.Show("Putanja je dostupna!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The failure message includes the path that was tested, so an empty or mistyped
                ' value is visible.
                MessageBox.Show("Putanja nije dostupna!" & vbCrLf & sPath, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>SEND LOG: the error log (where mod_Log.ErrorFileWrite writes it) goes to the mail program as an attachment.</summary>
    Private Sub UltraButton7_Click(sender As Object, e As EventArgs) Handles UltraButton7.Click
        Try
            ' Uses the configured log folder only when it exists. A blank or missing folder, for
            ' example LogDirectory = "", falls back to the log subfolder of G_ApplicationPath.
            Dim sDir As String = If(IO.Directory.Exists(Txt(G_Postavke_LOCAL.LogDirectory)), G_Postavke_LOCAL.LogDirectory, G_ApplicationPath & "\log")
            Dim oMail As New BASE_MAPI
            ' The log file name is fixed; a False result from AddAttachment is reported as a
            ' missing log file, and no mail window opens.
            If oMail.AddAttachment(sDir & "\DRATATO_errorLog.txt") Then
                oMail.SendMailPopup("LOG", "")
            Else
                MessageBox.Show("Log datoteka ne postoji!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pan1 = New System.Windows.Forms.Panel
        Me.cbBASE_CHECK_CONTACT_PHONE = New System.Windows.Forms.CheckBox
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK = New System.Windows.Forms.CheckBox
        Me.cbBASE_CHECK_CONTACT_NAZIV = New System.Windows.Forms.CheckBox
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY = New System.Windows.Forms.CheckBox
        Me.btnRezervacijaPartner = New Infragistics.Win.Misc.UltraButton
        Me.cbREZ_TYPE = New System.Windows.Forms.CheckBox
        Me.cbMEM_HAVE_LOYALTY = New System.Windows.Forms.CheckBox
        Me.cbSET_SMS_ACTIVATED = New System.Windows.Forms.CheckBox
        Me.btnDownload = New Infragistics.Win.Misc.UltraButton
        Me.cb_FIN_EXPORT_OTHER_ERP = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbFIN_CJENIK_TIP_VPC = New System.Windows.Forms.RadioButton
        Me.rbFIN_CJENIK_TIP_DISCOUNT = New System.Windows.Forms.RadioButton
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY = New System.Windows.Forms.CheckBox
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA = New System.Windows.Forms.CheckBox
        Me.cbFIN_HAVE_CJENICI = New System.Windows.Forms.CheckBox
        Me.cbFIN_HAVE_PROFITNI_CENTAR = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cbPonudeMaloprodaja = New System.Windows.Forms.CheckBox
        Me.cmbGUI_COLOR = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblTitle2 = New System.Windows.Forms.Label
        Me.cmb_SER_NALOG_TYPE = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cbAUTENTICATE_BY_SIFRA = New System.Windows.Forms.CheckBox
        Me.cbTEST_MODE = New System.Windows.Forms.CheckBox
        Me.cbAUTO_BILL = New System.Windows.Forms.CheckBox
        Me.cb_ODRZAVANJE_ACTIVE = New System.Windows.Forms.CheckBox
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA = New System.Windows.Forms.CheckBox
        Me.btnFISKAL_CHANGE = New Infragistics.Win.Misc.UltraButton
        Me.lblFIN_FISKAL_ACTIVE = New System.Windows.Forms.Label
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.cbRezervacije = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbExport_MICRONIC = New System.Windows.Forms.CheckBox
        Me.cmbDisplayMode = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.panDodatneOpcije = New System.Windows.Forms.Panel
        Me.cbSET_FIN_KUPON_POS = New System.Windows.Forms.CheckBox
        Me.cbFIS_ACTIVE = New System.Windows.Forms.CheckBox
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT = New System.Windows.Forms.CheckBox
        Me.cbFIN_HAVE_NAPOJNICE = New System.Windows.Forms.CheckBox
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY = New System.Windows.Forms.CheckBox
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND = New System.Windows.Forms.CheckBox
        Me.statQR_CODE_POS_WIDTH = New System.Windows.Forms.Label
        Me.btnQR_CODE_POS_WIDTH = New Infragistics.Win.Misc.UltraButton
        Me.lblQR_CODE_POS_WIDTH = New System.Windows.Forms.Label
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI = New System.Windows.Forms.CheckBox
        Me.cbFIN_recepti = New System.Windows.Forms.CheckBox
        Me.chk_FIN_HAVE_ERACUN = New System.Windows.Forms.CheckBox
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER = New System.Windows.Forms.CheckBox
        Me.UltraButton6 = New Infragistics.Win.Misc.UltraButton
        Me.lblFIN_MAX_ANUAL_INCOME = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblTouchFontOffest = New Infragistics.Win.Misc.UltraLabel
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.rbHorizontal = New System.Windows.Forms.RadioButton
        Me.rbVertical = New System.Windows.Forms.RadioButton
        Me.cbTOUCH_MODE = New System.Windows.Forms.CheckBox
        Me.cbFIN_COUNT_THREE_DEC_PLACES = New System.Windows.Forms.CheckBox
        Me.cb_FIN_HAVE_AMBALAZA = New System.Windows.Forms.CheckBox
        Me.lblFIN_MAX_COUNT = New Infragistics.Win.Misc.UltraLabel
        Me.btnFIN_MAX_COUNT = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.cb_FIN_NO_VP_IN_MP = New System.Windows.Forms.CheckBox
        Me.cbShowPrijenosVeleprodaja = New System.Windows.Forms.CheckBox
        Me.lblTitle7 = New System.Windows.Forms.Label
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA = New System.Windows.Forms.CheckBox
        Me.cbSYS_HAVE_PNP = New System.Windows.Forms.CheckBox
        Me.cbAllowChangeNotFiskalBill = New System.Windows.Forms.CheckBox
        Me.cbFIN_EURO_BILL_PONUDA = New System.Windows.Forms.CheckBox
        Me.cbMP_MPC_CHANGE_FOR_USLUGA = New System.Windows.Forms.CheckBox
        Me.cbSYS_HAVE_PP_MARZA = New System.Windows.Forms.CheckBox
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL = New System.Windows.Forms.CheckBox
        Me.cb_FIN_HAVE_ZADUZENJA = New System.Windows.Forms.CheckBox
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT = New System.Windows.Forms.CheckBox
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.cb_FIN_HAVE_SELLER_ORDERS = New System.Windows.Forms.CheckBox
        Me.cbMALOPRODAJA_EXPLORER_BAR = New System.Windows.Forms.CheckBox
        Me.cbUSE_PN_OPTION = New System.Windows.Forms.CheckBox
        Me.cbUSE_PP_OPTION = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pan6 = New System.Windows.Forms.Panel
        Me.btnSER_NALAZ_PATH_DEL = New Infragistics.Win.Misc.UltraButton
        Me.Label43 = New System.Windows.Forms.Label
        Me.btnSER_NALAZ_PATH = New Infragistics.Win.Misc.UltraButton
        Me.lblSER_NALAZ_PATH = New Infragistics.Win.Misc.UltraLabel
        Me.cbSER_PRINT_TITLE_NALAZ = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT = New System.Windows.Forms.Label
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT = New Infragistics.Win.Misc.UltraButton
        Me.cbSER_PRINT_HEADER = New System.Windows.Forms.CheckBox
        Me.btnSER_STATUS_CHECK_URL = New System.Windows.Forms.Button
        Me.lblSER_STATUS_CHECK_URL = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.rbSER_OPIS_OPTION_1 = New System.Windows.Forms.RadioButton
        Me.rbSER_OPIS_OPTION_0 = New System.Windows.Forms.RadioButton
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE = New System.Windows.Forms.CheckBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnSER_NALOZI_PATH = New Infragistics.Win.Misc.UltraButton
        Me.lblSER_NALOZI_PATH = New Infragistics.Win.Misc.UltraLabel
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG = New System.Windows.Forms.CheckBox
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK = New System.Windows.Forms.CheckBox
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbTipTranslate = New System.Windows.Forms.RadioButton
        Me.rbTipOsnovni = New System.Windows.Forms.RadioButton
        Me.lblTitle6 = New System.Windows.Forms.Label
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR = New System.Windows.Forms.CheckBox
        Me.cbSER_HAVE_SN_ZATVARANJA = New System.Windows.Forms.CheckBox
        Me.cbSER_HAVE_EVIDENCIJE = New System.Windows.Forms.CheckBox
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY = New System.Windows.Forms.CheckBox
        Me.cb_SER_HAVE_OPERACIJE = New System.Windows.Forms.CheckBox
        Me.cb_SER_USE_YEAR_IN_LABEL = New System.Windows.Forms.CheckBox
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE = New System.Windows.Forms.CheckBox
        Me.cb_SER_IS_SASIJA_UNIQUE = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmb_MEMBERSHIP_CARD_TYPE = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblTitle4 = New System.Windows.Forms.Label
        Me.lblTitle3 = New System.Windows.Forms.Label
        Me.cbSER_CAN_BILLED_NALOG_CHANGE = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cb_MEM_HAVE_ZADUZENJA = New System.Windows.Forms.CheckBox
        Me.btnImageDelete = New Infragistics.Win.Misc.UltraButton
        Me.btnImageADD = New Infragistics.Win.Misc.UltraButton
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox
        Me.pan8 = New System.Windows.Forms.Panel
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.btnTest_FIN_LAST_YEAR_CON_STR = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnFIN_LAST_YEAR_CON_STR = New Infragistics.Win.Misc.UltraButton
        Me.txtFIN_LAST_YEAR_CON_STR = New System.Windows.Forms.Label
        Me.cb_RM_HIDE_IZDATNICA_NC = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label40 = New System.Windows.Forms.Label
        Me.lbl_RM_OBLIGATORY_FILD_NAME = New System.Windows.Forms.Label
        Me.UltraButton9 = New Infragistics.Win.Misc.UltraButton
        Me.cb_RM_OBLIGATORY_FILD_INSERT = New System.Windows.Forms.CheckBox
        Me.cbRM_HIDE_IVENTURA_LABEL = New System.Windows.Forms.CheckBox
        Me.cbPRO_NORMATIV_OPERACIJA = New System.Windows.Forms.CheckBox
        Me.cbRM_CAN_DELIVER_USLUGA = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblRM_OB_IZJAVA_PRODAVATELJA = New System.Windows.Forms.Label
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA = New Infragistics.Win.Misc.UltraButton
        Me.cbRM_USE_SHORT_PRIMKA = New System.Windows.Forms.CheckBox
        Me.lblTitle9 = New System.Windows.Forms.Label
        Me.lblTitle5 = New System.Windows.Forms.Label
        Me.lblTitle8 = New System.Windows.Forms.Label
        Me.cb_WO_AllowMultipleIzdatnice = New System.Windows.Forms.CheckBox
        Me.cb_HAVE_PURCHASE_ORDER = New System.Windows.Forms.CheckBox
        Me.cb_WO_ALLOW_CHANGE = New System.Windows.Forms.CheckBox
        Me.cbRM_ALLOW_NAB_PRICE_0 = New System.Windows.Forms.CheckBox
        Me.cbRM_PRIMKA_VALUTNA = New System.Windows.Forms.CheckBox
        Me.cbRM_PRIMKA_OTKUPNI_BLOK = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pan2 = New System.Windows.Forms.Panel
        Me.btn_DATE_LOCKED_FROM = New Infragistics.Win.Misc.UltraButton
        Me.lbl_DATE_LOCKED_FROM = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.cb_BASE_CONVERSION_SHOW_INFO = New System.Windows.Forms.CheckBox
        Me.lblSYS_NEW_SETUP_PATH = New Infragistics.Win.Misc.UltraLabel
        Me.cmbARTICAL_SIFRA_SEARCH_INDEX = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.btnSYS_NEW_SETUP_PATH = New Infragistics.Win.Misc.UltraButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnExcelLanguage = New Infragistics.Win.Misc.UltraButton
        Me.btnUvozFirmiExcel = New Infragistics.Win.Misc.UltraButton
        Me.btnBackup_DB = New Infragistics.Win.Misc.UltraButton
        Me.btnMERLIN = New Infragistics.Win.Misc.UltraButton
        Me.lblDROPBOX_FOLDER = New Infragistics.Win.Misc.UltraLabel
        Me.btnDROPBOX_FOLDER = New Infragistics.Win.Misc.UltraButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblAUTO_BACKUP_PATH = New Infragistics.Win.Misc.UltraLabel
        Me.btnAUTO_BACKUP_PATH = New Infragistics.Win.Misc.UltraButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.cbAUTO_BACKUP = New System.Windows.Forms.CheckBox
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT = New System.Windows.Forms.CheckBox
        Me.cb_SYS_YEAR_CLOSED = New System.Windows.Forms.CheckBox
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.btnEditConnectionString = New Infragistics.Win.Misc.UltraButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnList_DB = New Infragistics.Win.Misc.UltraButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblConnectionStringTest = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txt_pswd = New System.Windows.Forms.TextBox
        Me.btn_test = New System.Windows.Forms.Button
        Me.txt_user = New System.Windows.Forms.TextBox
        Me.txt_dbase = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txt_server = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblConnectionString = New System.Windows.Forms.Label
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pan5 = New System.Windows.Forms.Panel
        Me.btnNetAcces = New System.Windows.Forms.Button
        Me.btnSR_API = New System.Windows.Forms.Button
        Me.UltraButton8 = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton7 = New Infragistics.Win.Misc.UltraButton
        Me.btnAutoZPC = New System.Windows.Forms.Button
        Me.cb_SYS_BACKUP_SKIP_INFO = New System.Windows.Forms.CheckBox
        Me.cbFIN_MONRY_PAYMENT_ACTIVE = New System.Windows.Forms.CheckBox
        Me.cbSER_MODULE_OPTOMETRIJA = New System.Windows.Forms.CheckBox
        Me.cbRS_MODULE_SMJENE_ACTIVE = New System.Windows.Forms.CheckBox
        Me.cbRV_MODULE_ACTIVE = New System.Windows.Forms.CheckBox
        Me.cbSER_HAVE_EQUIPMENT = New System.Windows.Forms.CheckBox
        Me.cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE = New System.Windows.Forms.CheckBox
        Me.cbEvidencije = New System.Windows.Forms.CheckBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.cbLOG_POREZNA = New System.Windows.Forms.CheckBox
        Me.lblLicenca = New Infragistics.Win.Misc.UltraLabel
        Me.btnLicenca = New System.Windows.Forms.Button
        Me.cb_FIN_ART_AVAILABLE_NO_EDIT = New System.Windows.Forms.CheckBox
        Me.cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI = New System.Windows.Forms.CheckBox
        Me.cbOdabirBezVrsteRacuna = New System.Windows.Forms.CheckBox
        Me.btnCharCounter = New System.Windows.Forms.Button
        Me.lblCODE = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.cbLOG_ERROR = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btn_LOG_DIRECTORY = New Infragistics.Win.Misc.UltraButton
        Me.lbl_G_ApplicationPath = New System.Windows.Forms.Label
        Me.cbLong_ERROR_Desc = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblLogDirectory = New System.Windows.Forms.Label
        Me.lbl_app_SYSTEM = New System.Windows.Forms.Label
        Me.cbShowReportPreview = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbPrinter = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pan4 = New System.Windows.Forms.Panel
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.btnTest_NAVA_CONN = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.btnNAVA_CONN_SET = New Infragistics.Win.Misc.UltraButton
        Me.lbl_NAVA_CONN_STR = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.btnTest_SWING_CONN = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.btnSWING_CONN_SET = New Infragistics.Win.Misc.UltraButton
        Me.lbl_SWING_CONN_STR = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.UltraButton10 = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERNAL_CARD_APP_RENVORIA = New System.Windows.Forms.Label
        Me.btnTest_SN_SNACK_DB = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnSN_SNACK_DB_PATH = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERNAL_SN_SNACK_DB_PATH = New System.Windows.Forms.Label
        Me.btnTest_SN_SNACK_SERVICE = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSN_SNACK_SERVICE_PATH = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERNAL_SN_SNACK_SERVICE_PATH = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cbSER_EQUIPMENT_MODE_IS_OFFLINE = New System.Windows.Forms.CheckBox
        Me.cbSER_EQUIPMENT_MODE = New System.Windows.Forms.CheckBox
        Me.btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING = New Infragistics.Win.Misc.UltraButton
        Me.lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cbWOOCOMERCE_CREATE_NEW = New System.Windows.Forms.CheckBox
        Me.panWOOCOMERCE_REST_API = New System.Windows.Forms.Panel
        Me.Label46 = New System.Windows.Forms.Label
        Me.btnWEB_URL = New Infragistics.Win.Misc.UltraButton
        Me.txtWEB_URL = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnWEB_SECRET = New Infragistics.Win.Misc.UltraButton
        Me.Label47 = New System.Windows.Forms.Label
        Me.btnWEB_KEY = New Infragistics.Win.Misc.UltraButton
        Me.txtWEB_KEY = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtWEB_SECRET = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.cbWOOCOMERCE_WARHOUSE_SINC = New System.Windows.Forms.CheckBox
        Me.cmbWEW_SHOP_TYPE = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.btnSQL_SOURCE = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.UltraButton5 = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERN_MYSQL_WEB_SHOP = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.UltraButton4 = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERN_PRODUX = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.UltraButton3 = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERN_CASE_BLUE = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbShowQUERY = New System.Windows.Forms.CheckBox
        Me.lbl_FIN_SQL_ART_SCRIPT = New Infragistics.Win.Misc.UltraLabel
        Me.btn_FIN_SQL_ART_SCRIPT = New Infragistics.Win.Misc.UltraButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnTestExternDB = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton
        Me.lblEXTERN_DELTA_OMEGA = New System.Windows.Forms.Label
        Me.panLogin = New System.Windows.Forms.Panel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.MaskedTextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.panMain = New System.Windows.Forms.Panel
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.pan3 = New System.Windows.Forms.Panel
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog
        Me.btnSidrene = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.cmbGUI_COLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb_SER_NALOG_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppy.SuspendLayout()
        CType(Me.cmbDisplayMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.panDodatneOpcije.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.pan6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.cmb_MEMBERSHIP_CARD_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan8.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.cmbARTICAL_SIFRA_SEARCH_INDEX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.pan5.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pan4.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.panWOOCOMERCE_REST_API.SuspendLayout()
        CType(Me.txtWEB_URL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWEB_KEY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWEB_SECRET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWEW_SHOP_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.panLogin.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        Me.pan3.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pan1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(995, 673)
        '
        'pan1
        '
        Me.pan1.AutoScroll = True
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.cbBASE_CHECK_CONTACT_PHONE)
        Me.pan1.Controls.Add(Me.cbBASE_CONTACT_MOBILE_E164_CHECK)
        Me.pan1.Controls.Add(Me.cbBASE_CHECK_CONTACT_NAZIV)
        Me.pan1.Controls.Add(Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY)
        Me.pan1.Controls.Add(Me.btnRezervacijaPartner)
        Me.pan1.Controls.Add(Me.cbREZ_TYPE)
        Me.pan1.Controls.Add(Me.cbMEM_HAVE_LOYALTY)
        Me.pan1.Controls.Add(Me.cbSET_SMS_ACTIVATED)
        Me.pan1.Controls.Add(Me.btnDownload)
        Me.pan1.Controls.Add(Me.cb_FIN_EXPORT_OTHER_ERP)
        Me.pan1.Controls.Add(Me.GroupBox10)
        Me.pan1.Controls.Add(Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY)
        Me.pan1.Controls.Add(Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA)
        Me.pan1.Controls.Add(Me.cbFIN_HAVE_CJENICI)
        Me.pan1.Controls.Add(Me.cbFIN_HAVE_PROFITNI_CENTAR)
        Me.pan1.Controls.Add(Me.Label25)
        Me.pan1.Controls.Add(Me.cbPonudeMaloprodaja)
        Me.pan1.Controls.Add(Me.cmbGUI_COLOR)
        Me.pan1.Controls.Add(Me.Label23)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.cmb_SER_NALOG_TYPE)
        Me.pan1.Controls.Add(Me.cbAUTENTICATE_BY_SIFRA)
        Me.pan1.Controls.Add(Me.cbTEST_MODE)
        Me.pan1.Controls.Add(Me.cbAUTO_BILL)
        Me.pan1.Controls.Add(Me.cb_ODRZAVANJE_ACTIVE)
        Me.pan1.Controls.Add(Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA)
        Me.pan1.Controls.Add(Me.btnFISKAL_CHANGE)
        Me.pan1.Controls.Add(Me.lblFIN_FISKAL_ACTIVE)
        Me.pan1.Controls.Add(Me.cbRezervacije)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.cbExport_MICRONIC)
        Me.pan1.Controls.Add(Me.cmbDisplayMode)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(995, 673)
        Me.pan1.TabIndex = 32
        '
        'cbBASE_CHECK_CONTACT_PHONE
        '
        Me.cbBASE_CHECK_CONTACT_PHONE.AutoEllipsis = True
        Me.cbBASE_CHECK_CONTACT_PHONE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBASE_CHECK_CONTACT_PHONE.Location = New System.Drawing.Point(14, 207)
        Me.cbBASE_CHECK_CONTACT_PHONE.Name = "cbBASE_CHECK_CONTACT_PHONE"
        Me.cbBASE_CHECK_CONTACT_PHONE.Size = New System.Drawing.Size(532, 30)
        Me.cbBASE_CHECK_CONTACT_PHONE.TabIndex = 649
        Me.cbBASE_CHECK_CONTACT_PHONE.Text = "Provjera da li kostoji kontakt s istim brojem mobitela prije unosa u bazu podatak" & _
            "a"
        Me.cbBASE_CHECK_CONTACT_PHONE.UseVisualStyleBackColor = True
        '
        'cbBASE_CONTACT_MOBILE_E164_CHECK
        '
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.AutoEllipsis = True
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.Location = New System.Drawing.Point(14, 237)
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.Name = "cbBASE_CONTACT_MOBILE_E164_CHECK"
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.Size = New System.Drawing.Size(678, 23)
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.TabIndex = 648
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.Text = "Unos broja mobitela za kontakt kroz formu u formatu E 164"
        Me.cbBASE_CONTACT_MOBILE_E164_CHECK.UseVisualStyleBackColor = True
        '
        'cbBASE_CHECK_CONTACT_NAZIV
        '
        Me.cbBASE_CHECK_CONTACT_NAZIV.AutoEllipsis = True
        Me.cbBASE_CHECK_CONTACT_NAZIV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBASE_CHECK_CONTACT_NAZIV.Location = New System.Drawing.Point(14, 180)
        Me.cbBASE_CHECK_CONTACT_NAZIV.Name = "cbBASE_CHECK_CONTACT_NAZIV"
        Me.cbBASE_CHECK_CONTACT_NAZIV.Size = New System.Drawing.Size(532, 27)
        Me.cbBASE_CHECK_CONTACT_NAZIV.TabIndex = 647
        Me.cbBASE_CHECK_CONTACT_NAZIV.Text = "Provjera da li kostoji kontakt pod istim imenom i prezimenom prije unosa u bazu p" & _
            "odataka"
        Me.cbBASE_CHECK_CONTACT_NAZIV.UseVisualStyleBackColor = True
        '
        'cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY
        '
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.AutoSize = True
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.Location = New System.Drawing.Point(22, 567)
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.Name = "cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY"
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.Size = New System.Drawing.Size(647, 17)
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.TabIndex = 646
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.Text = "Obavezan unos profitnog centra u VP izlaznom računu, otpremnici te prodajnomnalog" & _
            "u (Ukoliko je uklučena opcija 'Profitni centar')"
        Me.cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.UseVisualStyleBackColor = True
        '
        'btnRezervacijaPartner
        '
        Appearance37.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnRezervacijaPartner.Appearance = Appearance37
        Me.btnRezervacijaPartner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRezervacijaPartner.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnRezervacijaPartner.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRezervacijaPartner.HotTrackAppearance = Appearance38
        Me.btnRezervacijaPartner.Location = New System.Drawing.Point(551, 447)
        Me.btnRezervacijaPartner.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRezervacijaPartner.Name = "btnRezervacijaPartner"
        Me.btnRezervacijaPartner.Size = New System.Drawing.Size(324, 28)
        Me.btnRezervacijaPartner.TabIndex = 645
        Me.btnRezervacijaPartner.Text = "eMAIL PARTNERU ZA REZERVACIJU"
        Me.btnRezervacijaPartner.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cbREZ_TYPE
        '
        Me.cbREZ_TYPE.AutoEllipsis = True
        Me.cbREZ_TYPE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbREZ_TYPE.Location = New System.Drawing.Point(299, 450)
        Me.cbREZ_TYPE.Name = "cbREZ_TYPE"
        Me.cbREZ_TYPE.Size = New System.Drawing.Size(232, 20)
        Me.cbREZ_TYPE.TabIndex = 644
        Me.cbREZ_TYPE.Text = "Rezervacije resurs - korisnik - stranka"
        Me.cbREZ_TYPE.UseVisualStyleBackColor = True
        '
        'cbMEM_HAVE_LOYALTY
        '
        Me.cbMEM_HAVE_LOYALTY.AutoSize = True
        Me.cbMEM_HAVE_LOYALTY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMEM_HAVE_LOYALTY.Location = New System.Drawing.Point(22, 655)
        Me.cbMEM_HAVE_LOYALTY.Name = "cbMEM_HAVE_LOYALTY"
        Me.cbMEM_HAVE_LOYALTY.Size = New System.Drawing.Size(315, 17)
        Me.cbMEM_HAVE_LOYALTY.TabIndex = 643
        Me.cbMEM_HAVE_LOYALTY.Text = "Loyalty modul (uz članarine)   --> DODATNA OPCIJA (cjenik)"
        Me.cbMEM_HAVE_LOYALTY.UseVisualStyleBackColor = True
        '
        'cbSET_SMS_ACTIVATED
        '
        Me.cbSET_SMS_ACTIVATED.AutoEllipsis = True
        Me.cbSET_SMS_ACTIVATED.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSET_SMS_ACTIVATED.Location = New System.Drawing.Point(22, 629)
        Me.cbSET_SMS_ACTIVATED.Name = "cbSET_SMS_ACTIVATED"
        Me.cbSET_SMS_ACTIVATED.Size = New System.Drawing.Size(104, 20)
        Me.cbSET_SMS_ACTIVATED.TabIndex = 642
        Me.cbSET_SMS_ACTIVATED.Text = "SMS"
        Me.cbSET_SMS_ACTIVATED.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.DarkGray
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnDownload.Appearance = Appearance39
        Me.btnDownload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDownload.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatRectangleScaled
        Me.btnDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDownload.HotTrackAppearance = Appearance40
        Me.btnDownload.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDownload.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDownload.Location = New System.Drawing.Point(14, 264)
        Me.btnDownload.Name = "btnDownload"
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDownload.PressedAppearance = Appearance41
        Me.btnDownload.Size = New System.Drawing.Size(352, 26)
        Me.btnDownload.TabIndex = 640
        Me.btnDownload.Text = "Download zadnje verzije"
        Me.btnDownload.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDownload.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cb_FIN_EXPORT_OTHER_ERP
        '
        Me.cb_FIN_EXPORT_OTHER_ERP.AutoSize = True
        Me.cb_FIN_EXPORT_OTHER_ERP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_FIN_EXPORT_OTHER_ERP.Location = New System.Drawing.Point(22, 333)
        Me.cb_FIN_EXPORT_OTHER_ERP.Name = "cb_FIN_EXPORT_OTHER_ERP"
        Me.cb_FIN_EXPORT_OTHER_ERP.Size = New System.Drawing.Size(643, 17)
        Me.cb_FIN_EXPORT_OTHER_ERP.TabIndex = 639
        Me.cb_FIN_EXPORT_OTHER_ERP.Text = "Izvoz podataka u drugi erp sustav (Synesis -eIRA-eURA, Delta Omega -Libri, Micron" & _
            "ic, Panteon)  -  (cjenik ako nema održavanje)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cb_FIN_EXPORT_OTHER_ERP.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rbFIN_CJENIK_TIP_VPC)
        Me.GroupBox10.Controls.Add(Me.rbFIN_CJENIK_TIP_DISCOUNT)
        Me.GroupBox10.Location = New System.Drawing.Point(270, 582)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(538, 45)
        Me.GroupBox10.TabIndex = 638
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Tip cjenika"
        '
        'rbFIN_CJENIK_TIP_VPC
        '
        Me.rbFIN_CJENIK_TIP_VPC.AutoSize = True
        Me.rbFIN_CJENIK_TIP_VPC.Location = New System.Drawing.Point(211, 19)
        Me.rbFIN_CJENIK_TIP_VPC.Name = "rbFIN_CJENIK_TIP_VPC"
        Me.rbFIN_CJENIK_TIP_VPC.Size = New System.Drawing.Size(127, 20)
        Me.rbFIN_CJENIK_TIP_VPC.TabIndex = 1
        Me.rbFIN_CJENIK_TIP_VPC.Text = "Fiksna VPC cijena"
        Me.rbFIN_CJENIK_TIP_VPC.UseVisualStyleBackColor = True
        '
        'rbFIN_CJENIK_TIP_DISCOUNT
        '
        Me.rbFIN_CJENIK_TIP_DISCOUNT.AutoSize = True
        Me.rbFIN_CJENIK_TIP_DISCOUNT.Checked = True
        Me.rbFIN_CJENIK_TIP_DISCOUNT.Location = New System.Drawing.Point(16, 19)
        Me.rbFIN_CJENIK_TIP_DISCOUNT.Name = "rbFIN_CJENIK_TIP_DISCOUNT"
        Me.rbFIN_CJENIK_TIP_DISCOUNT.Size = New System.Drawing.Size(112, 20)
        Me.rbFIN_CJENIK_TIP_DISCOUNT.TabIndex = 0
        Me.rbFIN_CJENIK_TIP_DISCOUNT.TabStop = True
        Me.rbFIN_CJENIK_TIP_DISCOUNT.Text = "Odobreni rabat"
        Me.rbFIN_CJENIK_TIP_DISCOUNT.UseVisualStyleBackColor = True
        '
        'cbFIN_PROFITNI_CENTAR_URA_MANDATOTY
        '
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.AutoSize = True
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.Location = New System.Drawing.Point(22, 544)
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.Name = "cbFIN_PROFITNI_CENTAR_URA_MANDATOTY"
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.Size = New System.Drawing.Size(476, 17)
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.TabIndex = 634
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.Text = "Obavezan unos profitnog centra u ulaznom računu (Ukoliko je uklučena opcija 'Prof" & _
            "itni centar')"
        Me.cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.UseVisualStyleBackColor = True
        '
        'cb_DO_BANKA_ZATVARANJA_UI_RACUNA
        '
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.AutoSize = True
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Location = New System.Drawing.Point(22, 476)
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Name = "cb_DO_BANKA_ZATVARANJA_UI_RACUNA"
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Size = New System.Drawing.Size(506, 17)
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.TabIndex = 633
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Text = "Uplate / isplate -uvoz izvadaka u FINA formatu te zatvaranje računa  --> DODATNA " & _
            "OPCIJA (cjenik)"
        Me.cb_DO_BANKA_ZATVARANJA_UI_RACUNA.UseVisualStyleBackColor = True
        '
        'cbFIN_HAVE_CJENICI
        '
        Me.cbFIN_HAVE_CJENICI.AutoEllipsis = True
        Me.cbFIN_HAVE_CJENICI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_HAVE_CJENICI.Location = New System.Drawing.Point(22, 600)
        Me.cbFIN_HAVE_CJENICI.Name = "cbFIN_HAVE_CJENICI"
        Me.cbFIN_HAVE_CJENICI.Size = New System.Drawing.Size(242, 31)
        Me.cbFIN_HAVE_CJENICI.TabIndex = 632
        Me.cbFIN_HAVE_CJENICI.Text = "Posebni cjenici za kupce (uz modul PRODAJE)  (cjenik)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbFIN_HAVE_CJENICI.UseVisualStyleBackColor = True
        '
        'cbFIN_HAVE_PROFITNI_CENTAR
        '
        Me.cbFIN_HAVE_PROFITNI_CENTAR.AutoSize = True
        Me.cbFIN_HAVE_PROFITNI_CENTAR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_HAVE_PROFITNI_CENTAR.Location = New System.Drawing.Point(22, 521)
        Me.cbFIN_HAVE_PROFITNI_CENTAR.Name = "cbFIN_HAVE_PROFITNI_CENTAR"
        Me.cbFIN_HAVE_PROFITNI_CENTAR.Size = New System.Drawing.Size(501, 17)
        Me.cbFIN_HAVE_PROFITNI_CENTAR.TabIndex = 631
        Me.cbFIN_HAVE_PROFITNI_CENTAR.Text = "Profitni centar na ulaznim/izlaznim računima, avansima i izvještajima  --> DODATN" & _
            "A OPCIJA (cjenik)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbFIN_HAVE_PROFITNI_CENTAR.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label25.Location = New System.Drawing.Point(13, 153)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 18)
        Me.Label25.TabIndex = 630
        Me.Label25.Text = "Boje PRODUX-a:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbPonudeMaloprodaja
        '
        Me.cbPonudeMaloprodaja.AutoSize = True
        Me.cbPonudeMaloprodaja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPonudeMaloprodaja.Location = New System.Drawing.Point(22, 433)
        Me.cbPonudeMaloprodaja.Name = "cbPonudeMaloprodaja"
        Me.cbPonudeMaloprodaja.Size = New System.Drawing.Size(509, 17)
        Me.cbPonudeMaloprodaja.TabIndex = 604
        Me.cbPonudeMaloprodaja.Text = "Ponude u maloprodaji  --> DODATNA OPCIJA (cjenik) - ukoliko nemaju modul prodaje " & _
            "ili radnih naloga"
        Me.cbPonudeMaloprodaja.UseVisualStyleBackColor = True
        '
        'cmbGUI_COLOR
        '
        ValueListItem1.DataValue = "ValueListItem1"
        ValueListItem1.DisplayText = "PLAVA"
        ValueListItem2.DataValue = "ValueListItem2"
        ValueListItem2.DisplayText = "LUBIČASTA"
        ValueListItem3.DataValue = "ZELENA"
        ValueListItem4.DataValue = "ŽUTA"
        ValueListItem5.DataValue = "ValueListItem4"
        ValueListItem5.DisplayText = "NARANČASTA"
        ValueListItem6.DataValue = "ValueListItem5"
        ValueListItem6.DisplayText = "CRVENA"
        Me.cmbGUI_COLOR.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6})
        Me.cmbGUI_COLOR.Location = New System.Drawing.Point(156, 150)
        Me.cmbGUI_COLOR.Name = "cmbGUI_COLOR"
        Me.cmbGUI_COLOR.Size = New System.Drawing.Size(145, 25)
        Me.cmbGUI_COLOR.TabIndex = 629
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(11, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(139, 34)
        Me.Label23.TabIndex = 628
        Me.Label23.Text = "Tip naloga:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(11, 293)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(968, 20)
        Me.lblTitle2.TabIndex = 623
        Me.lblTitle2.Text = "DODATNE OPCIJE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_SER_NALOG_TYPE
        '
        Me.cmb_SER_NALOG_TYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem7.DataValue = "ValueListItem3"
        ValueListItem7.DisplayText = "SERVIS - OSNOVNO"
        ValueListItem8.DataValue = "ValueListItem1"
        ValueListItem8.DisplayText = "SERVIS - VOZILA"
        ValueListItem9.DataValue = "ValueListItem2"
        ValueListItem9.DisplayText = "SALON LJEPOTE"
        ValueListItem10.DataValue = "-"
        Me.cmb_SER_NALOG_TYPE.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10})
        Me.cmb_SER_NALOG_TYPE.Location = New System.Drawing.Point(156, 39)
        Me.cmb_SER_NALOG_TYPE.Name = "cmb_SER_NALOG_TYPE"
        Me.cmb_SER_NALOG_TYPE.Size = New System.Drawing.Size(824, 25)
        Me.cmb_SER_NALOG_TYPE.TabIndex = 627
        '
        'cbAUTENTICATE_BY_SIFRA
        '
        Me.cbAUTENTICATE_BY_SIFRA.AutoEllipsis = True
        Me.cbAUTENTICATE_BY_SIFRA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbAUTENTICATE_BY_SIFRA.Location = New System.Drawing.Point(15, 122)
        Me.cbAUTENTICATE_BY_SIFRA.Name = "cbAUTENTICATE_BY_SIFRA"
        Me.cbAUTENTICATE_BY_SIFRA.Size = New System.Drawing.Size(467, 36)
        Me.cbAUTENTICATE_BY_SIFRA.TabIndex = 626
        Me.cbAUTENTICATE_BY_SIFRA.Text = "Autentifikacija preko šifre za sve izvještaje koji imaju rekapitulacijska prava i " & _
            "za exporte u excel datoteku"
        Me.cbAUTENTICATE_BY_SIFRA.UseVisualStyleBackColor = True
        '
        'cbTEST_MODE
        '
        Me.cbTEST_MODE.AutoSize = True
        Me.cbTEST_MODE.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.cbTEST_MODE.ForeColor = System.Drawing.Color.Red
        Me.cbTEST_MODE.Location = New System.Drawing.Point(15, 99)
        Me.cbTEST_MODE.Name = "cbTEST_MODE"
        Me.cbTEST_MODE.Size = New System.Drawing.Size(111, 20)
        Me.cbTEST_MODE.TabIndex = 621
        Me.cbTEST_MODE.Text = "Test mod rada"
        Me.cbTEST_MODE.UseVisualStyleBackColor = True
        '
        'cbAUTO_BILL
        '
        Me.cbAUTO_BILL.AutoSize = True
        Me.cbAUTO_BILL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbAUTO_BILL.Location = New System.Drawing.Point(22, 410)
        Me.cbAUTO_BILL.Name = "cbAUTO_BILL"
        Me.cbAUTO_BILL.Size = New System.Drawing.Size(409, 17)
        Me.cbAUTO_BILL.TabIndex = 630
        Me.cbAUTO_BILL.Text = "Automatsko kreiranje računa iz prodajnih naloga  --> DODATNA OPCIJA (cjenik)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbAUTO_BILL.UseVisualStyleBackColor = True
        '
        'cb_ODRZAVANJE_ACTIVE
        '
        Me.cb_ODRZAVANJE_ACTIVE.AutoSize = True
        Me.cb_ODRZAVANJE_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_ODRZAVANJE_ACTIVE.Location = New System.Drawing.Point(22, 315)
        Me.cb_ODRZAVANJE_ACTIVE.Name = "cb_ODRZAVANJE_ACTIVE"
        Me.cb_ODRZAVANJE_ACTIVE.Size = New System.Drawing.Size(167, 17)
        Me.cb_ODRZAVANJE_ACTIVE.TabIndex = 628
        Me.cb_ODRZAVANJE_ACTIVE.Text = "Održavanje sustava PRODUX"
        Me.cb_ODRZAVANJE_ACTIVE.UseVisualStyleBackColor = True
        '
        'cbOPCIJA_BRZOG_ZATVARANJA_RACUNA
        '
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.AutoSize = True
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Location = New System.Drawing.Point(22, 373)
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Name = "cbOPCIJA_BRZOG_ZATVARANJA_RACUNA"
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Size = New System.Drawing.Size(162, 17)
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.TabIndex = 624
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Text = "Brzi način zatvaranja računa"
        Me.cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.UseVisualStyleBackColor = True
        '
        'btnFISKAL_CHANGE
        '
        Appearance42.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFISKAL_CHANGE.Appearance = Appearance42
        Me.btnFISKAL_CHANGE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFISKAL_CHANGE.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnFISKAL_CHANGE.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFISKAL_CHANGE.HotTrackAppearance = Appearance43
        Me.btnFISKAL_CHANGE.Location = New System.Drawing.Point(211, 67)
        Me.btnFISKAL_CHANGE.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFISKAL_CHANGE.Name = "btnFISKAL_CHANGE"
        Me.btnFISKAL_CHANGE.Size = New System.Drawing.Size(124, 28)
        Me.btnFISKAL_CHANGE.TabIndex = 600
        Me.btnFISKAL_CHANGE.Text = "Promijeni"
        Me.btnFISKAL_CHANGE.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblFIN_FISKAL_ACTIVE
        '
        Me.lblFIN_FISKAL_ACTIVE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFIN_FISKAL_ACTIVE.ContextMenuStrip = Me.cmsCoppy
        Me.lblFIN_FISKAL_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFIN_FISKAL_ACTIVE.Location = New System.Drawing.Point(157, 69)
        Me.lblFIN_FISKAL_ACTIVE.Name = "lblFIN_FISKAL_ACTIVE"
        Me.lblFIN_FISKAL_ACTIVE.Size = New System.Drawing.Size(51, 23)
        Me.lblFIN_FISKAL_ACTIVE.TabIndex = 599
        Me.lblFIN_FISKAL_ACTIVE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmsCoppy
        '
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class

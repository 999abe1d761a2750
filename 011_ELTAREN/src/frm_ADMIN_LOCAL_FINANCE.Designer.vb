Partial Class frm_ADMIN_LOCAL_FINANCE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_LOCAL_FINANCE))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem28 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem29 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem30 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem31 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem32 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem33 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem34 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem35 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem36 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem37 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem38 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem39 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cb_FIN_SHOW_BILJESKA = New System.Windows.Forms.CheckBox()
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL = New System.Windows.Forms.CheckBox()
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL = New System.Windows.Forms.CheckBox()
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT = New System.Windows.Forms.CheckBox()
        Me.cbCOPPY_OFFER_DESC_TO_BILL = New System.Windows.Forms.CheckBox()
        Me.cbFIN_FOCUS_ON_COMPANY_LIST = New System.Windows.Forms.CheckBox()
        Me.cb_ARTIKAL_ADDED_SOUND = New System.Windows.Forms.CheckBox()
        Me.cbSHOW_PAKIRANJA_IN_BILL = New System.Windows.Forms.CheckBox()
        Me.cb_FORM_BILL_MAXIMIZE = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.txtFIN_BARCODE_WEIGT_TEMPLATE = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cb_FIN_RM_ASK_PAKIRANJE = New System.Windows.Forms.CheckBox()
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST = New System.Windows.Forms.CheckBox()
        Me.cbEnterKolicina = New System.Windows.Forms.CheckBox()
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cbFOCUS_PRICE_NO_VALUE_LIST = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.btnTaxCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmbTAX = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_FIN_MT_DEFAULT = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCancelType = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.cmbArticleType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAeticleMjera = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnListSO_Statusa2 = New Infragistics.Win.Misc.UltraButton()
        Me.lblSO_STATUS_AFTER_BILL = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListSO_Statusa = New Infragistics.Win.Misc.UltraButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSO_STATUS_DEFAULT = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton()
        Me.lblPocetniNacinPlacanja_URA = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListBillType = New Infragistics.Win.Misc.UltraButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblPocetnaVrstaRacuna_URA = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPocetniNacinPlacanja_IRA = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPocetnaPretragaArtikala = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnListNaciniPlacanja = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.neNumberCopyMonri = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.neNumberCopy = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA = New System.Windows.Forms.CheckBox()
        Me.neEUR_Default = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cb_NALOG_CLOSE_AFTER_FACTURE = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnColorDialogERROR = New Infragistics.Win.Misc.UltraButton()
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR = New System.Windows.Forms.CheckBox()
        Me.lblColorERROR = New System.Windows.Forms.Label()
        Me.cb_SHOW_DATE_ISPIS = New System.Windows.Forms.CheckBox()
        Me.cb_FIN_SO_STAVKE_HIDE = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan6 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListSO_Statusa3 = New Infragistics.Win.Misc.UltraButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListSO_Statusa_2 = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_SO_GLS_PATH = New Infragistics.Win.Misc.UltraLabel()
        Me.btn_SO_GLS_PATH = New Infragistics.Win.Misc.UltraButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan7 = New System.Windows.Forms.Panel()
        Me.cmbPoslProc = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.stat_PoslovniProces = New System.Windows.Forms.Label()
        Me.panToken = New System.Windows.Forms.Panel()
        Me.txtFIN_ERACUN_API_TOKEN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS = New System.Windows.Forms.CheckBox()
        Me.panERN_PASS_VISIBLE = New System.Windows.Forms.Panel()
        Me.txtFIN_ERACUN_USERNAME = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFIN_ERACUN_PASSWORD = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbFIN_ERACUN_TYPE = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl_FIN_ERACUN_PATH = New Infragistics.Win.Misc.UltraLabel()
        Me.btn_FIN_ERACUN_PATH = New Infragistics.Win.Misc.UltraButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan8 = New System.Windows.Forms.Panel()
        Me.rb_mp_gui_alatna_traka = New System.Windows.Forms.RadioButton()
        Me.rb_mp_gui_pos_touch = New System.Windows.Forms.RadioButton()
        Me.rb_mp_gui_pos = New System.Windows.Forms.RadioButton()
        Me.gbTouch = New System.Windows.Forms.GroupBox()
        Me.rbHorizontal = New System.Windows.Forms.RadioButton()
        Me.rbVertical = New System.Windows.Forms.RadioButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pan4.SuspendLayout()
        CType(Me.txtFIN_BARCODE_WEIGT_TEMPLATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.cmbTAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppyCancel.SuspendLayout()
        CType(Me.cmbArticleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAeticleMjera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocetnaPretragaArtikala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pan5.SuspendLayout()
        CType(Me.neNumberCopyMonri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neNumberCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neEUR_Default, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.pan6.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.pan7.SuspendLayout()
        CType(Me.cmbPoslProc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panToken.SuspendLayout()
        CType(Me.txtFIN_ERACUN_API_TOKEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panERN_PASS_VISIBLE.SuspendLayout()
        CType(Me.txtFIN_ERACUN_USERNAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFIN_ERACUN_PASSWORD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFIN_ERACUN_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.pan8.SuspendLayout()
        Me.gbTouch.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.pan1)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(907, 509)
        '
        'pan1
        '
        Me.pan1.AutoScroll = True
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.cb_FIN_SHOW_BILJESKA)
        Me.pan1.Controls.Add(Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL)
        Me.pan1.Controls.Add(Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL)
        Me.pan1.Controls.Add(Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT)
        Me.pan1.Controls.Add(Me.cbCOPPY_OFFER_DESC_TO_BILL)
        Me.pan1.Controls.Add(Me.cbFIN_FOCUS_ON_COMPANY_LIST)
        Me.pan1.Controls.Add(Me.cb_ARTIKAL_ADDED_SOUND)
        Me.pan1.Controls.Add(Me.cbSHOW_PAKIRANJA_IN_BILL)
        Me.pan1.Controls.Add(Me.cb_FORM_BILL_MAXIMIZE)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(907, 509)
        Me.pan1.TabIndex = 0
        '
        'cb_FIN_SHOW_BILJESKA
        '
        Me.cb_FIN_SHOW_BILJESKA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_SHOW_BILJESKA.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_SHOW_BILJESKA.AutoEllipsis = True
        Me.cb_FIN_SHOW_BILJESKA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_SHOW_BILJESKA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_SHOW_BILJESKA.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_SHOW_BILJESKA.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_SHOW_BILJESKA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_SHOW_BILJESKA.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_SHOW_BILJESKA.Location = New System.Drawing.Point(6, 359)
        Me.cb_FIN_SHOW_BILJESKA.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_SHOW_BILJESKA.Name = "cb_FIN_SHOW_BILJESKA"
        Me.cb_FIN_SHOW_BILJESKA.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_SHOW_BILJESKA.TabIndex = 700
        Me.cb_FIN_SHOW_BILJESKA.Text = "Prikaz bilješke u 'Listi računa' te izvještaju 'Artikli u računima  – detaljni'"
        Me.cb_FIN_SHOW_BILJESKA.UseVisualStyleBackColor = False
        '
        'cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL
        '
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.AutoEllipsis = True
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Location = New System.Drawing.Point(6, 315)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Name = "cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL"
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.TabIndex = 699
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.Text = "Ispis napomene dokumenata (otpremnica / povratnica kupca) u napomeni računa kreir" &
    "anog iz prodajnog naloga"
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL.UseVisualStyleBackColor = False
        '
        'cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL
        '
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.AutoEllipsis = True
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Location = New System.Drawing.Point(6, 271)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Name = "cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL"
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.TabIndex = 698
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.Text = "Ispis dokumenata (otpremnica / povratnica kupca) u napomeni računa kreiranog iz p" &
    "rodajnog naloga ili otpremnice"
        Me.cb_FIN_SO_SHOW_SKLAD_DOC_IN_BILL.UseVisualStyleBackColor = False
        '
        'cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT
        '
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.AutoEllipsis = True
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Location = New System.Drawing.Point(6, 183)
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Name = "cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT"
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.TabIndex = 8
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.Text = "Prikaz stanja skladišta pri kreiranju računa"
        Me.cb_FIN_SHOW_SKLADISTE_STANJE_ON_INSERT.UseVisualStyleBackColor = False
        '
        'cbCOPPY_OFFER_DESC_TO_BILL
        '
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbCOPPY_OFFER_DESC_TO_BILL.AutoEllipsis = True
        Me.cbCOPPY_OFFER_DESC_TO_BILL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbCOPPY_OFFER_DESC_TO_BILL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbCOPPY_OFFER_DESC_TO_BILL.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbCOPPY_OFFER_DESC_TO_BILL.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbCOPPY_OFFER_DESC_TO_BILL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Location = New System.Drawing.Point(6, 139)
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Margin = New System.Windows.Forms.Padding(0)
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Name = "cbCOPPY_OFFER_DESC_TO_BILL"
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Size = New System.Drawing.Size(896, 43)
        Me.cbCOPPY_OFFER_DESC_TO_BILL.TabIndex = 7
        Me.cbCOPPY_OFFER_DESC_TO_BILL.Text = "Kopiranje napomene  'Ponude'/'Prodajnog naloga' u račun"
        Me.cbCOPPY_OFFER_DESC_TO_BILL.UseVisualStyleBackColor = False
        '
        'cbFIN_FOCUS_ON_COMPANY_LIST
        '
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.AutoEllipsis = True
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Location = New System.Drawing.Point(6, 95)
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Margin = New System.Windows.Forms.Padding(0)
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Name = "cbFIN_FOCUS_ON_COMPANY_LIST"
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Size = New System.Drawing.Size(896, 43)
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.TabIndex = 6
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.Text = "Fokus na listu firmi prilikom kreiranja  novog računa"
        Me.cbFIN_FOCUS_ON_COMPANY_LIST.UseVisualStyleBackColor = False
        '
        'cb_ARTIKAL_ADDED_SOUND
        '
        Me.cb_ARTIKAL_ADDED_SOUND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_ARTIKAL_ADDED_SOUND.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_ARTIKAL_ADDED_SOUND.AutoEllipsis = True
        Me.cb_ARTIKAL_ADDED_SOUND.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_ARTIKAL_ADDED_SOUND.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_ARTIKAL_ADDED_SOUND.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_ARTIKAL_ADDED_SOUND.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_ARTIKAL_ADDED_SOUND.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_ARTIKAL_ADDED_SOUND.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_ARTIKAL_ADDED_SOUND.Location = New System.Drawing.Point(6, 51)
        Me.cb_ARTIKAL_ADDED_SOUND.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_ARTIKAL_ADDED_SOUND.Name = "cb_ARTIKAL_ADDED_SOUND"
        Me.cb_ARTIKAL_ADDED_SOUND.Size = New System.Drawing.Size(896, 43)
        Me.cb_ARTIKAL_ADDED_SOUND.TabIndex = 4
        Me.cb_ARTIKAL_ADDED_SOUND.Text = "Zvučna signalizacija pri unosu artikla u račun:"
        Me.cb_ARTIKAL_ADDED_SOUND.UseVisualStyleBackColor = False
        '
        'cbSHOW_PAKIRANJA_IN_BILL
        '
        Me.cbSHOW_PAKIRANJA_IN_BILL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSHOW_PAKIRANJA_IN_BILL.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbSHOW_PAKIRANJA_IN_BILL.AutoEllipsis = True
        Me.cbSHOW_PAKIRANJA_IN_BILL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbSHOW_PAKIRANJA_IN_BILL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbSHOW_PAKIRANJA_IN_BILL.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbSHOW_PAKIRANJA_IN_BILL.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbSHOW_PAKIRANJA_IN_BILL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSHOW_PAKIRANJA_IN_BILL.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbSHOW_PAKIRANJA_IN_BILL.Location = New System.Drawing.Point(6, 227)
        Me.cbSHOW_PAKIRANJA_IN_BILL.Margin = New System.Windows.Forms.Padding(0)
        Me.cbSHOW_PAKIRANJA_IN_BILL.Name = "cbSHOW_PAKIRANJA_IN_BILL"
        Me.cbSHOW_PAKIRANJA_IN_BILL.Size = New System.Drawing.Size(896, 43)
        Me.cbSHOW_PAKIRANJA_IN_BILL.TabIndex = 9
        Me.cbSHOW_PAKIRANJA_IN_BILL.Text = "Prikaz broja pakiranja na računu"
        Me.cbSHOW_PAKIRANJA_IN_BILL.UseVisualStyleBackColor = False
        '
        'cb_FORM_BILL_MAXIMIZE
        '
        Me.cb_FORM_BILL_MAXIMIZE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FORM_BILL_MAXIMIZE.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FORM_BILL_MAXIMIZE.AutoEllipsis = True
        Me.cb_FORM_BILL_MAXIMIZE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FORM_BILL_MAXIMIZE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FORM_BILL_MAXIMIZE.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FORM_BILL_MAXIMIZE.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FORM_BILL_MAXIMIZE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FORM_BILL_MAXIMIZE.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FORM_BILL_MAXIMIZE.Location = New System.Drawing.Point(6, 7)
        Me.cb_FORM_BILL_MAXIMIZE.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FORM_BILL_MAXIMIZE.Name = "cb_FORM_BILL_MAXIMIZE"
        Me.cb_FORM_BILL_MAXIMIZE.Size = New System.Drawing.Size(896, 43)
        Me.cb_FORM_BILL_MAXIMIZE.TabIndex = 1
        Me.cb_FORM_BILL_MAXIMIZE.Text = "Maksimiziranje forme računa:"
        Me.cb_FORM_BILL_MAXIMIZE.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.pan4)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(907, 509)
        '
        'pan4
        '
        Me.pan4.AutoScroll = True
        Me.pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan4.Controls.Add(Me.txtFIN_BARCODE_WEIGT_TEMPLATE)
        Me.pan4.Controls.Add(Me.Label17)
        Me.pan4.Controls.Add(Me.cb_FIN_RM_ASK_PAKIRANJE)
        Me.pan4.Controls.Add(Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED)
        Me.pan4.Controls.Add(Me.Label11)
        Me.pan4.Controls.Add(Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX)
        Me.pan4.Controls.Add(Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST)
        Me.pan4.Controls.Add(Me.cbEnterKolicina)
        Me.pan4.Controls.Add(Me.cb_FIN_USE_ARTICALS_VALUE_LIST)
        Me.pan4.Controls.Add(Me.Label9)
        Me.pan4.Controls.Add(Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION)
        Me.pan4.Controls.Add(Me.cbFOCUS_PRICE_NO_VALUE_LIST)
        Me.pan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan4.Location = New System.Drawing.Point(0, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(907, 509)
        Me.pan4.TabIndex = 322
        '
        'txtFIN_BARCODE_WEIGT_TEMPLATE
        '
        Me.txtFIN_BARCODE_WEIGT_TEMPLATE.Location = New System.Drawing.Point(237, 404)
        Me.txtFIN_BARCODE_WEIGT_TEMPLATE.MaxLength = 50
        Me.txtFIN_BARCODE_WEIGT_TEMPLATE.Name = "txtFIN_BARCODE_WEIGT_TEMPLATE"
        Me.txtFIN_BARCODE_WEIGT_TEMPLATE.Size = New System.Drawing.Size(315, 23)
        Me.txtFIN_BARCODE_WEIGT_TEMPLATE.TabIndex = 707
        '
        'Label17
        '
        Me.Label17.AutoEllipsis = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 404)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(225, 84)
        Me.Label17.TabIndex = 708
        Me.Label17.Text = "Barkod koji sadrži težinu - PREDLOŽAK:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "28SSSSSNNDDDX" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "28 - prefix" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SSSSS - šifra" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NN - cijel broj količine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DDD - decimalni broj količine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_FIN_RM_ASK_PAKIRANJE
        '
        Me.cb_FIN_RM_ASK_PAKIRANJE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_RM_ASK_PAKIRANJE.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_RM_ASK_PAKIRANJE.AutoEllipsis = True
        Me.cb_FIN_RM_ASK_PAKIRANJE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_RM_ASK_PAKIRANJE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_RM_ASK_PAKIRANJE.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_RM_ASK_PAKIRANJE.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_RM_ASK_PAKIRANJE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_RM_ASK_PAKIRANJE.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_RM_ASK_PAKIRANJE.Location = New System.Drawing.Point(4, 51)
        Me.cb_FIN_RM_ASK_PAKIRANJE.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_RM_ASK_PAKIRANJE.Name = "cb_FIN_RM_ASK_PAKIRANJE"
        Me.cb_FIN_RM_ASK_PAKIRANJE.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_RM_ASK_PAKIRANJE.TabIndex = 706
        Me.cb_FIN_RM_ASK_PAKIRANJE.Text = "Upit za broj pakiranja (Nakon odabira artikla iz liste artikala ako artikal ima u" &
    "ključenu opciju 'Upit za količinu' te opcija 'Pakiranje' nije 1)"
        Me.cb_FIN_RM_ASK_PAKIRANJE.UseVisualStyleBackColor = False
        '
        'cb_FIN_ARTIKLI_DOSTUPNI_CHECKED
        '
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.AutoEllipsis = True
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Location = New System.Drawing.Point(4, 7)
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Name = "cb_FIN_ARTIKLI_DOSTUPNI_CHECKED"
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.TabIndex = 2
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.Text = "Označavanje opcije 'Prikaži samo dostupne artikle' u listi artikala:"
        Me.cb_FIN_ARTIKLI_DOSTUPNI_CHECKED.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(4, 321)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(226, 68)
        Me.Label11.TabIndex = 704
        Me.Label11.Text = "Detalje artikla kod odabira istih iz liste artikala pri kreiranju računa/ponuda/sk" &
    "l. dokumenata uzimati iz:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NAPOMENA: Ako" &
    "  je odabrana opcija prikaza stanja na skladištu uvijek ide iz baze!"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX
        '
        ValueListItem1.DataValue = "Baza podataka"
        ValueListItem2.DataValue = "Postojeća učitana lista artikala u programu"
        Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.Location = New System.Drawing.Point(237, 343)
        Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.Name = "cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX"
        Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.Size = New System.Drawing.Size(314, 23)
        Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX.TabIndex = 703
        '
        'cbFIN_NO_COLORS_IN_ARTICLE_LIST
        '
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.AutoEllipsis = True
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Location = New System.Drawing.Point(4, 183)
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Margin = New System.Windows.Forms.Padding(0)
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Name = "cbFIN_NO_COLORS_IN_ARTICLE_LIST"
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Size = New System.Drawing.Size(896, 43)
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.TabIndex = 697
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.Text = "Ne korištenje boja za grupe artikala"
        Me.cbFIN_NO_COLORS_IN_ARTICLE_LIST.UseVisualStyleBackColor = False
        '
        'cbEnterKolicina
        '
        Me.cbEnterKolicina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEnterKolicina.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbEnterKolicina.AutoEllipsis = True
        Me.cbEnterKolicina.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbEnterKolicina.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEnterKolicina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbEnterKolicina.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbEnterKolicina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEnterKolicina.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbEnterKolicina.Location = New System.Drawing.Point(4, 139)
        Me.cbEnterKolicina.Margin = New System.Windows.Forms.Padding(0)
        Me.cbEnterKolicina.Name = "cbEnterKolicina"
        Me.cbEnterKolicina.Size = New System.Drawing.Size(896, 43)
        Me.cbEnterKolicina.TabIndex = 3
        Me.cbEnterKolicina.Text = "Nakon odabira artikla  klikom na 'ENTER', prebacivanje fokusa na količinu  "
        Me.cbEnterKolicina.UseVisualStyleBackColor = False
        '
        'cb_FIN_USE_ARTICALS_VALUE_LIST
        '
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.AutoEllipsis = True
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Location = New System.Drawing.Point(4, 227)
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Name = "cb_FIN_USE_ARTICALS_VALUE_LIST"
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Size = New System.Drawing.Size(547, 43)
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.TabIndex = 702
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.Text = "NE KORIŠTENJE 'Liste artikala' u ćelijama prilikom kreiranja računa, ponuda, skla" &
    "dišnih dokumenata"
        Me.cb_FIN_USE_ARTICALS_VALUE_LIST.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label9.Location = New System.Drawing.Point(4, 277)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(226, 44)
        Me.Label9.TabIndex = 701
        Me.Label9.Text = "Osvježavanje liste artikala kod uključene opcije prikaza stanja skladišta:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION
        '
        ValueListItem4.DataValue = "ValueListItem1"
        ValueListItem4.DisplayText = "Prilikom prvog otvaranja liste artikala u dokumentu"
        ValueListItem7.DataValue = "ValueListItem2"
        ValueListItem7.DisplayText = "Nakon unosa računa/skladišnog dokumenta"
        ValueListItem8.DataValue = "Ručno osvježavanje - botun 'Osvježi listu'"
        Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem7, ValueListItem8})
        Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.Location = New System.Drawing.Point(236, 287)
        Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.Name = "cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION"
        Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.Size = New System.Drawing.Size(314, 23)
        Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION.TabIndex = 700
        '
        'cbFOCUS_PRICE_NO_VALUE_LIST
        '
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.AutoEllipsis = True
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Location = New System.Drawing.Point(4, 95)
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Margin = New System.Windows.Forms.Padding(0)
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Name = "cbFOCUS_PRICE_NO_VALUE_LIST"
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Size = New System.Drawing.Size(896, 43)
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.TabIndex = 705
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.Text = "Nakon odabira artikla iz liste artikala (kod upotrebe opcije NE KORIŠTENJE  'List" &
    "e artikala' u ćelijama ), prebacivanje fokusa na cijenu artikla"
        Me.cbFOCUS_PRICE_NO_VALUE_LIST.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.pan3)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(907, 509)
        '
        'pan3
        '
        Me.pan3.AutoScroll = True
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.btnTaxCancel)
        Me.pan3.Controls.Add(Me.cmbTAX)
        Me.pan3.Controls.Add(Me.Label20)
        Me.pan3.Controls.Add(Me.Label8)
        Me.pan3.Controls.Add(Me.btnListProfitniCentri)
        Me.pan3.Controls.Add(Me.lbl_FIN_MT_DEFAULT)
        Me.pan3.Controls.Add(Me.btnCancelType)
        Me.pan3.Controls.Add(Me.lblTitle4)
        Me.pan3.Controls.Add(Me.cmbArticleType)
        Me.pan3.Controls.Add(Me.Label6)
        Me.pan3.Controls.Add(Me.Label7)
        Me.pan3.Controls.Add(Me.txtAeticleMjera)
        Me.pan3.Controls.Add(Me.Label3)
        Me.pan3.Controls.Add(Me.btnListSO_Statusa2)
        Me.pan3.Controls.Add(Me.lblSO_STATUS_AFTER_BILL)
        Me.pan3.Controls.Add(Me.btnListSO_Statusa)
        Me.pan3.Controls.Add(Me.Label4)
        Me.pan3.Controls.Add(Me.lblSO_STATUS_DEFAULT)
        Me.pan3.Controls.Add(Me.lblTitle3)
        Me.pan3.Controls.Add(Me.Label1)
        Me.pan3.Controls.Add(Me.btnListPaymentType)
        Me.pan3.Controls.Add(Me.lblPocetniNacinPlacanja_URA)
        Me.pan3.Controls.Add(Me.btnListBillType)
        Me.pan3.Controls.Add(Me.Label10)
        Me.pan3.Controls.Add(Me.lblPocetnaVrstaRacuna_URA)
        Me.pan3.Controls.Add(Me.lblTitle2)
        Me.pan3.Controls.Add(Me.lblTitle1)
        Me.pan3.Controls.Add(Me.Label5)
        Me.pan3.Controls.Add(Me.lblPocetniNacinPlacanja_IRA)
        Me.pan3.Controls.Add(Me.cmbPocetnaPretragaArtikala)
        Me.pan3.Controls.Add(Me.Label13)
        Me.pan3.Controls.Add(Me.btnListNaciniPlacanja)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(907, 509)
        Me.pan3.TabIndex = 323
        '
        'btnTaxCancel
        '
        Appearance1.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnTaxCancel.Appearance = Appearance1
        Me.btnTaxCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnTaxCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTaxCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnTaxCancel.HotTrackAppearance = Appearance2
        Me.btnTaxCancel.Location = New System.Drawing.Point(507, 265)
        Me.btnTaxCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTaxCancel.Name = "btnTaxCancel"
        Me.btnTaxCancel.ShowOutline = False
        Me.btnTaxCancel.Size = New System.Drawing.Size(23, 24)
        Me.btnTaxCancel.TabIndex = 723
        Me.btnTaxCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnTaxCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbTAX
        '
        ValueListItem5.DataValue = "ValueListItem0"
        ValueListItem5.DisplayText = "Nivo 1"
        ValueListItem6.DataValue = "ValueListItem1"
        ValueListItem6.DisplayText = "Nivo 2"
        ValueListItem10.DataValue = "ValueListItem2"
        ValueListItem10.DisplayText = "Nivo 3"
        ValueListItem11.DataValue = "ValueListItem3"
        ValueListItem11.DisplayText = "Nivo 4"
        Me.cmbTAX.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem5, ValueListItem6, ValueListItem10, ValueListItem11})
        Me.cmbTAX.Location = New System.Drawing.Point(339, 266)
        Me.cmbTAX.Name = "cmbTAX"
        Me.cmbTAX.Size = New System.Drawing.Size(162, 23)
        Me.cmbTAX.TabIndex = 722
        '
        'Label20
        '
        Me.Label20.AutoEllipsis = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label20.Location = New System.Drawing.Point(5, 263)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(314, 50)
        Me.Label20.TabIndex = 721
        Me.Label20.Text = "Porezna tarifa za zavisne troškove prilikom kreiranja ulaznog računa iz primke. Uk" &
    "oliko nije predefinirana koristi se tarifa vezana za artikal."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(5, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(240, 49)
        Me.Label8.TabIndex = 720
        Me.Label8.Text = "Početni profitni centar:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(*Ukoliko se račun radi iz" &
    " naloga primjenit ce se prof. centri postavljeni za njih)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListProfitniCentri
        '
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListProfitniCentri.Appearance = Appearance3
        Me.btnListProfitniCentri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListProfitniCentri.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListProfitniCentri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListProfitniCentri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListProfitniCentri.HotTrackAppearance = Appearance4
        Me.btnListProfitniCentri.Location = New System.Drawing.Point(507, 220)
        Me.btnListProfitniCentri.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListProfitniCentri.Name = "btnListProfitniCentri"
        Me.btnListProfitniCentri.ShowOutline = False
        Me.btnListProfitniCentri.Size = New System.Drawing.Size(35, 30)
        Me.btnListProfitniCentri.TabIndex = 718
        Me.btnListProfitniCentri.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListProfitniCentri.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_FIN_MT_DEFAULT
        '
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance5.TextVAlignAsString = "Middle"
        Me.lbl_FIN_MT_DEFAULT.Appearance = Appearance5
        Me.lbl_FIN_MT_DEFAULT.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lbl_FIN_MT_DEFAULT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_FIN_MT_DEFAULT.Location = New System.Drawing.Point(251, 219)
        Me.lbl_FIN_MT_DEFAULT.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_FIN_MT_DEFAULT.Name = "lbl_FIN_MT_DEFAULT"
        Me.lbl_FIN_MT_DEFAULT.Size = New System.Drawing.Size(250, 30)
        Me.lbl_FIN_MT_DEFAULT.TabIndex = 719
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'btnCancelType
        '
        Appearance6.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnCancelType.Appearance = Appearance6
        Me.btnCancelType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCancelType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnCancelType.HotTrackAppearance = Appearance7
        Me.btnCancelType.Location = New System.Drawing.Point(507, 469)
        Me.btnCancelType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancelType.Name = "btnCancelType"
        Me.btnCancelType.ShowOutline = False
        Me.btnCancelType.Size = New System.Drawing.Size(23, 24)
        Me.btnCancelType.TabIndex = 717
        Me.btnCancelType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancelType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle4
        '
        Me.lblTitle4.AutoEllipsis = True
        Me.lblTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.Color.White
        Me.lblTitle4.Location = New System.Drawing.Point(5, 418)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(540, 20)
        Me.lblTitle4.TabIndex = 716
        Me.lblTitle4.Text = "ARTIKLI"
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbArticleType
        '
        Me.cmbArticleType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ValueListItem12.DataValue = "ValueListItem0"
        ValueListItem12.DisplayText = "Usluga"
        ValueListItem13.DataValue = "ValueListItem1"
        ValueListItem13.DisplayText = "Roba"
        ValueListItem14.DataValue = "ValueListItem2"
        ValueListItem14.DisplayText = "Materijal"
        ValueListItem15.DataValue = "ValueListItem3"
        ValueListItem15.DisplayText = "Roba/materijal"
        Me.cmbArticleType.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15})
        Me.cmbArticleType.Location = New System.Drawing.Point(251, 470)
        Me.cmbArticleType.MaxLength = 50
        Me.cmbArticleType.Name = "cmbArticleType"
        Me.cmbArticleType.Size = New System.Drawing.Size(250, 23)
        Me.cmbArticleType.TabIndex = 713
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 469)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(240, 21)
        Me.Label6.TabIndex = 715
        Me.Label6.Text = "Tip artikla:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 446)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 21)
        Me.Label7.TabIndex = 714
        Me.Label7.Text = "Jedinica mjere:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAeticleMjera
        '
        Me.txtAeticleMjera.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtAeticleMjera.Location = New System.Drawing.Point(251, 446)
        Me.txtAeticleMjera.MaxLength = 70
        Me.txtAeticleMjera.Name = "txtAeticleMjera"
        Me.txtAeticleMjera.Size = New System.Drawing.Size(250, 23)
        Me.txtAeticleMjera.TabIndex = 712
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(5, 378)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 30)
        Me.Label3.TabIndex = 711
        Me.Label3.Text = "Nakon izdavanja računa automatski prelazak u status:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListSO_Statusa2
        '
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSO_Statusa2.Appearance = Appearance8
        Me.btnListSO_Statusa2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListSO_Statusa2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListSO_Statusa2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSO_Statusa2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListSO_Statusa2.HotTrackAppearance = Appearance9
        Me.btnListSO_Statusa2.Location = New System.Drawing.Point(507, 378)
        Me.btnListSO_Statusa2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListSO_Statusa2.Name = "btnListSO_Statusa2"
        Me.btnListSO_Statusa2.ShowOutline = False
        Me.btnListSO_Statusa2.Size = New System.Drawing.Size(35, 30)
        Me.btnListSO_Statusa2.TabIndex = 707
        Me.btnListSO_Statusa2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO_Statusa2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSO_STATUS_AFTER_BILL
        '
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblSO_STATUS_AFTER_BILL.Appearance = Appearance10
        Me.lblSO_STATUS_AFTER_BILL.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSO_STATUS_AFTER_BILL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSO_STATUS_AFTER_BILL.Location = New System.Drawing.Point(251, 377)
        Me.lblSO_STATUS_AFTER_BILL.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSO_STATUS_AFTER_BILL.Name = "lblSO_STATUS_AFTER_BILL"
        Me.lblSO_STATUS_AFTER_BILL.Size = New System.Drawing.Size(250, 30)
        Me.lblSO_STATUS_AFTER_BILL.TabIndex = 708
        '
        'btnListSO_Statusa
        '
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSO_Statusa.Appearance = Appearance11
        Me.btnListSO_Statusa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListSO_Statusa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListSO_Statusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSO_Statusa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListSO_Statusa.HotTrackAppearance = Appearance12
        Me.btnListSO_Statusa.Location = New System.Drawing.Point(507, 344)
        Me.btnListSO_Statusa.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListSO_Statusa.Name = "btnListSO_Statusa"
        Me.btnListSO_Statusa.ShowOutline = False
        Me.btnListSO_Statusa.Size = New System.Drawing.Size(35, 30)
        Me.btnListSO_Statusa.TabIndex = 706
        Me.btnListSO_Statusa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO_Statusa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(8, 343)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(240, 30)
        Me.Label4.TabIndex = 709
        Me.Label4.Text = "Početni status:"
        '
        'lblSO_STATUS_DEFAULT
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblSO_STATUS_DEFAULT.Appearance = Appearance13
        Me.lblSO_STATUS_DEFAULT.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSO_STATUS_DEFAULT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSO_STATUS_DEFAULT.Location = New System.Drawing.Point(251, 343)
        Me.lblSO_STATUS_DEFAULT.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSO_STATUS_DEFAULT.Name = "lblSO_STATUS_DEFAULT"
        Me.lblSO_STATUS_DEFAULT.Size = New System.Drawing.Size(250, 30)
        Me.lblSO_STATUS_DEFAULT.TabIndex = 710
        '
        'lblTitle3
        '
        Me.lblTitle3.AutoEllipsis = True
        Me.lblTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.Color.White
        Me.lblTitle3.Location = New System.Drawing.Point(5, 315)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(540, 20)
        Me.lblTitle3.TabIndex = 705
        Me.lblTitle3.Text = "PRODAJNI NALOZI"
        Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(5, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.TabIndex = 704
        Me.Label1.Text = "Početni način plaćanja:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListPaymentType
        '
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPaymentType.Appearance = Appearance14
        Me.btnListPaymentType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPaymentType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListPaymentType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPaymentType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPaymentType.HotTrackAppearance = Appearance15
        Me.btnListPaymentType.Location = New System.Drawing.Point(507, 185)
        Me.btnListPaymentType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListPaymentType.Name = "btnListPaymentType"
        Me.btnListPaymentType.ShowOutline = False
        Me.btnListPaymentType.Size = New System.Drawing.Size(35, 30)
        Me.btnListPaymentType.TabIndex = 699
        Me.btnListPaymentType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListPaymentType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPocetniNacinPlacanja_URA
        '
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblPocetniNacinPlacanja_URA.Appearance = Appearance16
        Me.lblPocetniNacinPlacanja_URA.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblPocetniNacinPlacanja_URA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPocetniNacinPlacanja_URA.Location = New System.Drawing.Point(251, 184)
        Me.lblPocetniNacinPlacanja_URA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPocetniNacinPlacanja_URA.Name = "lblPocetniNacinPlacanja_URA"
        Me.lblPocetniNacinPlacanja_URA.Size = New System.Drawing.Size(250, 30)
        Me.lblPocetniNacinPlacanja_URA.TabIndex = 701
        '
        'btnListBillType
        '
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListBillType.Appearance = Appearance17
        Me.btnListBillType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListBillType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListBillType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListBillType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListBillType.HotTrackAppearance = Appearance18
        Me.btnListBillType.Location = New System.Drawing.Point(507, 151)
        Me.btnListBillType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListBillType.Name = "btnListBillType"
        Me.btnListBillType.ShowOutline = False
        Me.btnListBillType.Size = New System.Drawing.Size(35, 30)
        Me.btnListBillType.TabIndex = 698
        Me.btnListBillType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListBillType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(5, 151)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(240, 30)
        Me.Label10.TabIndex = 702
        Me.Label10.Text = "Vrsta računa:"
        '
        'lblPocetnaVrstaRacuna_URA
        '
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblPocetnaVrstaRacuna_URA.Appearance = Appearance19
        Me.lblPocetnaVrstaRacuna_URA.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblPocetnaVrstaRacuna_URA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPocetnaVrstaRacuna_URA.Location = New System.Drawing.Point(251, 150)
        Me.lblPocetnaVrstaRacuna_URA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPocetnaVrstaRacuna_URA.Name = "lblPocetnaVrstaRacuna_URA"
        Me.lblPocetnaVrstaRacuna_URA.Size = New System.Drawing.Size(250, 30)
        Me.lblPocetnaVrstaRacuna_URA.TabIndex = 703
        '
        'lblTitle2
        '
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(5, 124)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(540, 20)
        Me.lblTitle2.TabIndex = 697
        Me.lblTitle2.Text = "ULAZNI RAČUNI"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(5, 12)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(537, 20)
        Me.lblTitle1.TabIndex = 696
        Me.lblTitle1.Text = "IZLAZNI RAČUNI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(5, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 30)
        Me.Label5.TabIndex = 693
        Me.Label5.Text = "Početni način plaćanja:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPocetniNacinPlacanja_IRA
        '
        Me.lblPocetniNacinPlacanja_IRA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.Black
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblPocetniNacinPlacanja_IRA.Appearance = Appearance20
        Me.lblPocetniNacinPlacanja_IRA.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblPocetniNacinPlacanja_IRA.Location = New System.Drawing.Point(251, 43)
        Me.lblPocetniNacinPlacanja_IRA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPocetniNacinPlacanja_IRA.Name = "lblPocetniNacinPlacanja_IRA"
        Me.lblPocetniNacinPlacanja_IRA.Size = New System.Drawing.Size(599, 30)
        Me.lblPocetniNacinPlacanja_IRA.TabIndex = 11
        '
        'cmbPocetnaPretragaArtikala
        '
        Me.cmbPocetnaPretragaArtikala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem16.DataValue = "ValueListItem0"
        ValueListItem16.DisplayText = "Naziv artikla"
        ValueListItem17.DataValue = "0"
        ValueListItem17.DisplayText = "Šifra artikla"
        ValueListItem18.DataValue = "Barkod"
        Me.cmbPocetnaPretragaArtikala.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem16, ValueListItem17, ValueListItem18})
        Me.cmbPocetnaPretragaArtikala.Location = New System.Drawing.Point(251, 86)
        Me.cmbPocetnaPretragaArtikala.Name = "cmbPocetnaPretragaArtikala"
        Me.cmbPocetnaPretragaArtikala.Size = New System.Drawing.Size(643, 23)
        Me.cmbPocetnaPretragaArtikala.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label13.Location = New System.Drawing.Point(5, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(240, 30)
        Me.Label13.TabIndex = 695
        Me.Label13.Text = "Početna pretraga artikala:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListNaciniPlacanja
        '
        Me.btnListNaciniPlacanja.AcceptsFocus = False
        Me.btnListNaciniPlacanja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.DarkGray
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNaciniPlacanja.Appearance = Appearance21
        Me.btnListNaciniPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListNaciniPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNaciniPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListNaciniPlacanja.HotTrackAppearance = Appearance22
        Me.btnListNaciniPlacanja.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListNaciniPlacanja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListNaciniPlacanja.Location = New System.Drawing.Point(856, 43)
        Me.btnListNaciniPlacanja.Name = "btnListNaciniPlacanja"
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListNaciniPlacanja.PressedAppearance = Appearance23
        Me.btnListNaciniPlacanja.Size = New System.Drawing.Size(35, 30)
        Me.btnListNaciniPlacanja.TabIndex = 12
        Me.btnListNaciniPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNaciniPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pan5)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(907, 509)
        '
        'pan5
        '
        Me.pan5.AutoScroll = True
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.neNumberCopyMonri)
        Me.pan5.Controls.Add(Me.Label25)
        Me.pan5.Controls.Add(Me.neNumberCopy)
        Me.pan5.Controls.Add(Me.Label23)
        Me.pan5.Controls.Add(Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA)
        Me.pan5.Controls.Add(Me.neEUR_Default)
        Me.pan5.Controls.Add(Me.Label18)
        Me.pan5.Controls.Add(Me.cb_NALOG_CLOSE_AFTER_FACTURE)
        Me.pan5.Controls.Add(Me.Label2)
        Me.pan5.Controls.Add(Me.btnColorDialogERROR)
        Me.pan5.Controls.Add(Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR)
        Me.pan5.Controls.Add(Me.lblColorERROR)
        Me.pan5.Controls.Add(Me.cb_SHOW_DATE_ISPIS)
        Me.pan5.Controls.Add(Me.cb_FIN_SO_STAVKE_HIDE)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(907, 509)
        Me.pan5.TabIndex = 323
        '
        'neNumberCopyMonri
        '
        Appearance24.BackColor = System.Drawing.Color.LemonChiffon
        Appearance24.ForeColor = System.Drawing.Color.Black
        Me.neNumberCopyMonri.Appearance = Appearance24
        Me.neNumberCopyMonri.BackColor = System.Drawing.Color.LemonChiffon
        Me.neNumberCopyMonri.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neNumberCopyMonri.Location = New System.Drawing.Point(408, 365)
        Me.neNumberCopyMonri.MaxValue = 100
        Me.neNumberCopyMonri.MinValue = 1
        Me.neNumberCopyMonri.Name = "neNumberCopyMonri"
        Me.neNumberCopyMonri.NullText = "0"
        Me.neNumberCopyMonri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neNumberCopyMonri.Size = New System.Drawing.Size(131, 23)
        Me.neNumberCopyMonri.TabIndex = 704
        Me.neNumberCopyMonri.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.neNumberCopyMonri.Value = 1
        '
        'Label25
        '
        Me.Label25.AutoEllipsis = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(5, 355)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(383, 42)
        Me.Label25.TabIndex = 705
        Me.Label25.Text = "Broj ispisa MONRI slipa "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'neNumberCopy
        '
        Appearance25.BackColor = System.Drawing.Color.LemonChiffon
        Appearance25.ForeColor = System.Drawing.Color.Black
        Me.neNumberCopy.Appearance = Appearance25
        Me.neNumberCopy.BackColor = System.Drawing.Color.LemonChiffon
        Me.neNumberCopy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neNumberCopy.Location = New System.Drawing.Point(408, 323)
        Me.neNumberCopy.MaxValue = 100
        Me.neNumberCopy.MinValue = 1
        Me.neNumberCopy.Name = "neNumberCopy"
        Me.neNumberCopy.NullText = "0"
        Me.neNumberCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neNumberCopy.Size = New System.Drawing.Size(131, 23)
        Me.neNumberCopy.TabIndex = 702
        Me.neNumberCopy.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.neNumberCopy.Value = 1
        '
        'Label23
        '
        Me.Label23.AutoEllipsis = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 313)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(383, 42)
        Me.Label23.TabIndex = 703
        Me.Label23.Text = "Broj ispisa kod odabira opcije 'Ispis A4' u detaljima dokumenata 'Račun' /'Ponuda" &
    "' "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA
        '
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.AutoEllipsis = True
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Location = New System.Drawing.Point(8, 244)
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Name = "cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA"
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Size = New System.Drawing.Size(517, 32)
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.TabIndex = 701
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.Text = "Kod opcije 'Kontrolni centar' --> 'Rekapitulacija utržaka' - NE uključivati filter" &
    " za poslovni prostor "
        Me.cbFIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA.UseVisualStyleBackColor = True
        '
        'neEUR_Default
        '
        Appearance26.BackColor = System.Drawing.Color.LemonChiffon
        Appearance26.ForeColor = System.Drawing.Color.Black
        Me.neEUR_Default.Appearance = Appearance26
        Me.neEUR_Default.BackColor = System.Drawing.Color.LemonChiffon
        Me.neEUR_Default.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neEUR_Default.Location = New System.Drawing.Point(408, 287)
        Me.neEUR_Default.MaxValue = 100000
        Me.neEUR_Default.MinValue = 0
        Me.neEUR_Default.Name = "neEUR_Default"
        Me.neEUR_Default.NullText = "0"
        Me.neEUR_Default.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Decimal]
        Me.neEUR_Default.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neEUR_Default.Size = New System.Drawing.Size(131, 23)
        Me.neEUR_Default.TabIndex = 699
        Me.neEUR_Default.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 287)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(383, 26)
        Me.Label18.TabIndex = 700
        Me.Label18.Text = "Početna postavka za tečaj EUR-a kod ispisivanja računa i ponuda:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_NALOG_CLOSE_AFTER_FACTURE
        '
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.AutoEllipsis = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Checked = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Location = New System.Drawing.Point(8, 206)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Name = "cb_NALOG_CLOSE_AFTER_FACTURE"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Size = New System.Drawing.Size(629, 32)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.TabIndex = 698
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Text = "Automatsko printanje maloprodajnih računa/avansa na predefinirani printer nakon z" &
    "aključivanja istih iz servisnih/prodajnih naloga, te zatvaranje forme računa/ava" &
    "nsa i servisnog naloga"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(5, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 29)
        Me.Label2.TabIndex = 397
        Me.Label2.Text = "Boja negativnih stanja na skladistu:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnColorDialogERROR
        '
        Me.btnColorDialogERROR.AcceptsFocus = False
        Me.btnColorDialogERROR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.DarkGray
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnColorDialogERROR.Appearance = Appearance27
        Me.btnColorDialogERROR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnColorDialogERROR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnColorDialogERROR.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnColorDialogERROR.HotTrackAppearance = Appearance28
        Me.btnColorDialogERROR.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnColorDialogERROR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnColorDialogERROR.Location = New System.Drawing.Point(865, 158)
        Me.btnColorDialogERROR.Name = "btnColorDialogERROR"
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnColorDialogERROR.PressedAppearance = Appearance29
        Me.btnColorDialogERROR.Size = New System.Drawing.Size(26, 24)
        Me.btnColorDialogERROR.TabIndex = 15
        Me.btnColorDialogERROR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnColorDialogERROR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cb_FIN_SHOW_NEW_ON_TOOL_BAR
        '
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.AutoEllipsis = True
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Location = New System.Drawing.Point(6, 96)
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Name = "cb_FIN_SHOW_NEW_ON_TOOL_BAR"
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.TabIndex = 697
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.Text = "Prikaz novih dokumenata (računa, ponude, prodajnog naloga) na alatnoj traci"
        Me.cb_FIN_SHOW_NEW_ON_TOOL_BAR.UseVisualStyleBackColor = False
        '
        'lblColorERROR
        '
        Me.lblColorERROR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblColorERROR.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblColorERROR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorERROR.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblColorERROR.ForeColor = System.Drawing.Color.Black
        Me.lblColorERROR.Location = New System.Drawing.Point(158, 160)
        Me.lblColorERROR.Name = "lblColorERROR"
        Me.lblColorERROR.Size = New System.Drawing.Size(703, 21)
        Me.lblColorERROR.TabIndex = 14
        Me.lblColorERROR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_SHOW_DATE_ISPIS
        '
        Me.cb_SHOW_DATE_ISPIS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SHOW_DATE_ISPIS.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_SHOW_DATE_ISPIS.AutoEllipsis = True
        Me.cb_SHOW_DATE_ISPIS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_SHOW_DATE_ISPIS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_SHOW_DATE_ISPIS.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_SHOW_DATE_ISPIS.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_SHOW_DATE_ISPIS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_SHOW_DATE_ISPIS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_SHOW_DATE_ISPIS.Location = New System.Drawing.Point(6, 8)
        Me.cb_SHOW_DATE_ISPIS.Name = "cb_SHOW_DATE_ISPIS"
        Me.cb_SHOW_DATE_ISPIS.Size = New System.Drawing.Size(896, 43)
        Me.cb_SHOW_DATE_ISPIS.TabIndex = 5
        Me.cb_SHOW_DATE_ISPIS.Text = "Prikaz datuma ispisa na izvještajima"
        Me.cb_SHOW_DATE_ISPIS.UseVisualStyleBackColor = False
        '
        'cb_FIN_SO_STAVKE_HIDE
        '
        Me.cb_FIN_SO_STAVKE_HIDE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_FIN_SO_STAVKE_HIDE.Appearance = System.Windows.Forms.Appearance.Button
        Me.cb_FIN_SO_STAVKE_HIDE.AutoEllipsis = True
        Me.cb_FIN_SO_STAVKE_HIDE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_FIN_SO_STAVKE_HIDE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_FIN_SO_STAVKE_HIDE.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cb_FIN_SO_STAVKE_HIDE.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cb_FIN_SO_STAVKE_HIDE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_FIN_SO_STAVKE_HIDE.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cb_FIN_SO_STAVKE_HIDE.Location = New System.Drawing.Point(6, 52)
        Me.cb_FIN_SO_STAVKE_HIDE.Name = "cb_FIN_SO_STAVKE_HIDE"
        Me.cb_FIN_SO_STAVKE_HIDE.Size = New System.Drawing.Size(896, 43)
        Me.cb_FIN_SO_STAVKE_HIDE.TabIndex = 696
        Me.cb_FIN_SO_STAVKE_HIDE.Text = "Skrivanje stavki prodajnog naloga"
        Me.cb_FIN_SO_STAVKE_HIDE.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.pan6)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(907, 509)
        '
        'pan6
        '
        Me.pan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan6.Controls.Add(Me.Label15)
        Me.pan6.Controls.Add(Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT)
        Me.pan6.Controls.Add(Me.btnListSO_Statusa3)
        Me.pan6.Controls.Add(Me.Label14)
        Me.pan6.Controls.Add(Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE)
        Me.pan6.Controls.Add(Me.btnListSO_Statusa_2)
        Me.pan6.Controls.Add(Me.lbl_SO_GLS_PATH)
        Me.pan6.Controls.Add(Me.btn_SO_GLS_PATH)
        Me.pan6.Controls.Add(Me.Label12)
        Me.pan6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan6.Location = New System.Drawing.Point(0, 0)
        Me.pan6.Name = "pan6"
        Me.pan6.Size = New System.Drawing.Size(907, 509)
        Me.pan6.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoEllipsis = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(5, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(240, 30)
        Me.Label15.TabIndex = 701
        Me.Label15.Text = "Status naloga nakon odabira opcije " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Uvoz GLS uplata"" :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Visible = False
        '
        'lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT
        '
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.Black
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Appearance = Appearance30
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Location = New System.Drawing.Point(251, 101)
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Name = "lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT"
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Size = New System.Drawing.Size(599, 30)
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.TabIndex = 699
        Me.lbl_SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT.Visible = False
        '
        'btnListSO_Statusa3
        '
        Me.btnListSO_Statusa3.AcceptsFocus = False
        Me.btnListSO_Statusa3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSO_Statusa3.Appearance = Appearance31
        Me.btnListSO_Statusa3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListSO_Statusa3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListSO_Statusa3.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListSO_Statusa3.HotTrackAppearance = Appearance32
        Me.btnListSO_Statusa3.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListSO_Statusa3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListSO_Statusa3.Location = New System.Drawing.Point(856, 101)
        Me.btnListSO_Statusa3.Name = "btnListSO_Statusa3"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListSO_Statusa3.PressedAppearance = Appearance33
        Me.btnListSO_Statusa3.Size = New System.Drawing.Size(35, 30)
        Me.btnListSO_Statusa3.TabIndex = 700
        Me.btnListSO_Statusa3.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO_Statusa3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnListSO_Statusa3.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label14.Location = New System.Drawing.Point(5, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(240, 30)
        Me.Label14.TabIndex = 698
        Me.Label14.Text = "Status naloga nakon odabira opcije " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Izvoz po" &
    "dataka za GLS - Naljepnice"":"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE
        '
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.Black
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Appearance = Appearance34
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Location = New System.Drawing.Point(251, 62)
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Name = "lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE"
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.Size = New System.Drawing.Size(599, 30)
        Me.lbl_SO_STATUS_ID_GLS_AFTER_NALJEPNICE.TabIndex = 696
        '
        'btnListSO_Statusa_2
        '
        Me.btnListSO_Statusa_2.AcceptsFocus = False
        Me.btnListSO_Statusa_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.DarkGray
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        Appearance35.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance35.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSO_Statusa_2.Appearance = Appearance35
        Me.btnListSO_Statusa_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListSO_Statusa_2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListSO_Statusa_2.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListSO_Statusa_2.HotTrackAppearance = Appearance36
        Me.btnListSO_Statusa_2.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListSO_Statusa_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListSO_Statusa_2.Location = New System.Drawing.Point(856, 62)
        Me.btnListSO_Statusa_2.Name = "btnListSO_Statusa_2"
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListSO_Statusa_2.PressedAppearance = Appearance37
        Me.btnListSO_Statusa_2.Size = New System.Drawing.Size(35, 30)
        Me.btnListSO_Statusa_2.TabIndex = 697
        Me.btnListSO_Statusa_2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO_Statusa_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_SO_GLS_PATH
        '
        Me.lbl_SO_GLS_PATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance38.ForeColor = System.Drawing.Color.Black
        Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lbl_SO_GLS_PATH.Appearance = Appearance38
        Me.lbl_SO_GLS_PATH.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lbl_SO_GLS_PATH.Location = New System.Drawing.Point(119, 25)
        Me.lbl_SO_GLS_PATH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_SO_GLS_PATH.Name = "lbl_SO_GLS_PATH"
        Me.lbl_SO_GLS_PATH.Size = New System.Drawing.Size(731, 30)
        Me.lbl_SO_GLS_PATH.TabIndex = 695
        '
        'btn_SO_GLS_PATH
        '
        Me.btn_SO_GLS_PATH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        Appearance39.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btn_SO_GLS_PATH.Appearance = Appearance39
        Me.btn_SO_GLS_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_SO_GLS_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_SO_GLS_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btn_SO_GLS_PATH.HotTrackAppearance = Appearance40
        Me.btn_SO_GLS_PATH.Location = New System.Drawing.Point(856, 25)
        Me.btn_SO_GLS_PATH.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_SO_GLS_PATH.Name = "btn_SO_GLS_PATH"
        Me.btn_SO_GLS_PATH.Size = New System.Drawing.Size(35, 30)
        Me.btn_SO_GLS_PATH.TabIndex = 693
        Me.btn_SO_GLS_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_SO_GLS_PATH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 28)
        Me.Label12.TabIndex = 694
        Me.Label12.Text = "Staza GLS:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.pan7)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(907, 509)
        '
        'pan7
        '
        Me.pan7.AutoScroll = True
        Me.pan7.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan7.Controls.Add(Me.cmbPoslProc)
        Me.pan7.Controls.Add(Me.stat_PoslovniProces)
        Me.pan7.Controls.Add(Me.panToken)
        Me.pan7.Controls.Add(Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS)
        Me.pan7.Controls.Add(Me.panERN_PASS_VISIBLE)
        Me.pan7.Controls.Add(Me.cmbFIN_ERACUN_TYPE)
        Me.pan7.Controls.Add(Me.Label16)
        Me.pan7.Controls.Add(Me.lbl_FIN_ERACUN_PATH)
        Me.pan7.Controls.Add(Me.btn_FIN_ERACUN_PATH)
        Me.pan7.Controls.Add(Me.Label19)
        Me.pan7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan7.Location = New System.Drawing.Point(0, 0)
        Me.pan7.Name = "pan7"
        Me.pan7.Size = New System.Drawing.Size(907, 509)
        Me.pan7.TabIndex = 1
        '
        'cmbPoslProc
        '
        Me.cmbPoslProc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance41.TextHAlignAsString = "Left"
        Appearance41.TextVAlignAsString = "Middle"
        Me.cmbPoslProc.Appearance = Appearance41
        Me.cmbPoslProc.AutoSize = False
        Me.cmbPoslProc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ValueListItem19.DataValue = "P1"
        ValueListItem19.DisplayText = "P1 Izdavanje računa za isporuke roba i usluga prema narudžbenicama na temelju ugo" &
    "vora"
        ValueListItem20.DataValue = "P2"
        ValueListItem20.DisplayText = "P2 Periodično izdavanje računa za isporuke roba i usluga na temelju ugovora"
        ValueListItem21.DataValue = "P3"
        ValueListItem21.DisplayText = "P3 Izdavanje računa za isporuku prema samostalnoj narudžbenici"
        ValueListItem28.DataValue = "P5"
        ValueListItem28.DisplayText = "P5 Plaćanje na licu mjesta"
        ValueListItem29.DataValue = "P7"
        ValueListItem29.DisplayText = "P7 Izdavanje računa s referencama na otpremnicu"
        ValueListItem30.DataValue = "P9"
        ValueListItem30.DisplayText = "P9 Odobrenja ili računi s negativnim iznosima, izdani zbog raznih razloga, uklju" &
    "čujući i povrat prazne ambalaže"
        ValueListItem31.DataValue = "P10"
        ValueListItem31.DisplayText = "P10 Izdavanje korektivnog računa (storniranje/ispravak računa)"
        ValueListItem32.DataValue = ""
        ValueListItem32.DisplayText = "--"
        Me.cmbPoslProc.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem28, ValueListItem29, ValueListItem30, ValueListItem31, ValueListItem32})
        Me.cmbPoslProc.Location = New System.Drawing.Point(218, 255)
        Me.cmbPoslProc.MaxLength = 50
        Me.cmbPoslProc.Name = "cmbPoslProc"
        Me.cmbPoslProc.Size = New System.Drawing.Size(673, 27)
        Me.cmbPoslProc.TabIndex = 720
        '
        'stat_PoslovniProces
        '
        Me.stat_PoslovniProces.AutoEllipsis = True
        Me.stat_PoslovniProces.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.stat_PoslovniProces.Location = New System.Drawing.Point(12, 259)
        Me.stat_PoslovniProces.Name = "stat_PoslovniProces"
        Me.stat_PoslovniProces.Size = New System.Drawing.Size(190, 30)
        Me.stat_PoslovniProces.TabIndex = 721
        Me.stat_PoslovniProces.Text = "Početna postavka za 'Poslovni proces':"
        Me.stat_PoslovniProces.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panToken
        '
        Me.panToken.Controls.Add(Me.txtFIN_ERACUN_API_TOKEN)
        Me.panToken.Controls.Add(Me.Label24)
        Me.panToken.Location = New System.Drawing.Point(9, 107)
        Me.panToken.Name = "panToken"
        Me.panToken.Size = New System.Drawing.Size(889, 72)
        Me.panToken.TabIndex = 719
        Me.panToken.Visible = False
        '
        'txtFIN_ERACUN_API_TOKEN
        '
        Me.txtFIN_ERACUN_API_TOKEN.Location = New System.Drawing.Point(135, 10)
        Me.txtFIN_ERACUN_API_TOKEN.MaxLength = 100
        Me.txtFIN_ERACUN_API_TOKEN.Name = "txtFIN_ERACUN_API_TOKEN"
        Me.txtFIN_ERACUN_API_TOKEN.Size = New System.Drawing.Size(747, 23)
        Me.txtFIN_ERACUN_API_TOKEN.TabIndex = 408
        '
        'Label24
        '
        Me.Label24.AutoEllipsis = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 21)
        Me.Label24.TabIndex = 422
        Me.Label24.Text = "API Key:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFIN_ERACUN_ASK_FOR_ATTACHMENTS
        '
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.AutoEllipsis = True
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Location = New System.Drawing.Point(2, 197)
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Margin = New System.Windows.Forms.Padding(0)
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Name = "cbFIN_ERACUN_ASK_FOR_ATTACHMENTS"
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Size = New System.Drawing.Size(896, 43)
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.TabIndex = 719
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.Text = "Upit za unos dodatnih pdf dokumenata u eRačun"
        Me.cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.UseVisualStyleBackColor = False
        '
        'panERN_PASS_VISIBLE
        '
        Me.panERN_PASS_VISIBLE.Controls.Add(Me.txtFIN_ERACUN_USERNAME)
        Me.panERN_PASS_VISIBLE.Controls.Add(Me.txtFIN_ERACUN_PASSWORD)
        Me.panERN_PASS_VISIBLE.Controls.Add(Me.Label21)
        Me.panERN_PASS_VISIBLE.Controls.Add(Me.Label22)
        Me.panERN_PASS_VISIBLE.Location = New System.Drawing.Point(9, 111)
        Me.panERN_PASS_VISIBLE.Name = "panERN_PASS_VISIBLE"
        Me.panERN_PASS_VISIBLE.Size = New System.Drawing.Size(889, 72)
        Me.panERN_PASS_VISIBLE.TabIndex = 718
        Me.panERN_PASS_VISIBLE.Visible = False
        '
        'txtFIN_ERACUN_USERNAME
        '
        Me.txtFIN_ERACUN_USERNAME.Location = New System.Drawing.Point(135, 10)
        Me.txtFIN_ERACUN_USERNAME.MaxLength = 50
        Me.txtFIN_ERACUN_USERNAME.Name = "txtFIN_ERACUN_USERNAME"
        Me.txtFIN_ERACUN_USERNAME.Size = New System.Drawing.Size(253, 23)
        Me.txtFIN_ERACUN_USERNAME.TabIndex = 408
        '
        'txtFIN_ERACUN_PASSWORD
        '
        Me.txtFIN_ERACUN_PASSWORD.Location = New System.Drawing.Point(135, 34)
        Me.txtFIN_ERACUN_PASSWORD.MaxLength = 50
        Me.txtFIN_ERACUN_PASSWORD.Name = "txtFIN_ERACUN_PASSWORD"
        Me.txtFIN_ERACUN_PASSWORD.Size = New System.Drawing.Size(253, 23)
        Me.txtFIN_ERACUN_PASSWORD.TabIndex = 409
        '
        'Label21
        '
        Me.Label21.AutoEllipsis = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 21)
        Me.Label21.TabIndex = 423
        Me.Label21.Text = "Zaporka:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoEllipsis = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(112, 21)
        Me.Label22.TabIndex = 422
        Me.Label22.Text = "Korisničko ime:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFIN_ERACUN_TYPE
        '
        Me.cmbFIN_ERACUN_TYPE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ValueListItem33.DataValue = "ValueListItem0"
        ValueListItem33.DisplayText = "--------"
        ValueListItem34.DataValue = "1"
        ValueListItem34.DisplayText = "moj-eracun.hr"
        ValueListItem35.DataValue = "2"
        ValueListItem35.DisplayText = "Pošta"
        ValueListItem36.DataValue = "3"
        ValueListItem36.DisplayText = "https://moj.super.hr"
        ValueListItem37.DataValue = "4"
        ValueListItem37.DisplayText = "IE računi d.o.o."
        ValueListItem38.DataValue = "5"
        ValueListItem38.DisplayText = "https://eracun.eposlovanje.hr"
        ValueListItem39.DataValue = "6"
        ValueListItem39.DisplayText = "https://app.zlatni-eracun.hr"
        Me.cmbFIN_ERACUN_TYPE.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem33, ValueListItem34, ValueListItem35, ValueListItem36, ValueListItem37, ValueListItem38, ValueListItem39})
        Me.cmbFIN_ERACUN_TYPE.Location = New System.Drawing.Point(144, 68)
        Me.cmbFIN_ERACUN_TYPE.MaxLength = 50
        Me.cmbFIN_ERACUN_TYPE.Name = "cmbFIN_ERACUN_TYPE"
        Me.cmbFIN_ERACUN_TYPE.Size = New System.Drawing.Size(256, 23)
        Me.cmbFIN_ERACUN_TYPE.TabIndex = 716
        '
        'Label16
        '
        Me.Label16.AutoEllipsis = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 69)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(133, 21)
        Me.Label16.TabIndex = 717
        Me.Label16.Text = "Integrator:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_FIN_ERACUN_PATH
        '
        Me.lbl_FIN_ERACUN_PATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.Black
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lbl_FIN_ERACUN_PATH.Appearance = Appearance44
        Me.lbl_FIN_ERACUN_PATH.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lbl_FIN_ERACUN_PATH.Location = New System.Drawing.Point(144, 25)
        Me.lbl_FIN_ERACUN_PATH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_FIN_ERACUN_PATH.Name = "lbl_FIN_ERACUN_PATH"
        Me.lbl_FIN_ERACUN_PATH.Size = New System.Drawing.Size(706, 30)
        Me.lbl_FIN_ERACUN_PATH.TabIndex = 695
        '
        'btn_FIN_ERACUN_PATH
        '
        Me.btn_FIN_ERACUN_PATH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        Appearance45.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btn_FIN_ERACUN_PATH.Appearance = Appearance45
        Me.btn_FIN_ERACUN_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_FIN_ERACUN_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_FIN_ERACUN_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btn_FIN_ERACUN_PATH.HotTrackAppearance = Appearance46
        Me.btn_FIN_ERACUN_PATH.Location = New System.Drawing.Point(856, 25)
        Me.btn_FIN_ERACUN_PATH.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_FIN_ERACUN_PATH.Name = "btn_FIN_ERACUN_PATH"
        Me.btn_FIN_ERACUN_PATH.Size = New System.Drawing.Size(35, 30)
        Me.btn_FIN_ERACUN_PATH.TabIndex = 693
        Me.btn_FIN_ERACUN_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_FIN_ERACUN_PATH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(132, 28)
        Me.Label19.TabIndex = 694
        Me.Label19.Text = "Staza za spremanje xml-a eRačuna:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.pan8)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(907, 509)
        '
        'pan8
        '
        Me.pan8.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan8.Controls.Add(Me.rb_mp_gui_alatna_traka)
        Me.pan8.Controls.Add(Me.rb_mp_gui_pos_touch)
        Me.pan8.Controls.Add(Me.rb_mp_gui_pos)
        Me.pan8.Controls.Add(Me.gbTouch)
        Me.pan8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan8.Location = New System.Drawing.Point(0, 0)
        Me.pan8.Name = "pan8"
        Me.pan8.Size = New System.Drawing.Size(907, 509)
        Me.pan8.TabIndex = 1
        '
        'rb_mp_gui_alatna_traka
        '
        Me.rb_mp_gui_alatna_traka.AutoSize = True
        Me.rb_mp_gui_alatna_traka.Location = New System.Drawing.Point(19, 108)
        Me.rb_mp_gui_alatna_traka.Name = "rb_mp_gui_alatna_traka"
        Me.rb_mp_gui_alatna_traka.Size = New System.Drawing.Size(221, 18)
        Me.rb_mp_gui_alatna_traka.TabIndex = 667
        Me.rb_mp_gui_alatna_traka.Text = "Maloprodaja s 'Alatnom trakom'"
        Me.rb_mp_gui_alatna_traka.UseVisualStyleBackColor = True
        '
        'rb_mp_gui_pos_touch
        '
        Me.rb_mp_gui_pos_touch.AutoSize = True
        Me.rb_mp_gui_pos_touch.Location = New System.Drawing.Point(19, 66)
        Me.rb_mp_gui_pos_touch.Name = "rb_mp_gui_pos_touch"
        Me.rb_mp_gui_pos_touch.Size = New System.Drawing.Size(184, 18)
        Me.rb_mp_gui_pos_touch.TabIndex = 666
        Me.rb_mp_gui_pos_touch.Text = "Maloprodaja - POS TOUCH"
        Me.rb_mp_gui_pos_touch.UseVisualStyleBackColor = True
        '
        'rb_mp_gui_pos
        '
        Me.rb_mp_gui_pos.AutoSize = True
        Me.rb_mp_gui_pos.Checked = True
        Me.rb_mp_gui_pos.Location = New System.Drawing.Point(19, 21)
        Me.rb_mp_gui_pos.Name = "rb_mp_gui_pos"
        Me.rb_mp_gui_pos.Size = New System.Drawing.Size(158, 18)
        Me.rb_mp_gui_pos.TabIndex = 665
        Me.rb_mp_gui_pos.TabStop = True
        Me.rb_mp_gui_pos.Text = "MALOPRODAJA - POS"
        Me.rb_mp_gui_pos.UseVisualStyleBackColor = True
        '
        'gbTouch
        '
        Me.gbTouch.Controls.Add(Me.rbHorizontal)
        Me.gbTouch.Controls.Add(Me.rbVertical)
        Me.gbTouch.Location = New System.Drawing.Point(246, 45)
        Me.gbTouch.Name = "gbTouch"
        Me.gbTouch.Size = New System.Drawing.Size(360, 50)
        Me.gbTouch.TabIndex = 663
        Me.gbTouch.TabStop = False
        Me.gbTouch.Text = "Touch postavke"
        '
        'rbHorizontal
        '
        Me.rbHorizontal.AutoSize = True
        Me.rbHorizontal.Location = New System.Drawing.Point(154, 21)
        Me.rbHorizontal.Name = "rbHorizontal"
        Me.rbHorizontal.Size = New System.Drawing.Size(152, 18)
        Me.rbHorizontal.TabIndex = 630
        Me.rbHorizontal.Text = "Horizontalni -  grupe"
        Me.rbHorizontal.UseVisualStyleBackColor = True
        '
        'rbVertical
        '
        Me.rbVertical.AutoSize = True
        Me.rbVertical.Checked = True
        Me.rbVertical.Location = New System.Drawing.Point(15, 21)
        Me.rbVertical.Name = "rbVertical"
        Me.rbVertical.Size = New System.Drawing.Size(139, 18)
        Me.rbVertical.TabIndex = 629
        Me.rbVertical.TabStop = True
        Me.rbVertical.Text = "Vertikalni  -  grupe"
        Me.rbVertical.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.DarkGray
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.ForeColor = System.Drawing.Color.Black
        Appearance47.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance47
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance48
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(812, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance49
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 1
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 546)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(911, 45)
        Me.pan2.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.DarkGray
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance50.ForeColor = System.Drawing.Color.Black
        Appearance50.Image = Global.ELTAREN.My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance50
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance51
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(712, 8)
        Me.btnOK.Name = "btnOK"
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance52
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.BackColor = System.Drawing.Color.SteelBlue
        Appearance53.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.Appearance = Appearance53
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UltraTabControl2.Location = New System.Drawing.Point(5, 5)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance57.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.SelectedTabAppearance = Appearance57
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.UltraTabControl2.Size = New System.Drawing.Size(911, 535)
        Me.UltraTabControl2.TabIndex = 10
        UltraTab7.Key = "BASE"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "RAČUN"
        UltraTab1.Key = "INTERNA"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "LISTA ARTIKALA"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "POČETNE POSTAVKE"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "OSTALO"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "PRODAJNI NALOZI - GLS"
        UltraTab5.Key = "FISKAL2_SETTINGS"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "eRačun"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Maloprodaja GUI"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab7, UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(907, 509)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(842, 204)
        '
        'UltraTabSharedControlsPage7
        '
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(842, 204)
        '
        'frm_ADMIN_LOCAL_FINANCE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(921, 596)
        Me.Controls.Add(Me.UltraTabControl2)
        Me.Controls.Add(Me.pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(363, 396)
        Me.Name = "frm_ADMIN_LOCAL_FINANCE"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalne postavke - FINANCIJE"
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        Me.pan4.PerformLayout()
        CType(Me.txtFIN_BARCODE_WEIGT_TEMPLATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFIN_ARTICAL_DETAIL_SOURCE_INDEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFIN_ARTICAL_LIST_STANJE_UPDATE_OPTION, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        CType(Me.cmbTAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppyCancel.ResumeLayout(False)
        CType(Me.cmbArticleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAeticleMjera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocetnaPretragaArtikala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.pan5.PerformLayout()
        CType(Me.neNumberCopyMonri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neNumberCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neEUR_Default, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.pan6.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.pan7.ResumeLayout(False)
        Me.pan7.PerformLayout()
        CType(Me.cmbPoslProc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panToken.ResumeLayout(False)
        Me.panToken.PerformLayout()
        CType(Me.txtFIN_ERACUN_API_TOKEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panERN_PASS_VISIBLE.ResumeLayout(False)
        Me.panERN_PASS_VISIBLE.PerformLayout()
        CType(Me.txtFIN_ERACUN_USERNAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFIN_ERACUN_PASSWORD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFIN_ERACUN_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.pan8.ResumeLayout(False)
        Me.pan8.PerformLayout()
        Me.gbTouch.ResumeLayout(False)
        Me.gbTouch.PerformLayout()
        Me.pan2.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frm_ADMIN_SYSTEM_FINANCE_orig
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppy"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.panPonude = New System.Windows.Forms.Panel() With {.Name = "panPonude"}
        Me.panRacuni = New System.Windows.Forms.Panel() With {.Name = "panRacuni"}
        Me.panSO = New System.Windows.Forms.Panel() With {.Name = "panSO"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.panStaze = New System.Windows.Forms.Panel() With {.Name = "panStaze"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btn_FIN_BillPath = New Infragistics.Win.Misc.UltraButton() With {.Name = "btn_FIN_BillPath", .Text = "FIN BillPath", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListBillType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListBillType", .Text = "ListBillType", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btn_FIN_OfferPath = New Infragistics.Win.Misc.UltraButton() With {.Name = "btn_FIN_OfferPath", .Text = "FIN OfferPath", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSkladistaVP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSkladistaVP", .Text = "ListSkladistaVP", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFIN_SO_DOC_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFIN_SO_DOC_PATH", .Text = "FIN SO DOC PATH", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFIN_ARTICALS_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFIN_ARTICALS_PATH", .Text = "FIN ARTICALS PATH", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFIN_URA_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFIN_URA_PATH", .Text = "FIN URA PATH", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_PriceChange = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_PriceChange", .Text = "FIN PriceChange", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.numBillValuta = New System.Windows.Forms.NumericUpDown() With {.Name = "numBillValuta", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_ALLOW_OFFER_CHANGE = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_ALLOW_OFFER_CHANGE", .Text = "FIN ALLOW OFFER CHANGE", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_HAVE_SELLER_ORDERS = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_HAVE_SELLER_ORDERS", .Text = "FIN HAVE SELLER ORDERS", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_HAVE_RACUN_OTPREMNICA = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_HAVE_RACUN_OTPREMNICA", .Text = "FIN HAVE RACUN OTPREMNICA", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIspisSifre_RN = New System.Windows.Forms.CheckBox() With {.Name = "cbIspisSifre_RN", .Text = "IspisSifre RN", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_IS_IN_PDV = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_IS_IN_PDV", .Text = "FIN IS IN PDV", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_PRINT_OFFER_USER_CREATED = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_PRINT_OFFER_USER_CREATED", .Text = "FIN PRINT OFFER USER CREATED", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_ALLOW_SO_DELETE = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_ALLOW_SO_DELETE", .Text = "FIN ALLOW SO DELETE", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label32 = New System.Windows.Forms.Label() With {.Name = "Label32", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbAutoBlagajna = New System.Windows.Forms.CheckBox() With {.Name = "cbAutoBlagajna", .Text = "AutoBlagajna", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label33 = New System.Windows.Forms.Label() With {.Name = "Label33", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_ARTICLI_STANJE = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_ARTICLI_STANJE", .Text = "FIN ARTICLI STANJE", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTAX = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTAX", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbNivoCijena = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbNivoCijena", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_BILL_COMPANY_MANDATORY = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_BILL_COMPANY_MANDATORY", .Text = "FIN BILL COMPANY MANDATORY", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label34 = New System.Windows.Forms.Label() With {.Name = "Label34", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_SO_LABEL_CHANGE = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_SO_LABEL_CHANGE", .Text = "FIN SO LABEL CHANGE", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24", .Text = "", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_AUTO_RABAT = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_AUTO_RABAT", .Text = "FIN AUTO RABAT", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label35 = New System.Windows.Forms.Label() With {.Name = "Label35", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label36 = New System.Windows.Forms.Label() With {.Name = "Label36", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSkladisteVP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladisteVP", .Text = "SkladisteVP", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_BILL_COMPANY_CHECK = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_BILL_COMPANY_CHECK", .Text = "FIN BILL COMPANY CHECK", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_STOP_TRANSACTION_WITHOUT_DELAY = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_STOP_TRANSACTION_WITHOUT_DELAY", .Text = "FIN STOP TRANSACTION WITHOUT DELAY", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_FIN_OfferPath = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_FIN_OfferPath", .Text = "FIN OfferPath", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_SO_DOC_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_SO_DOC_PATH", .Text = "FIN SO DOC PATH", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_ARTICALS_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_ARTICALS_PATH", .Text = "FIN ARTICALS PATH", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_URA_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_URA_PATH", .Text = "FIN URA PATH", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_FIN_BillPath = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_FIN_BillPath", .Text = "FIN BillPath", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBillType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBillType", .Text = "BillType", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_FISKAL_ACTIVE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_FISKAL_ACTIVE", .Text = "FIN FISKAL ACTIVE", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_ALLOW_OFFER_CHANGE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_ALLOW_OFFER_CHANGE", .Text = "FIN ALLOW OFFER CHANGE", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_PRINT_OFFER_USER_CREATED = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_PRINT_OFFER_USER_CREATED", .Text = "FIN PRINT OFFER USER CREATED", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_PriceChange = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_PriceChange", .Text = "FIN PriceChange", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblAutoBlagajna = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAutoBlagajna", .Text = "AutoBlagajna", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_STOP_TRANSACTION_WITHOUT_DELAY = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_STOP_TRANSACTION_WITHOUT_DELAY", .Text = "FIN STOP TRANSACTION WITHOUT DELAY", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_BILL_COMPANY_MANDATORY = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_BILL_COMPANY_MANDATORY", .Text = "FIN BILL COMPANY MANDATORY", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_HAVE_RACUN_OTPREMNICA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_HAVE_RACUN_OTPREMNICA", .Text = "FIN HAVE RACUN OTPREMNICA", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_IS_IN_PDV = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_IS_IN_PDV", .Text = "FIN IS IN PDV", .Location = New System.Drawing.Point(8, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblIspisSifre_RN = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIspisSifre_RN", .Text = "IspisSifre RN", .Location = New System.Drawing.Point(188, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_AUTO_RABAT = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_AUTO_RABAT", .Text = "FIN AUTO RABAT", .Location = New System.Drawing.Point(368, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_BILL_COMPANY_CHECK = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_BILL_COMPANY_CHECK", .Text = "FIN BILL COMPANY CHECK", .Location = New System.Drawing.Point(548, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_ARTICLI_STANJE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_ARTICLI_STANJE", .Text = "FIN ARTICLI STANJE", .Location = New System.Drawing.Point(8, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_HAVE_SELLER_ORDERS = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_HAVE_SELLER_ORDERS", .Text = "FIN HAVE SELLER ORDERS", .Location = New System.Drawing.Point(188, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_ALLOW_SO_DELETE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_ALLOW_SO_DELETE", .Text = "FIN ALLOW SO DELETE", .Location = New System.Drawing.Point(368, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_SO_LABEL_CHANGE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_SO_LABEL_CHANGE", .Text = "FIN SO LABEL CHANGE", .Location = New System.Drawing.Point(548, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_FOOL_EUR_BILL = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_FOOL_EUR_BILL", .Text = "FIN FOOL EUR BILL", .Location = New System.Drawing.Point(188, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_FOOL_EUR_BILL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_FOOL_EUR_BILL", .Text = "FIN FOOL EUR BILL", .Location = New System.Drawing.Point(368, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(548, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_CHECK_STANJE_VP = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_CHECK_STANJE_VP", .Text = "FIN CHECK STANJE VP", .Location = New System.Drawing.Point(8, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_CHECK_STANJE_VP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_CHECK_STANJE_VP", .Text = "FIN CHECK STANJE VP", .Location = New System.Drawing.Point(188, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(548, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_HAVE_CJENICI = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_HAVE_CJENICI", .Text = "FIN HAVE CJENICI", .Location = New System.Drawing.Point(8, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_AUTO_RABAT_INFO = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_AUTO_RABAT_INFO", .Text = "FIN AUTO RABAT INFO", .Location = New System.Drawing.Point(188, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(368, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_AUTO_RABAT_INFO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_AUTO_RABAT_INFO", .Text = "FIN AUTO RABAT INFO", .Location = New System.Drawing.Point(548, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_AUTO_DEBT_ON_BILL = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_AUTO_DEBT_ON_BILL", .Text = "FIN AUTO DEBT ON BILL", .Location = New System.Drawing.Point(8, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(188, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_AUTO_DEBT_ON_BILL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_AUTO_DEBT_ON_BILL", .Text = "FIN AUTO DEBT ON BILL", .Location = New System.Drawing.Point(368, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(548, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_SO_CHECK_DOST_FACT = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_SO_CHECK_DOST_FACT", .Text = "FIN SO CHECK DOST FACT", .Location = New System.Drawing.Point(8, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_SO_CHECK_DOST_FACT = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_SO_CHECK_DOST_FACT", .Text = "FIN SO CHECK DOST FACT", .Location = New System.Drawing.Point(188, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE", .Text = "FIN AUTO RABAT OTPREMNICE FACTURE", .Location = New System.Drawing.Point(368, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(548, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE", .Text = "FIN AUTO RABAT OTPREMNICE FACTURE", .Location = New System.Drawing.Point(8, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_IS_OBRACUN_PO_NAPLATI = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_IS_OBRACUN_PO_NAPLATI", .Text = "FIN IS OBRACUN PO NAPLATI", .Location = New System.Drawing.Point(188, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26", .Text = "", .Location = New System.Drawing.Point(368, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_IS_OBRACUN_PO_NAPLATI = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFIN_IS_OBRACUN_PO_NAPLATI", .Text = "FIN IS OBRACUN PO NAPLATI", .Location = New System.Drawing.Point(548, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIspisSifre_PON = New System.Windows.Forms.CheckBox() With {.Name = "cbIspisSifre_PON", .Text = "IspisSifre PON", .Location = New System.Drawing.Point(8, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.Label27 = New System.Windows.Forms.Label() With {.Name = "Label27", .Text = "", .Location = New System.Drawing.Point(188, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.lblIspisSifre_PON = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIspisSifre_PON", .Text = "IspisSifre PON", .Location = New System.Drawing.Point(368, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.Label11, Me.Label17, Me.cbFIN_PriceChange, Me.Label19, Me.numBillValuta, Me.cbFIN_ALLOW_OFFER_CHANGE, Me.Label1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbFIN_HAVE_SELLER_ORDERS, Me.Label6, Me.cbFIN_HAVE_RACUN_OTPREMNICA, Me.Label8, Me.cbIspisSifre_RN, Me.Label9, Me.cbFIN_IS_IN_PDV, Me.Label29})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbFIN_PRINT_OFFER_USER_CREATED, Me.Label7, Me.cbFIN_ALLOW_SO_DELETE, Me.Label10, Me.Label31, Me.Label30, Me.Label32, Me.cbAutoBlagajna})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label33, Me.cbFIN_ARTICLI_STANJE, Me.cmbTAX, Me.Label5, Me.cmbNivoCijena, Me.Label16, Me.cbFIN_BILL_COMPANY_MANDATORY, Me.Label34})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbFIN_SO_LABEL_CHANGE, Me.Label24, Me.cbFIN_AUTO_RABAT, Me.Label35, Me.Label36, Me.lblSkladisteVP, Me.Label12, Me.cbFIN_BILL_COMPANY_CHECK})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label13, Me.Label3, Me.Label2, Me.cbFIN_STOP_TRANSACTION_WITHOUT_DELAY, Me.Label18, Me.lblTitle1, Me.lbl_FIN_OfferPath, Me.lblFIN_SO_DOC_PATH})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFIN_ARTICALS_PATH, Me.lblFIN_URA_PATH, Me.lbl_FIN_BillPath, Me.lblBillType, Me.lblFIN_FISKAL_ACTIVE, Me.lblFIN_ALLOW_OFFER_CHANGE, Me.lblFIN_PRINT_OFFER_USER_CREATED, Me.lblFIN_PriceChange})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblAutoBlagajna, Me.lblFIN_STOP_TRANSACTION_WITHOUT_DELAY, Me.lblFIN_BILL_COMPANY_MANDATORY, Me.lblFIN_HAVE_RACUN_OTPREMNICA, Me.lblFIN_IS_IN_PDV, Me.lblIspisSifre_RN, Me.lblFIN_AUTO_RABAT, Me.lblFIN_BILL_COMPANY_CHECK})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFIN_ARTICLI_STANJE, Me.lblFIN_HAVE_SELLER_ORDERS, Me.lblFIN_ALLOW_SO_DELETE, Me.lblFIN_SO_LABEL_CHANGE, Me.Label14, Me.cbFIN_FOOL_EUR_BILL, Me.lblFIN_FOOL_EUR_BILL, Me.Label15})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbFIN_CHECK_STANJE_VP, Me.lblFIN_CHECK_STANJE_VP, Me.lblTitle2, Me.Label21, Me.lblFIN_HAVE_CJENICI, Me.cbFIN_AUTO_RABAT_INFO, Me.Label20, Me.lblFIN_AUTO_RABAT_INFO})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbFIN_AUTO_DEBT_ON_BILL, Me.Label22, Me.lblFIN_AUTO_DEBT_ON_BILL, Me.Label23, Me.cbFIN_SO_CHECK_DOST_FACT, Me.lblFIN_SO_CHECK_DOST_FACT, Me.cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE, Me.Label25})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE, Me.cbFIN_IS_OBRACUN_PO_NAPLATI, Me.Label26, Me.lblFIN_IS_OBRACUN_PO_NAPLATI, Me.cbIspisSifre_PON, Me.Label27, Me.lblIspisSifre_PON})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btn_FIN_BillPath, Me.btnListBillType, Me.btn_FIN_OfferPath, Me.btnListSkladistaVP})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFIN_SO_DOC_PATH, Me.btnFIN_ARTICALS_PATH, Me.btnFIN_URA_PATH})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabControl1, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.UltraTabPageControl2, Me.UltraTabPageControl3, Me.pan2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPonude, Me.panRacuni, Me.panSO, Me.UltraTabPageControl1, Me.panStaze})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_ADMIN_SYSTEM_FINANCE_orig"
    End Sub

End Class

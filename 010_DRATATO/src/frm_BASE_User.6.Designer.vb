Partial Class frm_BASE_User
    Inherits System.Windows.Forms.Form

    ' The layout of this card was not kept: the controls are created here in a plain grid,
    ' fields in the main panel, buttons in the bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1"}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.Pan5 = New System.Windows.Forms.Panel() With {.Name = "Pan5"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.Pan4 = New System.Windows.Forms.Panel() With {.Name = "Pan4"}
        Me.pan6 = New System.Windows.Forms.Panel() With {.Name = "pan6"}
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl5"}
        Me.pan7 = New System.Windows.Forms.Panel() With {.Name = "pan7"}
        Me.gbOcjene = New System.Windows.Forms.GroupBox() With {.Name = "gbOcjene"}
        Me.Panel2 = New System.Windows.Forms.Panel() With {.Name = "Panel2"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.Panel6 = New System.Windows.Forms.Panel() With {.Name = "Panel6"}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "ShowLocation", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOrganizationUnits = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrganizationUnits", .Text = "ListOrganizationUnits", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOcupation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOcupation", .Text = "ListOcupation", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPay", .Text = "Pay", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Conrespondation", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEvidencije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEvidencije", .Text = "Evidencije", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGrupe", .Text = "Grupe", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbActivity = New System.Windows.Forms.CheckBox() With {.Name = "cbActivity", .Text = "Activity", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUSR_IS_EMPLOYEE = New System.Windows.Forms.CheckBox() With {.Name = "cbUSR_IS_EMPLOYEE", .Text = "USR IS EMPLOYEE", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail2", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTelPrvate = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelPrvate", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTelBuss = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelBuss", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMob = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMob", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSifra = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSifra", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPassword", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUserName", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOznaka = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOznaka", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSurname = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSurname", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "Mail", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail2", .Text = "Mail2", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUSR_IS_EMPLOYEE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUSR_IS_EMPLOYEE", .Text = "USR IS EMPLOYEE", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblActivity = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblActivity", .Text = "Activity", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOrganizationUnit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrganizationUnit", .Text = "OrganizationUnit", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOcupation = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOcupation", .Text = "Ocupation", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSelectAll = New System.Windows.Forms.CheckBox() With {.Name = "cbSelectAll", .Text = "SelectAll", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUSR_SHOW_IN_REZERVACIJE_MODUL = New System.Windows.Forms.CheckBox() With {.Name = "cbUSR_SHOW_IN_REZERVACIJE_MODUL", .Text = "USR SHOW IN REZERVACIJE MODUL", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUSR_SHOW_IN_REZERVACIJE_MODUL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUSR_SHOW_IN_REZERVACIJE_MODUL", .Text = "USR SHOW IN REZERVACIJE MODUL", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.txtLicenca = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtLicenca", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24", .Text = "", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSpecijalizacija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSpecijalizacija", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTitula = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTitula", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26", .Text = "", .Location = New System.Drawing.Point(8, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTitula_SUFIX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTitula_SUFIX", .Location = New System.Drawing.Point(188, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.Label34 = New System.Windows.Forms.Label() With {.Name = "Label34", .Text = "", .Location = New System.Drawing.Point(368, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.Label35 = New System.Windows.Forms.Label() With {.Name = "Label35", .Text = "", .Location = New System.Drawing.Point(548, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.Label36 = New System.Windows.Forms.Label() With {.Name = "Label36", .Text = "", .Location = New System.Drawing.Point(8, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label37 = New System.Windows.Forms.Label() With {.Name = "Label37", .Text = "", .Location = New System.Drawing.Point(188, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label40 = New System.Windows.Forms.Label() With {.Name = "Label40", .Text = "", .Location = New System.Drawing.Point(368, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label41 = New System.Windows.Forms.Label() With {.Name = "Label41", .Text = "", .Location = New System.Drawing.Point(548, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label42 = New System.Windows.Forms.Label() With {.Name = "Label42", .Text = "", .Location = New System.Drawing.Point(8, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_SOFTVARE = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_SOFTVARE", .Location = New System.Drawing.Point(188, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.Label43 = New System.Windows.Forms.Label() With {.Name = "Label43", .Text = "", .Location = New System.Drawing.Point(368, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_USM = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_USM", .Location = New System.Drawing.Point(548, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUSR_TRAN_IZJAVA = New System.Windows.Forms.CheckBox() With {.Name = "cbUSR_TRAN_IZJAVA", .Text = "USR TRAN IZJAVA", .Location = New System.Drawing.Point(8, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_SPEC = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_SPEC", .Location = New System.Drawing.Point(188, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_PRICE_OBRACUN = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_PRICE_OBRACUN", .Location = New System.Drawing.Point(368, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_SUD = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_SUD", .Location = New System.Drawing.Point(548, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_LAN_TUMAC = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_LAN_TUMAC", .Location = New System.Drawing.Point(8, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUSR_TRAN_LAN_PREV = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUSR_TRAN_LAN_PREV", .Location = New System.Drawing.Point(188, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUSR_TRAN_IZJAVA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUSR_TRAN_IZJAVA", .Text = "USR TRAN IZJAVA", .Location = New System.Drawing.Point(368, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_FORMATIRANJE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_FORMATIRANJE", .Location = New System.Drawing.Point(548, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.Label38 = New System.Windows.Forms.Label() With {.Name = "Label38", .Text = "", .Location = New System.Drawing.Point(8, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_KVALITETA = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_KVALITETA", .Location = New System.Drawing.Point(188, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.Label39 = New System.Windows.Forms.Label() With {.Name = "Label39", .Text = "", .Location = New System.Drawing.Point(368, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_POUZDANOST = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_POUZDANOST", .Location = New System.Drawing.Point(548, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.Label44 = New System.Windows.Forms.Label() With {.Name = "Label44", .Text = "", .Location = New System.Drawing.Point(8, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_TOCNOST = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_TOCNOST", .Location = New System.Drawing.Point(188, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.Label45 = New System.Windows.Forms.Label() With {.Name = "Label45", .Text = "", .Location = New System.Drawing.Point(368, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_PRICE_LEK_OV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_PRICE_LEK_OV", .Location = New System.Drawing.Point(548, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.Label32 = New System.Windows.Forms.Label() With {.Name = "Label32", .Text = "", .Location = New System.Drawing.Point(8, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_PRICE_LEK = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_PRICE_LEK", .Location = New System.Drawing.Point(188, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.Label27 = New System.Windows.Forms.Label() With {.Name = "Label27", .Text = "", .Location = New System.Drawing.Point(368, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_PRICE_USM = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_PRICE_USM", .Location = New System.Drawing.Point(548, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.Label28 = New System.Windows.Forms.Label() With {.Name = "Label28", .Text = "", .Location = New System.Drawing.Point(8, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_PRICE_OV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_PRICE_OV", .Location = New System.Drawing.Point(188, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30", .Text = "", .Location = New System.Drawing.Point(368, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.neUSR_TRAN_PRICE_BASE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neUSR_TRAN_PRICE_BASE", .Location = New System.Drawing.Point(548, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31", .Text = "", .Location = New System.Drawing.Point(8, 680), .Size = New System.Drawing.Size(174, 24)}
        Me.grdRights = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdRights", .Location = New System.Drawing.Point(8, 714), .Size = New System.Drawing.Size(360, 200)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label19, Me.Label3, Me.Label4, Me.Label5, Me.Label7, Me.Label6, Me.Label10, Me.Label9})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.Label13, Me.Label16, Me.lblTitle1, Me.lblTitle, Me.Label18, Me.Label17, Me.Label1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.Label8, Me.cbActivity, Me.Label29, Me.cbUSR_IS_EMPLOYEE, Me.Label20, Me.txtStreet, Me.txtMail2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtMail, Me.txtFAX, Me.txtTelPrvate, Me.txtTelBuss, Me.txtMob, Me.txtSifra, Me.txtPassword, Me.txtUserName})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtOIB, Me.txtOznaka, Me.txtSurname, Me.txtName, Me.txtDescription, Me.Label21, Me.Label22, Me.cmbTown})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbZIP, Me.cmbState, Me.Label23, Me.lblMail, Me.lblMail2, Me.lblUSR_IS_EMPLOYEE, Me.lblActivity, Me.lblOrganizationUnit})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOcupation, Me.cbSelectAll, Me.Label11, Me.cbUSR_SHOW_IN_REZERVACIJE_MODUL, Me.lblUSR_SHOW_IN_REZERVACIJE_MODUL, Me.Label12, Me.Label25, Me.txtLicenca})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label24, Me.txtSpecijalizacija, Me.Label15, Me.txtTitula, Me.Label26, Me.txtTitula_SUFIX, Me.Label34, Me.Label35})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label36, Me.Label37, Me.Label40, Me.Label41, Me.Label42, Me.txtUSR_TRAN_SOFTVARE, Me.Label43, Me.txtUSR_TRAN_USM})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbUSR_TRAN_IZJAVA, Me.txtUSR_TRAN_SPEC, Me.txtUSR_TRAN_PRICE_OBRACUN, Me.txtUSR_TRAN_SUD, Me.txtUSR_TRAN_LAN_TUMAC, Me.txtUSR_TRAN_LAN_PREV, Me.lblUSR_TRAN_IZJAVA, Me.neUSR_TRAN_FORMATIRANJE})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label38, Me.neUSR_TRAN_KVALITETA, Me.Label39, Me.neUSR_TRAN_POUZDANOST, Me.Label44, Me.neUSR_TRAN_TOCNOST, Me.Label45, Me.neUSR_TRAN_PRICE_LEK_OV})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label32, Me.neUSR_TRAN_PRICE_LEK, Me.Label27, Me.neUSR_TRAN_PRICE_USM, Me.Label28, Me.neUSR_TRAN_PRICE_OV, Me.Label30, Me.neUSR_TRAN_PRICE_BASE})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label31, Me.grdRights})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnShowLocation, Me.btnSave, Me.btnClose, Me.btnCancel, Me.btnEdit, Me.btnListOrganizationUnits, Me.btnListOcupation, Me.btnPay})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnConrespondation, Me.btnEvidencije, Me.btnDokumenti, Me.btnGrupe})
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 76
        Me.Controls.Add(Me.pan3)
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "PREVOD", .Text = "PREVOD"}})
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_User"
    End Sub

End Class

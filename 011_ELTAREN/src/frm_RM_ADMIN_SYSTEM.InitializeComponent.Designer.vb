Partial Class frm_RM_ADMIN_SYSTEM
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.pabT1 = New System.Windows.Forms.Panel() With {.Name = "pabT1"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.pabT2 = New System.Windows.Forms.Panel() With {.Name = "pabT2"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.pabT3 = New System.Windows.Forms.Panel() With {.Name = "pabT3"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSkladistaRobno = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSkladistaRobno", .Text = "ListSkladistaRobno", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListFactureStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListFactureStatus", .Text = "ListFactureStatus", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnTemplateNarDob = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTemplateNarDob", .Text = "TemplateNarDob", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA", .Text = "ListSER SKLAD ID TRANZIT PROIZVODNJA", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSER_SKLAD_ID_REPRO_MATERIAL = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_REPRO_MATERIAL", .Text = "ListSER SKLAD ID REPRO MATERIAL", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSER_SKLAD_ID_GOTOVI_PROIZVODI = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_GOTOVI_PROIZVODI", .Text = "ListSER SKLAD ID GOTOVI PROIZVODI", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSER_SKLAD_ID_KOMISIJA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_KOMISIJA", .Text = "ListSER SKLAD ID KOMISIJA", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSP_DOCUMENT_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSP_DOCUMENT_PATH", .Text = "SP DOCUMENT PATH", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.dtSER_DATE_IZD_REPRO = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtSER_DATE_IZD_REPRO", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDefaultVELEPRODAJA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDefaultVELEPRODAJA", .Text = "DefaultVELEPRODAJA", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_PRICE_JED_PRODAJNI_CHANGE = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_PRICE_JED_PRODAJNI_CHANGE", .Text = "SP PRICE JED PRODAJNI CHANGE", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_PRICE_JED_PRODAJNI_CHANGE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_PRICE_JED_PRODAJNI_CHANGE", .Text = "SP PRICE JED PRODAJNI CHANGE", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_CHECK_AVAILABILITY = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_CHECK_AVAILABILITY", .Text = "SP CHECK AVAILABILITY", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_CHECK_AVAILABILITY = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_CHECK_AVAILABILITY", .Text = "SP CHECK AVAILABILITY", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus_ND = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus_ND", .Text = "Status ND", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL", .Text = "SP SET PRM MS TIME BEFORE FIRST BILL", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL", .Text = "SP SET PRM MS TIME BEFORE FIRST BILL", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_RECALCULATE_NC_FROM_TOTAL = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_RECALCULATE_NC_FROM_TOTAL", .Text = "SP RECALCULATE NC FROM TOTAL", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_RECALCULATE_NC_FROM_TOTAL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_RECALCULATE_NC_FROM_TOTAL", .Text = "SP RECALCULATE NC FROM TOTAL", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA", .Text = "SP HAVE PICTURE IN PURCHASE ORDER STAVKA", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA", .Text = "SP HAVE PICTURE IN PURCHASE ORDER STAVKA", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_IMPORT_MPC_PRIMKA = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_IMPORT_MPC_PRIMKA", .Text = "SP IMPORT MPC PRIMKA", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_IMPORT_MPC_PRIMKA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_IMPORT_MPC_PRIMKA", .Text = "SP IMPORT MPC PRIMKA", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTemplateNarDob = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTemplateNarDob", .Text = "TemplateNarDob", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA", .Text = "SER SKLAD ID TRANZIT PROIZVODNJA", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSER_SKLAD_ID_REPRO_MATERIAL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_REPRO_MATERIAL", .Text = "SER SKLAD ID REPRO MATERIAL", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSER_SKLAD_ID_GOTOVI_PROIZVODI = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_GOTOVI_PROIZVODI", .Text = "SER SKLAD ID GOTOVI PROIZVODI", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSP_ODJAVA_WITH_DISCOUNT = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_ODJAVA_WITH_DISCOUNT", .Text = "SP ODJAVA WITH DISCOUNT", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_ODJAVA_WITH_DISCOUNT = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_ODJAVA_WITH_DISCOUNT", .Text = "SP ODJAVA WITH DISCOUNT", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSER_SKLAD_ID_KOMISIJA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_KOMISIJA", .Text = "SER SKLAD ID KOMISIJA", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_PRINT_OTPREMNICA_PRICE = New System.Windows.Forms.CheckBox() With {.Name = "cb_PRINT_OTPREMNICA_PRICE", .Text = "PRINT OTPREMNICA PRICE", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_PRINT_OTPREMNICA_PRICE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_PRINT_OTPREMNICA_PRICE", .Text = "PRINT OTPREMNICA PRICE", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPC_IN_OTPREMNICA_MANDATOTY = New System.Windows.Forms.CheckBox() With {.Name = "cbPC_IN_OTPREMNICA_MANDATOTY", .Text = "PC IN OTPREMNICA MANDATOTY", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPC_IN_OTPREMNICA_MANDATOTY = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPC_IN_OTPREMNICA_MANDATOTY", .Text = "PC IN OTPREMNICA MANDATOTY", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSP_DOCUMENT_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_DOCUMENT_PATH", .Text = "SP DOCUMENT PATH", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIspisSifre = New System.Windows.Forms.CheckBox() With {.Name = "cbIspisSifre", .Text = "IspisSifre", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblIspisSifre = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIspisSifre", .Text = "IspisSifre", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtSER_DATE_IZD_REPRO, Me.Label5, Me.lblDefaultVELEPRODAJA, Me.cbSP_PRICE_JED_PRODAJNI_CHANGE, Me.Label6, Me.lblSP_PRICE_JED_PRODAJNI_CHANGE, Me.cbSP_CHECK_AVAILABILITY, Me.Label2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSP_CHECK_AVAILABILITY, Me.Label3, Me.lblStatus_ND, Me.cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL, Me.Label4, Me.lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL, Me.cbSP_RECALCULATE_NC_FROM_TOTAL, Me.Label7})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSP_RECALCULATE_NC_FROM_TOTAL, Me.cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA, Me.Label8, Me.lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA, Me.cbSP_IMPORT_MPC_PRIMKA, Me.Label9, Me.lblSP_IMPORT_MPC_PRIMKA, Me.lblTemplateNarDob})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.Label13, Me.lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA, Me.Label12, Me.lblSER_SKLAD_ID_REPRO_MATERIAL, Me.Label11, Me.lblSER_SKLAD_ID_GOTOVI_PROIZVODI, Me.Label1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbSP_ODJAVA_WITH_DISCOUNT, Me.lblSP_ODJAVA_WITH_DISCOUNT, Me.Label14, Me.lblSER_SKLAD_ID_KOMISIJA, Me.Label15, Me.cb_PRINT_OTPREMNICA_PRICE, Me.Label16, Me.lbl_PRINT_OTPREMNICA_PRICE})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbPC_IN_OTPREMNICA_MANDATOTY, Me.Label17, Me.lblPC_IN_OTPREMNICA_MANDATOTY, Me.lblSP_DOCUMENT_PATH, Me.Label18, Me.cbIspisSifre, Me.Label19, Me.lblIspisSifre})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnListSkladistaRobno, Me.btnListFactureStatus, Me.btnTemplateNarDob, Me.btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListSER_SKLAD_ID_REPRO_MATERIAL, Me.btnListSER_SKLAD_ID_GOTOVI_PROIZVODI, Me.btnListSER_SKLAD_ID_KOMISIJA, Me.btnSP_DOCUMENT_PATH})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.pabT1, Me.UltraTabPageControl2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pabT2, Me.UltraTabPageControl1, Me.pabT3})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 440)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_ADMIN_SYSTEM"
    End Sub

End Class

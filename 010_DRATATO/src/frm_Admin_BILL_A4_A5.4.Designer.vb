Partial Class frm_Admin_BILL_A4_A5
    Inherits System.Windows.Forms.Form

    ' The layout of this card was not kept: the controls are created here in a plain grid,
    ' fields in the main panel, buttons in the bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.GroupBox2 = New GroupBox() With {.Name = "GroupBox2"}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1"}
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl3"}
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage4"}
        Me.UltraTabSharedControlsPage8 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage8"}
        Me.UltraTabSharedControlsPage9 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage9"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl5"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.btnTemplateVP_EUR = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTemplateVP_EUR", .Text = "TemplateVP EUR", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageDelete", .Text = "ImageDelete", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageADD = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageADD", .Text = "ImageADD", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnColorDialogOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColorDialogOK", .Text = "ColorDialogOK", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnTemplateMP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTemplateMP", .Text = "TemplateMP", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnTemplateVP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTemplateVP", .Text = "TemplateVP", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnTEMPLATE_AVANS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTEMPLATE_AVANS", .Text = "TEMPLATE AVANS", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFIN_BILL_DESCRIPTION_EUR = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFIN_BILL_DESCRIPTION_EUR", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL = New System.Windows.Forms.Label() With {.Name = "lbl_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL", .Text = "FIN USE NO RABAT TAMPLATE FOR VP OFF BILL", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.rbDesno = New RadioButton() With {.Name = "rbDesno", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.rbLeft = New RadioButton() With {.Name = "rbLeft", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30", .Text = "", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox11 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox11", .Text = "CheckBox11", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24", .Text = "", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox12 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox12", .Text = "CheckBox12", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox14 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox14", .Text = "CheckBox14", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label27 = New System.Windows.Forms.Label() With {.Name = "Label27", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox15 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox15", .Text = "CheckBox15", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "UltraTextEditor1", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_FIN_SHOW_ON_BILL_BARCOD = New System.Windows.Forms.Label() With {.Name = "lbl_FIN_SHOW_ON_BILL_BARCOD", .Text = "FIN SHOW ON BILL BARCOD", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA = New System.Windows.Forms.Label() With {.Name = "lbl_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA", .Text = "FIN SHOW ON BILL OZNAKA DOBAVLJACA", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_PODRUZNICA_PRINT = New System.Windows.Forms.Label() With {.Name = "lblFIN_PODRUZNICA_PRINT", .Text = "FIN PODRUZNICA PRINT", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox() With {.Name = "PictureBoxMAIN", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle6 = New System.Windows.Forms.Label() With {.Name = "lblTitle6", .Text = "Title6", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtCompanyHeader = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtCompanyHeader", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFIN_BILL_DESCRIPTION = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFIN_BILL_DESCRIPTION", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtCompanyFooter = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtCompanyFooter", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_ALLOW_PRINT_CONTACT_BILL = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_ALLOW_PRINT_CONTACT_BILL", .Text = "FIN ALLOW PRINT CONTACT BILL", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_ALLOW_PRINT_CONTACT_BILL = New System.Windows.Forms.Label() With {.Name = "lblFIN_ALLOW_PRINT_CONTACT_BILL", .Text = "FIN ALLOW PRINT CONTACT BILL", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cbLogoPrint = New System.Windows.Forms.CheckBox() With {.Name = "cbLogoPrint", .Text = "LogoPrint", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label28 = New System.Windows.Forms.Label() With {.Name = "Label28", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblLogoPrint = New System.Windows.Forms.Label() With {.Name = "lblLogoPrint", .Text = "LogoPrint", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.cbBarkodPrint = New System.Windows.Forms.CheckBox() With {.Name = "cbBarkodPrint", .Text = "BarkodPrint", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBarkodPrint = New System.Windows.Forms.Label() With {.Name = "lblBarkodPrint", .Text = "BarkodPrint", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblColorZaglavlje = New System.Windows.Forms.Label() With {.Name = "lblColorZaglavlje", .Text = "ColorZaglavlje", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_BILL_PRINT_BILL_TYPE = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_BILL_PRINT_BILL_TYPE", .Text = "FIN BILL PRINT BILL TYPE", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_BILL_PRINT_BILL_TYPE = New System.Windows.Forms.Label() With {.Name = "lblFIN_BILL_PRINT_BILL_TYPE", .Text = "FIN BILL PRINT BILL TYPE", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_BILL_PRINT_BILL_LOCATION = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_BILL_PRINT_BILL_LOCATION", .Text = "FIN BILL PRINT BILL LOCATION", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFIN_BILL_PRINT_BILL_LOCATION = New System.Windows.Forms.Label() With {.Name = "lblFIN_BILL_PRINT_BILL_LOCATION", .Text = "FIN BILL PRINT BILL LOCATION", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_ISPIS_PREUZEO = New System.Windows.Forms.CheckBox() With {.Name = "cb_ISPIS_PREUZEO", .Text = "ISPIS PREUZEO", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_ISPIS_PREUZEO = New System.Windows.Forms.Label() With {.Name = "lbl_ISPIS_PREUZEO", .Text = "ISPIS PREUZEO", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_COPPY_DISPLAY = New System.Windows.Forms.CheckBox() With {.Name = "cb_COPPY_DISPLAY", .Text = "COPPY DISPLAY", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_COPPY_DISPLAY = New System.Windows.Forms.Label() With {.Name = "lbl_COPPY_DISPLAY", .Text = "COPPY DISPLAY", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTemplateBill_VP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTemplateBill_VP", .Text = "TemplateBill VP", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTemplateBill_MP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTemplateBill_MP", .Text = "TemplateBill MP", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_FIN_PRINT_CONTACT_OIB = New System.Windows.Forms.CheckBox() With {.Name = "cb_FIN_PRINT_CONTACT_OIB", .Text = "FIN PRINT CONTACT OIB", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_FIN_PRINT_CONTACT_PHONE = New System.Windows.Forms.CheckBox() With {.Name = "cb_FIN_PRINT_CONTACT_PHONE", .Text = "FIN PRINT CONTACT PHONE", .Location = New System.Drawing.Point(8, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.label33 = New System.Windows.Forms.Label() With {.Name = "label33", .Text = "label33", .Location = New System.Drawing.Point(188, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_FIN_PRINT_POZIV_NA_BROJ = New System.Windows.Forms.CheckBox() With {.Name = "cb_FIN_PRINT_POZIV_NA_BROJ", .Text = "FIN PRINT POZIV NA BROJ", .Location = New System.Drawing.Point(368, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_FIN_PRINT_POZIV_NA_BROJ = New System.Windows.Forms.Label() With {.Name = "lbl_FIN_PRINT_POZIV_NA_BROJ", .Text = "FIN PRINT POZIV NA BROJ", .Location = New System.Drawing.Point(548, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTEMPLATE_AVANS = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTEMPLATE_AVANS", .Text = "TEMPLATE AVANS", .Location = New System.Drawing.Point(8, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(368, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.numFIN_DESC_FONT_SIZE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "numFIN_DESC_FONT_SIZE", .Location = New System.Drawing.Point(548, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTemplateBill_VP_EUR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTemplateBill_VP_EUR", .Text = "TemplateBill VP EUR", .Location = New System.Drawing.Point(8, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL = New System.Windows.Forms.CheckBox() With {.Name = "cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL", .Text = "FIN USE NO RABAT TAMPLATE FOR VP OFF BILL", .Location = New System.Drawing.Point(188, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox16 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox16", .Text = "CheckBox16", .Location = New System.Drawing.Point(368, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox9 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox9", .Text = "CheckBox9", .Location = New System.Drawing.Point(548, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox10 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox10", .Text = "CheckBox10", .Location = New System.Drawing.Point(8, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.CheckBox13 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox13", .Text = "CheckBox13", .Location = New System.Drawing.Point(188, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_FIN_SHOW_ON_BILL_BARCOD = New System.Windows.Forms.CheckBox() With {.Name = "cb_FIN_SHOW_ON_BILL_BARCOD", .Text = "FIN SHOW ON BILL BARCOD", .Location = New System.Drawing.Point(368, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA = New System.Windows.Forms.CheckBox() With {.Name = "cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA", .Text = "FIN SHOW ON BILL OZNAKA DOBAVLJACA", .Location = New System.Drawing.Point(548, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFIN_PODRUZNICA_PRINT = New System.Windows.Forms.CheckBox() With {.Name = "cbFIN_PODRUZNICA_PRINT", .Text = "FIN PODRUZNICA PRINT", .Location = New System.Drawing.Point(8, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.txtFIN_BILL_DESCRIPTION_EUR, Me.Label2, Me.lbl_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL, Me.rbDesno, Me.rbLeft, Me.Label31, Me.Label21})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label30, Me.CheckBox11, Me.Label24, Me.CheckBox12, Me.Label25, Me.Label26, Me.CheckBox14, Me.Label27})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox15, Me.Label29, Me.UltraTextEditor1, Me.Label11, Me.Label13, Me.lbl_FIN_SHOW_ON_BILL_BARCOD, Me.lbl_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA, Me.Label7})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFIN_PODRUZNICA_PRINT, Me.PictureBoxMAIN, Me.lblTitle6, Me.lblTitle1, Me.txtCompanyHeader, Me.lblTitle3, Me.txtFIN_BILL_DESCRIPTION, Me.txtCompanyFooter})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbFIN_ALLOW_PRINT_CONTACT_BILL, Me.Label3, Me.lblFIN_ALLOW_PRINT_CONTACT_BILL, Me.cbLogoPrint, Me.Label28, Me.lblLogoPrint, Me.cbBarkodPrint, Me.Label23})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBarkodPrint, Me.lblColorZaglavlje, Me.Label22, Me.cbFIN_BILL_PRINT_BILL_TYPE, Me.Label5, Me.lblFIN_BILL_PRINT_BILL_TYPE, Me.cbFIN_BILL_PRINT_BILL_LOCATION, Me.Label1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFIN_BILL_PRINT_BILL_LOCATION, Me.Label4, Me.cb_ISPIS_PREUZEO, Me.lbl_ISPIS_PREUZEO, Me.Label6, Me.cb_COPPY_DISPLAY, Me.lbl_COPPY_DISPLAY, Me.lblTemplateBill_VP})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTemplateBill_MP, Me.Label12, Me.Label20, Me.cb_FIN_PRINT_CONTACT_OIB, Me.cb_FIN_PRINT_CONTACT_PHONE, Me.label33, Me.cb_FIN_PRINT_POZIV_NA_BROJ, Me.lbl_FIN_PRINT_POZIV_NA_BROJ})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTEMPLATE_AVANS, Me.Label8, Me.Label9, Me.numFIN_DESC_FONT_SIZE, Me.lblTemplateBill_VP_EUR, Me.cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL, Me.CheckBox16, Me.CheckBox9})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox10, Me.CheckBox13, Me.cb_FIN_SHOW_ON_BILL_BARCOD, Me.cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA, Me.cbFIN_PODRUZNICA_PRINT})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnTemplateVP_EUR, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnSave, Me.btnImageDelete, Me.btnImageADD, Me.btnColorDialogOK})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnTemplateMP, Me.btnTemplateVP, Me.btnTEMPLATE_AVANS})
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 76
        Me.Controls.Add(Me.pan3)
        Me.ClientSize = New System.Drawing.Size(1000, 664)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_Admin_BILL_A4_A5"
    End Sub

End Class

Partial Class frm_ADMIN_POS_PRINTER
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._PD = New System.Drawing.Printing.PrintDocument()
        Me.GroupBoxMain = New System.Windows.Forms.GroupBox() With {.Name = "GroupBoxMain"}
        Me.panel_windows_printer = New System.Windows.Forms.Panel() With {.Name = "panel_windows_printer"}
        Me.panel_old_printer = New System.Windows.Forms.Panel() With {.Name = "panel_old_printer"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.btnTestPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTestPrint", .Text = "TestPrint", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFontBold2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFontBold2", .Text = "FontBold2", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFontBold1 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFontBold1", .Text = "FontBold1", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFontNormal = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFontNormal", .Text = "FontNormal", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPrinters = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPrinters", .Text = "ListPrinters", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnMapaIspisa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMapaIspisa", .Text = "MapaIspisa", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lbl_stat_1 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_1", .Text = "stat 1", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_3 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_3", .Text = "stat 3", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_2 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_2", .Text = "stat 2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.PictureBox_Print = New System.Windows.Forms.PictureBox() With {.Name = "PictureBox_Print", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_pisac_ID = New System.Windows.Forms.Label() With {.Name = "lbl_pisac_ID", .Text = "pisac ID", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_4 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_4", .Text = "stat 4", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_5 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_5", .Text = "stat 5", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_6 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_6", .Text = "stat 6", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_7 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_7", .Text = "stat 7", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_8 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_8", .Text = "stat 8", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_9 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_9", .Text = "stat 9", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_10 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_10", .Text = "stat 10", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_12 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_12", .Text = "stat 12", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_11 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_11", .Text = "stat 11", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_16 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_16", .Text = "stat 16", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_15 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_15", .Text = "stat 15", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_14 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_14", .Text = "stat 14", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_stat_13 = New System.Windows.Forms.Label() With {.Name = "lbl_stat_13", .Text = "stat 13", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_BrojPraznihLinija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_BrojPraznihLinija", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_kodna_stranica = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_kodna_stranica", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_kasnjenje_tiska = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_kasnjenje_tiska", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_port_nr = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_port_nr", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSpecCharCorrection = New System.Windows.Forms.CheckBox() With {.Name = "cbSpecCharCorrection", .Text = "SpecCharCorrection", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbPortSpeed = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbPortSpeed", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbSucelje = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbSucelje", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_size_font_bold_2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_size_font_bold_2", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_font_bold_2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_font_bold_2", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_size_font_bold_1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_size_font_bold_1", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_font_bold_1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_font_bold_1", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_size_font_normal = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_size_font_normal", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_font_normal = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_font_normal", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbNnazivPrinteraDriver = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbNnazivPrinteraDriver", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSpecCharCorrection = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSpecCharCorrection", .Text = "SpecCharCorrection", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_printer_description = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_printer_description", .Text = "printer description", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPisac_COM_LPT = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPisac_COM_LPT", .Text = "Pisac COM LPT", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtWidth = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtWidth", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtLeftMargin = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtLeftMargin", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_stat_1, Me.lbl_stat_3, Me.lbl_stat_2, Me.PictureBox_Print, Me.lbl_pisac_ID, Me.lbl_stat_4, Me.lbl_stat_5, Me.lbl_stat_6})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_stat_7, Me.lbl_stat_8, Me.lbl_stat_9, Me.lbl_stat_10, Me.lbl_stat_12, Me.lbl_stat_11, Me.lbl_stat_16, Me.lbl_stat_15})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_stat_14, Me.lbl_stat_13, Me.lblTitle, Me.txt_BrojPraznihLinija, Me.txt_kodna_stranica, Me.txt_kasnjenje_tiska, Me.txt_port_nr, Me.cbSpecCharCorrection})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbPortSpeed, Me.cmbSucelje, Me.txt_size_font_bold_2, Me.txt_font_bold_2, Me.txt_size_font_bold_1, Me.txt_font_bold_1, Me.txt_size_font_normal, Me.txt_font_normal})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbNnazivPrinteraDriver, Me.lblSpecCharCorrection, Me.lbl_printer_description, Me.lblPisac_COM_LPT, Me.txtWidth, Me.Label1, Me.txtLeftMargin, Me.Label2})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnTestPrint, Me.btnCancel, Me.btnEdit, Me.btnSave, Me.btnClose, Me.btnFontBold2, Me.btnFontBold1, Me.btnFontNormal})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListPrinters, Me.btnMapaIspisa})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBoxMain, Me.panel_windows_printer, Me.panel_old_printer, Me.SplitContainer1, Me.pan2})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 384)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_ADMIN_POS_PRINTER"
    End Sub

End Class

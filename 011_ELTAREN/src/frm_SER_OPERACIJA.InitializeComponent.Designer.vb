Partial Class frm_SER_OPERACIJA
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel
    Private panGridButtons As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.DtIskazniceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panPlan = New System.Windows.Forms.Panel() With {.Name = "panPlan", .Location = New System.Drawing.Point(420, 0), .Size = New System.Drawing.Size(356, 300), .TabIndex = 32}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(375, 216), .Size = New System.Drawing.Size(26, 24), .TabIndex = 17}
        Me.btnListTehnologies = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTehnologies", .Text = "...", .Location = New System.Drawing.Point(375, 93), .Size = New System.Drawing.Size(26, 24), .TabIndex = 8}
        Me.btnListOperacije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOperacije", .Text = "...", .Location = New System.Drawing.Point(375, 64), .Size = New System.Drawing.Size(26, 24), .TabIndex = 5}
        Me.btnProvjeraDostupnosti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjeraDostupnosti", .Text = ""}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnJournals = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnJournals", .Text = "Evidencija rada", .Size = New System.Drawing.Size(129, 30), .TabIndex = 4}
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatus", .Text = "...", .Location = New System.Drawing.Point(375, 187), .Size = New System.Drawing.Size(26, 24), .TabIndex = 14}
        Me.btnDokumentiOperacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumentiOperacija", .Text = "Dokumenti operacija", .Size = New System.Drawing.Size(157, 30), .TabIndex = 5}
        Me.btnAddMaterijal = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddMaterijal", .Text = "Dodaj materijal", .Size = New System.Drawing.Size(129, 30), .TabIndex = 1}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "Stupci", .Size = New System.Drawing.Size(90, 30), .TabIndex = 6}
        Me.btnListStrojevi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStrojevi", .Text = "...", .Location = New System.Drawing.Point(375, 245), .Size = New System.Drawing.Size(26, 24), .TabIndex = 20}
        Me.btnRadniList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRadniList", .Text = "Radni list", .Size = New System.Drawing.Size(94, 30), .TabIndex = 7}
        Me.btnListRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRadnje", .Text = "...", .Location = New System.Drawing.Point(375, 122), .Size = New System.Drawing.Size(26, 24), .TabIndex = 11}
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAutoImport", .Text = "Uvoz", .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Size = New System.Drawing.Size(115, 30), .TabIndex = 5}
        Me.btnDokumentiArtikal = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumentiArtikal", .Text = "Dokumenti artikal", .Size = New System.Drawing.Size(143, 30), .TabIndex = 6}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Izvršitelj:", .Location = New System.Drawing.Point(8, 219), .Size = New System.Drawing.Size(140, 21), .TabIndex = 15}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Status:", .Location = New System.Drawing.Point(8, 190), .Size = New System.Drawing.Size(140, 21), .TabIndex = 12}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 216), .Size = New System.Drawing.Size(219, 24), .TabIndex = 16}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Radni nalog:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(140, 21), .TabIndex = 1}
        Me.lblTehnology = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTehnology", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 93), .Size = New System.Drawing.Size(219, 24), .TabIndex = 7}
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpis", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(152, 122), .Size = New System.Drawing.Size(219, 60), .TabIndex = 10}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Planirani početak:", .Location = New System.Drawing.Point(8, 335), .Size = New System.Drawing.Size(140, 21), .TabIndex = 26}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Nadređena operacija:", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(140, 21), .TabIndex = 3}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Sati radnika:", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(170, 21), .TabIndex = 3}
        Me.dtDatePlanedEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedEnd", .Location = New System.Drawing.Point(152, 361), .Size = New System.Drawing.Size(120, 24), .TabIndex = 29}
        Me.dtDatePlanedStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedStart", .Location = New System.Drawing.Point(152, 332), .Size = New System.Drawing.Size(120, 24), .TabIndex = 27}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Opis:", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(140, 21), .TabIndex = 9}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(152, 390), .Size = New System.Drawing.Size(120, 24), .TabIndex = 31}
        Me.lblParentOperacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblParentOperacija", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 64), .Size = New System.Drawing.Size(219, 24), .TabIndex = 4}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Hitno:", .Location = New System.Drawing.Point(8, 277), .Size = New System.Drawing.Size(140, 21), .TabIndex = 21}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Tehnologija:", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(140, 21), .TabIndex = 6}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "MATERIJAL", .Size = New System.Drawing.Size(71, 21), .TabIndex = 0, .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.lblNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalog", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 35), .Size = New System.Drawing.Size(250, 24), .TabIndex = 2}
        Me.nePlanedUsers = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedUsers", .Location = New System.Drawing.Point(182, 35), .Size = New System.Drawing.Size(100, 24), .TabIndex = 2}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Količina:", .Location = New System.Drawing.Point(8, 306), .Size = New System.Drawing.Size(140, 21), .TabIndex = 24}
        Me.nePlanedHours_Stroj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedHours_Stroj", .Location = New System.Drawing.Point(182, 151), .Size = New System.Drawing.Size(100, 24), .TabIndex = 10}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 187), .Size = New System.Drawing.Size(219, 24), .TabIndex = 13}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Sati stroja:", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(170, 21), .TabIndex = 9}
        Me.cbHITNO = New System.Windows.Forms.CheckBox() With {.Name = "cbHITNO", .Text = "Hitno", .Location = New System.Drawing.Point(152, 274), .Size = New System.Drawing.Size(80, 24), .TabIndex = 23}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Stroj:", .Location = New System.Drawing.Point(8, 248), .Size = New System.Drawing.Size(140, 21), .TabIndex = 18}
        Me.lblHitno = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblHitno", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 274), .Size = New System.Drawing.Size(60, 24), .TabIndex = 22}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Planirani završetak:", .Location = New System.Drawing.Point(8, 364), .Size = New System.Drawing.Size(140, 21), .TabIndex = 28}
        Me.lblPlanedStroj = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPlanedStroj", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 245), .Size = New System.Drawing.Size(219, 24), .TabIndex = 19}
        Me.neSatVPC_Stroj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSatVPC_Stroj", .Location = New System.Drawing.Point(182, 180), .Size = New System.Drawing.Size(100, 24), .TabIndex = 12}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Sat stroja (VPC):", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(170, 21), .TabIndex = 11}
        Me.neSatNABAVA_Stroj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSatNABAVA_Stroj", .Location = New System.Drawing.Point(182, 209), .Size = New System.Drawing.Size(100, 24), .TabIndex = 14}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "Ukupno VPC:", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(170, 21), .TabIndex = 15}
        Me.nePlanedVPC_TOTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedVPC_TOTAL", .Location = New System.Drawing.Point(182, 238), .Size = New System.Drawing.Size(100, 24), .TabIndex = 16}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "Sat stroja (nabavno):", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(170, 21), .TabIndex = 13}
        Me.nePlanedHours_Radnici = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedHours_Radnici", .Location = New System.Drawing.Point(182, 64), .Size = New System.Drawing.Size(100, 24), .TabIndex = 4}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Datum završetka:", .Location = New System.Drawing.Point(8, 393), .Size = New System.Drawing.Size(140, 21), .TabIndex = 30}
        Me.neSatVPC_Radnik = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSatVPC_Radnik", .Location = New System.Drawing.Point(182, 93), .Size = New System.Drawing.Size(100, 24), .TabIndex = 6}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Broj radnika:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(170, 21), .TabIndex = 1}
        Me.nePlanedNC_TOTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedNC_TOTAL", .Location = New System.Drawing.Point(182, 267), .Size = New System.Drawing.Size(100, 24), .TabIndex = 18}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Sat radnika (VPC):", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(170, 21), .TabIndex = 5}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "PLAN", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(340, 22), .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "OPERACIJA", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.pbOperacijaDrow = New System.Windows.Forms.PictureBox() With {.Name = "pbOperacijaDrow", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(880, 8), .Size = New System.Drawing.Size(250, 250), .TabIndex = 33, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.neSAT_NC_RADNIK = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSAT_NC_RADNIK", .Location = New System.Drawing.Point(182, 122), .Size = New System.Drawing.Size(100, 24), .TabIndex = 8}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "Ukupno nabavno:", .Location = New System.Drawing.Point(8, 270), .Size = New System.Drawing.Size(170, 21), .TabIndex = 17}
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neCount", .Location = New System.Drawing.Point(152, 303), .Size = New System.Drawing.Size(100, 24), .TabIndex = 25}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Sat radnika (nabavno):", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(170, 21), .TabIndex = 7}
        Me.cbDodatneSifre = New System.Windows.Forms.CheckBox() With {.Name = "cbDodatneSifre", .Text = "Dodatne šifre", .Size = New System.Drawing.Size(117, 24), .TabIndex = 7}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 3}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 423, .TabIndex = 1}
        Me.panGridButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panGridButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 2}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose, Me.btnJournals, Me.btnDokumentiOperacija, Me.btnDokumentiArtikal, Me.btnRadniList})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle1, Me.Label1, Me.lblNalog, Me.Label2, Me.lblParentOperacija, Me.btnListOperacije, Me.Label3, Me.lblTehnology})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListTehnologies, Me.Label4, Me.txtOpis, Me.btnListRadnje, Me.Label5, Me.lblStatus, Me.btnListStatus, Me.Label6})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssigned, Me.btnListUsers, Me.Label7, Me.lblPlanedStroj, Me.btnListStrojevi, Me.Label8, Me.lblHitno, Me.cbHITNO})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label9, Me.neCount, Me.Label10, Me.dtDatePlanedStart, Me.Label11, Me.dtDatePlanedEnd, Me.Label12, Me.dtDateFinished})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPlan, Me.pbOperacijaDrow})
        Me.panPlan.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.Label13, Me.nePlanedUsers, Me.Label14, Me.nePlanedHours_Radnici, Me.Label15, Me.neSatVPC_Radnik, Me.Label16})
        Me.panPlan.Controls.AddRange(New System.Windows.Forms.Control() {Me.neSAT_NC_RADNIK, Me.Label17, Me.nePlanedHours_Stroj, Me.Label18, Me.neSatVPC_Stroj, Me.Label19, Me.neSatNABAVA_Stroj, Me.Label20})
        Me.panPlan.Controls.AddRange(New System.Windows.Forms.Control() {Me.nePlanedVPC_TOTAL, Me.Label21, Me.nePlanedNC_TOTAL})
        Me.panGridButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle4, Me.btnAddMaterijal, Me.btnDetail, Me.btnDelete, Me.btnAutoImport, Me.btnExportExcel, Me.btnGridSettings, Me.cbDodatneSifre})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke, Me.panGridButtons, Me.panMainArea, Me.panButtonArea})
        Me.ClientSize = New System.Drawing.Size(1160, 760)
        Me.Text = "Operacija"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_OPERACIJA"
    End Sub

End Class

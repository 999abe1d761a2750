Partial Class frm_SER_OPERACIJA
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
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
        Me.panPlan = New System.Windows.Forms.Panel() With {.Name = "panPlan"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListTehnologies = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTehnologies", .Text = "ListTehnologies", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOperacije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOperacije", .Text = "ListOperacije", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProvjeraDostupnosti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjeraDostupnosti", .Text = "ProvjeraDostupnosti", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnJournals = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnJournals", .Text = "Journals", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatus", .Text = "ListStatus", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumentiOperacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumentiOperacija", .Text = "DokumentiOperacija", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAddMaterijal = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddMaterijal", .Text = "AddMaterijal", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListStrojevi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStrojevi", .Text = "ListStrojevi", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRadniList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRadniList", .Text = "RadniList", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRadnje", .Text = "ListRadnje", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAutoImport", .Text = "AutoImport", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumentiArtikal = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumentiArtikal", .Text = "DokumentiArtikal", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .Text = "UserAssigned", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTehnology = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTehnology", .Text = "Tehnology", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpis", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePlanedEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedEnd", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePlanedStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedStart", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblParentOperacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblParentOperacija", .Text = "ParentOperacija", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalog", .Text = "Nalog", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.nePlanedUsers = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedUsers", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.nePlanedHours_Stroj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedHours_Stroj", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "Status", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbHITNO = New System.Windows.Forms.CheckBox() With {.Name = "cbHITNO", .Text = "HITNO", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblHitno = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblHitno", .Text = "Hitno", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPlanedStroj = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPlanedStroj", .Text = "PlanedStroj", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.neSatVPC_Stroj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSatVPC_Stroj", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.neSatNABAVA_Stroj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSatNABAVA_Stroj", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.nePlanedVPC_TOTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedVPC_TOTAL", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.nePlanedHours_Radnici = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedHours_Radnici", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.neSatVPC_Radnik = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSatVPC_Radnik", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.nePlanedNC_TOTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePlanedNC_TOTAL", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.pbOperacijaDrow = New System.Windows.Forms.PictureBox() With {.Name = "pbOperacijaDrow", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.neSAT_NC_RADNIK = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSAT_NC_RADNIK", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neCount", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDodatneSifre = New System.Windows.Forms.CheckBox() With {.Name = "cbDodatneSifre", .Text = "DodatneSifre", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 350), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 110}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.Label5, Me.lblUserAssigned, Me.Label1, Me.lblTehnology, Me.txtOpis, Me.Label10, Me.Label2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.dtDatePlanedEnd, Me.dtDatePlanedStart, Me.Label4, Me.dtDateFinished, Me.lblParentOperacija, Me.Label8, Me.Label3})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle4, Me.lblNalog, Me.nePlanedUsers, Me.Label9, Me.nePlanedHours_Stroj, Me.lblStatus, Me.Label17, Me.cbHITNO})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.lblHitno, Me.Label11, Me.lblPlanedStroj, Me.neSatVPC_Stroj, Me.Label18, Me.neSatNABAVA_Stroj, Me.Label20})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.nePlanedVPC_TOTAL, Me.Label19, Me.nePlanedHours_Radnici, Me.Label12, Me.neSatVPC_Radnik, Me.Label13, Me.nePlanedNC_TOTAL, Me.Label15})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.lblTitle1, Me.pbOperacijaDrow, Me.neSAT_NC_RADNIK, Me.Label21, Me.neCount, Me.Label16, Me.cbDodatneSifre})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnSave, Me.btnListUsers, Me.btnListTehnologies, Me.btnListOperacije, Me.btnProvjeraDostupnosti})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDelete, Me.btnDetail, Me.btnJournals, Me.btnListStatus, Me.btnDokumentiOperacija, Me.btnAddMaterijal, Me.btnGridSettings, Me.btnListStrojevi})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRadniList, Me.btnListRadnje, Me.btnAutoImport, Me.btnExportExcel, Me.btnDokumentiArtikal})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2, Me.SplitContainer1, Me.SplitContainer2, Me.panPlan})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 712)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_OPERACIJA"
    End Sub

End Class

Partial Class frm_RM_INVENTURA
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppy"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.bwImportIventuraOld = New System.ComponentModel.BackgroundWorker()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager()
        Me.bwImportExcel = New System.ComponentModel.BackgroundWorker()
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintDocument = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintDocument", .Text = "PrintDocument", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInventurniManjak = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInventurniManjak", .Text = "InventurniManjak", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInventurniVisak = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInventurniVisak", .Text = "InventurniVisak", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "ArticleList", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFIND = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFIND", .Text = "FIND", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcelExport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcelExport", .Text = "ExcelExport", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintShort = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintShort", .Text = "PrintShort", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImport", .Text = "Import", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRecalculate_PRICES", .Text = "Recalculate PRICES", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateDocument", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statUserCreated = New System.Windows.Forms.Label() With {.Name = "statUserCreated", .Text = "UserCreated", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statDateCreated = New System.Windows.Forms.Label() With {.Name = "statDateCreated", .Text = "DateCreated", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDocLabel = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocLabel", .Text = "DocLabel", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSKLADISTE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSKLADISTE", .Text = "SKLADISTE", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDateCreated = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateCreated", .Text = "DateCreated", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserCreated = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserCreated", .Text = "UserCreated", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblInvVisak = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblInvVisak", .Text = "InvVisak", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblInvManjak = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblInvManjak", .Text = "InvManjak", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.rbGrupa = New System.Windows.Forms.RadioButton() With {.Name = "rbGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.rbBerGrupiranja = New System.Windows.Forms.RadioButton() With {.Name = "rbBerGrupiranja", .Text = "BerGrupiranja", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNaziv", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblParcial = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblParcial", .Text = "Parcial", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbParcial = New System.Windows.Forms.CheckBox() With {.Name = "cbParcial", .Text = "Parcial", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.ddIZVOZ = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "ddIZVOZ", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 238), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statCompany, Me.Label18, Me.dtDateDocument, Me.statUserCreated, Me.statDateCreated, Me.lblTitle, Me.lblTitle1, Me.lblTitle2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle3, Me.lblTitle4, Me.Label6, Me.lblDocLabel, Me.lblSKLADISTE, Me.txtDescription, Me.lblDateCreated, Me.lblUserCreated})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblInvVisak, Me.lblInvManjak, Me.Label1, Me.Label2, Me.rbGrupa, Me.rbBerGrupiranja, Me.Label5, Me.txtNaziv})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.lblParcial, Me.cbParcial, Me.ddIZVOZ, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListaSkladista, Me.btnPrint, Me.btnSave, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnPrintDocument, Me.btnInventurniManjak})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnInventurniVisak, Me.btnArticleList, Me.btnFIND, Me.btnExcelExport, Me.btnPrintShort, Me.btnImport, Me.btnRecalculate_PRICES, Me.btnFilter})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan3, Me.pan2, Me.SplitContainer1, Me.pan4, Me.panMain, Me.SplitContainer2})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_INVENTURA"
    End Sub

End Class

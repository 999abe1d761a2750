Partial Class frm_RM_INVENTURA
    Private components As System.ComponentModel.IContainer
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel
    Private panGridButtons As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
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
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "...", .Location = New System.Drawing.Point(375, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 6}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnPrintDocument = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintDocument", .Text = "Ispis dokumenta", .Location = New System.Drawing.Point(209, 6), .Size = New System.Drawing.Size(129, 30), .TabIndex = 2}
        Me.btnInventurniManjak = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInventurniManjak", .Text = "Inventurni manjak", .Location = New System.Drawing.Point(344, 6), .Size = New System.Drawing.Size(143, 30), .TabIndex = 3}
        Me.btnInventurniVisak = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInventurniVisak", .Text = "Inventurni višak", .Location = New System.Drawing.Point(493, 6), .Size = New System.Drawing.Size(136, 30), .TabIndex = 4}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "Lista artikala", .Size = New System.Drawing.Size(122, 30), .TabIndex = 0}
        Me.btnFIND = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFIND", .Text = "Traži artikl", .Size = New System.Drawing.Size(108, 30), .TabIndex = 1}
        Me.btnExcelExport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcelExport", .Text = "Izvoz u excel", .Size = New System.Drawing.Size(115, 30), .TabIndex = 5}
        Me.btnPrintShort = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintShort", .Text = "Ispis liste", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(101, 30), .TabIndex = 1}
        Me.btnImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImport", .Text = "Uvoz", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRecalculate_PRICES", .Text = "Preračunaj cijene", .Size = New System.Drawing.Size(143, 30), .TabIndex = 3}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filtriranje redaka", .Size = New System.Drawing.Size(150, 30), .TabIndex = 4}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Skladište:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(130, 21), .TabIndex = 4}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Datum dokumenta:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(130, 21), .TabIndex = 2}
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateDocument", .Location = New System.Drawing.Point(142, 37), .Size = New System.Drawing.Size(120, 24), .TabIndex = 3}
        Me.statUserCreated = New System.Windows.Forms.Label() With {.Name = "statUserCreated", .Text = "Kreirao:", .Location = New System.Drawing.Point(422, 98), .Size = New System.Drawing.Size(150, 21), .TabIndex = 18}
        Me.statDateCreated = New System.Windows.Forms.Label() With {.Name = "statDateCreated", .Text = "Datum kreiranja:", .Location = New System.Drawing.Point(422, 127), .Size = New System.Drawing.Size(150, 21), .TabIndex = 20}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = ""}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Opis:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(130, 21), .TabIndex = 9}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = ""}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = ""}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Broj dokumenta:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(130, 21), .TabIndex = 0}
        Me.lblDocLabel = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocLabel", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(142, 8), .Size = New System.Drawing.Size(200, 24), .TabIndex = 1}
        Me.lblSKLADISTE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSKLADISTE", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(142, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 5}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(142, 124), .Size = New System.Drawing.Size(260, 50), .TabIndex = 10}
        Me.lblDateCreated = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateCreated", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(576, 124), .Size = New System.Drawing.Size(200, 24), .TabIndex = 21}
        Me.lblUserCreated = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserCreated", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(576, 95), .Size = New System.Drawing.Size(200, 24), .TabIndex = 19}
        Me.lblInvVisak = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblInvVisak", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(576, 66), .Size = New System.Drawing.Size(200, 24), .TabIndex = 17}
        Me.lblInvManjak = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblInvManjak", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(576, 37), .Size = New System.Drawing.Size(200, 24), .TabIndex = 15}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Inventurni manjak:", .Location = New System.Drawing.Point(422, 40), .Size = New System.Drawing.Size(150, 21), .TabIndex = 14}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Inventurni višak:", .Location = New System.Drawing.Point(422, 69), .Size = New System.Drawing.Size(150, 21), .TabIndex = 16}
        Me.rbGrupa = New System.Windows.Forms.RadioButton() With {.Name = "rbGrupa", .Text = "Grupirano po grupama", .Size = New System.Drawing.Size(166, 24), .TabIndex = 7}
        Me.rbBerGrupiranja = New System.Windows.Forms.RadioButton() With {.Name = "rbBerGrupiranja", .Text = "Bez grupiranja", .Size = New System.Drawing.Size(124, 24), .TabIndex = 6}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Naziv:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(130, 21), .TabIndex = 7}
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNaziv", .Location = New System.Drawing.Point(142, 95), .Size = New System.Drawing.Size(260, 24), .TabIndex = 8}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Djelomična inventura:", .Location = New System.Drawing.Point(422, 11), .Size = New System.Drawing.Size(150, 21), .TabIndex = 11}
        Me.lblParcial = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblParcial", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(576, 8), .Size = New System.Drawing.Size(50, 24), .TabIndex = 12}
        Me.cbParcial = New System.Windows.Forms.CheckBox() With {.Name = "cbParcial", .Text = "Da", .Location = New System.Drawing.Point(576, 8), .Size = New System.Drawing.Size(60, 24), .TabIndex = 13}
        Me.ddIZVOZ = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "ddIZVOZ", .Text = "Izvoz", .Location = New System.Drawing.Point(635, 6), .Size = New System.Drawing.Size(100, 30), .TabIndex = 5, .PopupItemKey = "IZVOZ", .PopupItemProvider = Me.UltraToolbarsManager1}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top"}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 5}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 1}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 183, .TabIndex = 3}
        Me.panGridButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panGridButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 4}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnPrintShort, Me.btnPrintDocument, Me.btnInventurniManjak, Me.btnInventurniVisak, Me.ddIZVOZ})
        ' The tools its ToolClick handles, in the drop-down of ddIZVOZ.
        Dim oIzvoz As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("IZVOZ")
        oIzvoz.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {New Infragistics.Win.UltraWinToolbars.ButtonTool("POCETNO_STANJE"), New Infragistics.Win.UltraWinToolbars.ButtonTool("IVENTURA_UVOZ")})
        Dim oPocetno As New Infragistics.Win.UltraWinToolbars.ButtonTool("POCETNO_STANJE"), oUvoz As New Infragistics.Win.UltraWinToolbars.ButtonTool("IVENTURA_UVOZ")
        oPocetno.SharedPropsInternal.Caption = "Početno stanje"
        oUvoz.SharedPropsInternal.Caption = "Izvoz inventure u produx datoteku"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {oIzvoz, oPocetno, oUvoz})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.lblDocLabel, Me.Label18, Me.dtDateDocument, Me.statCompany, Me.lblSKLADISTE, Me.btnListaSkladista, Me.Label5})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNaziv, Me.lblTitle2, Me.txtDescription, Me.Label3, Me.lblParcial, Me.cbParcial, Me.Label1, Me.lblInvManjak})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.lblInvVisak, Me.statUserCreated, Me.lblUserCreated, Me.statDateCreated, Me.lblDateCreated})
        Me.panGridButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnArticleList, Me.btnFIND, Me.btnImport, Me.btnRecalculate_PRICES, Me.btnFilter, Me.btnExcelExport, Me.rbBerGrupiranja, Me.rbGrupa})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.panGridButtons, Me.panMainArea, Me.pan4, Me.panButtonArea, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1100, 720)
        Me.Text = "Inventura"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_INVENTURA"
    End Sub

End Class

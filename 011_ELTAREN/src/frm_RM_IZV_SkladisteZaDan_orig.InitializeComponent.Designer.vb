Partial Class frm_RM_IZV_SkladisteZaDan_orig
    Private panResultFilter As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 419, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste", .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(234, 24), .TabIndex = 4}
        Me.panArtGroupMain = New System.Windows.Forms.Panel() With {.Name = "panArtGroupMain", .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8, .Visible = False}
        Me.panArtGroup = New System.Windows.Forms.Panel() With {.Name = "panArtGroup", .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10, .Visible = False}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac", .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6, .Visible = False}
        Me.panPoreznaTarifa = New System.Windows.Forms.Panel() With {.Name = "panPoreznaTarifa", .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12, .Visible = False}
        Me.frm_RM_IZV_SkladisteZaDan_orig_Fill_Panel = New Infragistics.Win.Misc.UltraPanel() With {.Name = "frm_RM_IZV_SkladisteZaDan_orig_Fill_Panel"}
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(147, 325), .Size = New System.Drawing.Size(90, 30), .TabIndex = 17}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(379, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 1}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNadGroups", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGroups", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filtriranje redaka", .Location = New System.Drawing.Point(223, 6), .Size = New System.Drawing.Size(150, 30), .TabIndex = 2}
        Me.btnListPoreznaTarifa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPoreznaTarifa", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Skladište:", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Stanje na dan:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.cbNoTrafic = New System.Windows.Forms.CheckBox() With {.Name = "cbNoTrafic", .Text = "Samo artikli s prometom", .Size = New System.Drawing.Size(187, 24), .TabIndex = 2}
        Me.cbZeroCount = New System.Windows.Forms.CheckBox() With {.Name = "cbZeroCount", .Text = "Bez artikala sa stanjem 0", .Size = New System.Drawing.Size(201, 24), .TabIndex = 1}
        Me.cbNegative = New System.Windows.Forms.CheckBox() With {.Name = "cbNegative", .Text = "Samo negativno stanje", .Size = New System.Drawing.Size(173, 24), .TabIndex = 0}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = ""}
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbGroup = New System.Windows.Forms.CheckBox() With {.Name = "cbGroup", .Text = "Grupa artikla", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.cbGroupMain = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupMain", .Text = "Nad grupa artikla", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 7}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 6}
        Me.dtDateDocument = New System.Windows.Forms.DateTimePicker() With {.Name = "dtDateDocument", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(120, 24), .TabIndex = 2}
        Me.cbKomisioniArtikli = New System.Windows.Forms.CheckBox() With {.Name = "cbKomisioniArtikli", .Text = "Komisijski artikli", .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(260, 24), .TabIndex = 13}
        Me.cbArtikalProizvodnja = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikalProizvodnja", .Text = "Artikli iz proizvodnje", .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(260, 24), .TabIndex = 15}
        Me.cbShowAdditionalArticalData = New System.Windows.Forms.CheckBox() With {.Name = "cbShowAdditionalArticalData", .Text = "Prikaži dodatne podatke artikla", .Location = New System.Drawing.Point(147, 296), .Size = New System.Drawing.Size(260, 24), .TabIndex = 16}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "Dobavljač", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(135, 21), .TabIndex = 5}
        Me.cbSkipKomisija = New System.Windows.Forms.CheckBox() With {.Name = "cbSkipKomisija", .Text = "Bez komisijskih artikala", .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(260, 24), .TabIndex = 14}
        Me.lblPoreznaTarifa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoreznaTarifa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbPoreznaTarifa = New System.Windows.Forms.CheckBox() With {.Name = "cbPoreznaTarifa", .Text = "Porezna tarifa", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 11}
        Me.UltraDropDownButton1 = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "UltraDropDownButton1"}
        Me.ddIZVOZ = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "ddIZVOZ"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom"}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top"}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 7}
        Me.panResultFilter = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panResultFilter", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 5}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnExportExcel, Me.btnFilter, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.Label1, Me.dtDateDocument, Me.Label18, Me.panSkladiste, Me.cbCompanyDobavljac, Me.panCompanyDobavljac, Me.cbGroupMain})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panArtGroupMain, Me.cbGroup, Me.panArtGroup, Me.cbPoreznaTarifa, Me.panPoreznaTarifa, Me.cbKomisioniArtikli, Me.cbSkipKomisija, Me.cbArtikalProizvodnja})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbShowAdditionalArticalData, Me.btnFind})
        Me.panSkladiste.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSkladiste, Me.btnListaSkladista})
        Me.panCompanyDobavljac.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyDobavljac, Me.btnListCompDobavljac})
        Me.panArtGroupMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNadGrupa, Me.btnListNadGroups})
        Me.panArtGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.btnListGroups})
        Me.panPoreznaTarifa.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPoreznaTarifa, Me.btnListPoreznaTarifa})
        Me.panResultFilter.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbNegative, Me.cbZeroCount, Me.cbNoTrafic})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.panResultFilter, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Skladište na dan"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_IZV_SkladisteZaDan_orig"
    End Sub

End Class

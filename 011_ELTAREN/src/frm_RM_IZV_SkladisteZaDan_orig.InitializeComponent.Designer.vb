Partial Class frm_RM_IZV_SkladisteZaDan_orig
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste"}
        Me.panArtGroupMain = New System.Windows.Forms.Panel() With {.Name = "panArtGroupMain"}
        Me.panArtGroup = New System.Windows.Forms.Panel() With {.Name = "panArtGroup"}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac"}
        Me.panPoreznaTarifa = New System.Windows.Forms.Panel() With {.Name = "panPoreznaTarifa"}
        Me.frm_RM_IZV_SkladisteZaDan_orig_Fill_Panel = New Infragistics.Win.Misc.UltraPanel() With {.Name = "frm_RM_IZV_SkladisteZaDan_orig_Fill_Panel"}
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNadGroups", .Text = "ListNadGroups", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGroups", .Text = "ListGroups", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "ListCompDobavljac", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPoreznaTarifa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPoreznaTarifa", .Text = "ListPoreznaTarifa", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNoTrafic = New System.Windows.Forms.CheckBox() With {.Name = "cbNoTrafic", .Text = "NoTrafic", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbZeroCount = New System.Windows.Forms.CheckBox() With {.Name = "cbZeroCount", .Text = "ZeroCount", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNegative = New System.Windows.Forms.CheckBox() With {.Name = "cbNegative", .Text = "Negative", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupa", .Text = "NadGrupa", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGroup = New System.Windows.Forms.CheckBox() With {.Name = "cbGroup", .Text = "Group", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGroupMain = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupMain", .Text = "GroupMain", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "Skladiste", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateDocument = New System.Windows.Forms.DateTimePicker() With {.Name = "dtDateDocument", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbKomisioniArtikli = New System.Windows.Forms.CheckBox() With {.Name = "cbKomisioniArtikli", .Text = "KomisioniArtikli", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbArtikalProizvodnja = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikalProizvodnja", .Text = "ArtikalProizvodnja", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbShowAdditionalArticalData = New System.Windows.Forms.CheckBox() With {.Name = "cbShowAdditionalArticalData", .Text = "ShowAdditionalArticalData", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSkipKomisija = New System.Windows.Forms.CheckBox() With {.Name = "cbSkipKomisija", .Text = "SkipKomisija", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPoreznaTarifa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoreznaTarifa", .Text = "PoreznaTarifa", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPoreznaTarifa = New System.Windows.Forms.CheckBox() With {.Name = "cbPoreznaTarifa", .Text = "PoreznaTarifa", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraDropDownButton1 = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "UltraDropDownButton1", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.ddIZVOZ = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "ddIZVOZ", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 238), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.Label18, Me.Label1, Me.cbNoTrafic, Me.cbZeroCount, Me.cbNegative})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statContact, Me.lblNadGrupa, Me.lblGrupa, Me.cbGroup, Me.cbGroupMain, Me.lblSkladiste, Me.lblResult, Me.dtDateDocument})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbKomisioniArtikli, Me.cbArtikalProizvodnja, Me.cbShowAdditionalArticalData, Me.lblCompanyDobavljac, Me.cbCompanyDobavljac, Me.cbSkipKomisija, Me.lblPoreznaTarifa, Me.cbPoreznaTarifa})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraDropDownButton1, Me.ddIZVOZ, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom, Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnOK, Me.btnCancel, Me.btnExportExcel, Me.btnListaSkladista, Me.btnListNadGroups})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListGroups, Me.btnListCompDobavljac, Me.btnFilter, Me.btnListPoreznaTarifa})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.SplitContainer1, Me.panSelect, Me.SplitContainer2, Me.panSkladiste, Me.panArtGroupMain, Me.panArtGroup})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panCompanyDobavljac, Me.panPoreznaTarifa, Me.frm_RM_IZV_SkladisteZaDan_orig_Fill_Panel})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_IZV_SkladisteZaDan_orig"
    End Sub

End Class

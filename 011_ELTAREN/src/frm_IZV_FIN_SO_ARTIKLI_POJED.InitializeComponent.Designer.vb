Partial Class frm_IZV_FIN_SO_ARTIKLI_POJED
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany"}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect"}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panStatus = New System.Windows.Forms.Panel() With {.Name = "panStatus"}
        Me.panOrgJed = New System.Windows.Forms.Panel() With {.Name = "panOrgJed"}
        Me.panArtical = New System.Windows.Forms.Panel() With {.Name = "panArtical"}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup"}
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac"}
        Me.panArtGroupMain = New System.Windows.Forms.Panel() With {.Name = "panArtGroupMain"}
        Me.panProfitniCentar = New System.Windows.Forms.Panel() With {.Name = "panProfitniCentar"}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnStatusLista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStatusLista", .Text = "StatusLista", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOrgJed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrgJed", .Text = "ListOrgJed", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Excel", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListArtikli", .Text = "ListArtikli", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "ListGrupe", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "ListCompDobavljac", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColapse", .Text = "Colapse", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExpand", .Text = "Expand", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNadGroups", .Text = "ListNadGroups", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "ListProfitniCentri", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbComplete = New System.Windows.Forms.ComboBox() With {.Name = "cmbComplete", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbComplete.Items.AddRange(New Object() {"Otvoreni", "Zatvoreni", "Svi"})
        Me.cbStatus = New System.Windows.Forms.CheckBox() With {.Name = "cbStatus", .Text = "Status", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOrgJed = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrgJed", .Text = "OrgJed", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbOrgJed = New System.Windows.Forms.CheckBox() With {.Name = "cbOrgJed", .Text = "OrgJed", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "Status", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStart", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEnd", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblArtikl = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblArtikl", .Text = "Artikl", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbArtikal = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikal", .Text = "Artikal", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "GrupaArtikala", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "User", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupa", .Text = "NadGrupa", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGroupMain = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupMain", .Text = "GroupMain", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbProfitniCentar = New System.Windows.Forms.CheckBox() With {.Name = "cbProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 238), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.cbCompany, Me.Label8, Me.Label6, Me.cbDate, Me.Label1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbComplete, Me.cbStatus, Me.lblOrgJed, Me.cbOrgJed, Me.lblStatus, Me.lblCompany, Me.lblUserAssign, Me.dtStart})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtEnd, Me.lblResult, Me.lblArtikl, Me.cbArtikal, Me.cbGrupaArtikala, Me.lblGrupa, Me.cbUser, Me.lblCompanyDobavljac})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbCompanyDobavljac, Me.lblNadGrupa, Me.cbGroupMain, Me.cbProfitniCentar, Me.lblProfitniCentar, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnClose, Me.btnOK, Me.btnCancel, Me.btnListUsers, Me.btnListComp, Me.btnStatusLista, Me.btnListOrgJed})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExcel, Me.btnListArtikli, Me.btnListGrupe, Me.btnListCompDobavljac, Me.btnFilter, Me.btnColapse, Me.btnExpand, Me.btnListNadGroups})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListProfitniCentri})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panCompany, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panUser, Me.SplitContainer2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panStatus, Me.panOrgJed, Me.panArtical, Me.panGroup, Me.panCompanyDobavljac, Me.panArtGroupMain, Me.panProfitniCentar})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_FIN_SO_ARTIKLI_POJED"
    End Sub

End Class

Partial Class frm_IZV_FIN_SO_ARTIKLI_POJED

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 450, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(142, 64), .Size = New System.Drawing.Size(234, 24), .TabIndex = 4}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(142, 35), .Size = New System.Drawing.Size(296, 24), .TabIndex = 2}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser", .Visible = False, .Location = New System.Drawing.Point(142, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panStatus = New System.Windows.Forms.Panel() With {.Name = "panStatus", .Visible = False, .Location = New System.Drawing.Point(142, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.panOrgJed = New System.Windows.Forms.Panel() With {.Name = "panOrgJed", .Visible = False, .Location = New System.Drawing.Point(142, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.panArtical = New System.Windows.Forms.Panel() With {.Name = "panArtical", .Visible = False, .Location = New System.Drawing.Point(142, 238), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup", .Visible = False, .Location = New System.Drawing.Point(142, 296), .Size = New System.Drawing.Size(234, 24), .TabIndex = 20}
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac", .Visible = False, .Location = New System.Drawing.Point(142, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6}
        Me.panArtGroupMain = New System.Windows.Forms.Panel() With {.Name = "panArtGroupMain", .Visible = False, .Location = New System.Drawing.Point(142, 267), .Size = New System.Drawing.Size(234, 24), .TabIndex = 18}
        Me.panProfitniCentar = New System.Windows.Forms.Panel() With {.Name = "panProfitniCentar", .Visible = False, .Location = New System.Drawing.Point(142, 209), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(142, 354), .Size = New System.Drawing.Size(90, 30), .TabIndex = 23}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(475, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnStatusLista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStatusLista", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListOrgJed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrgJed", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 0}
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListArtikli", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filtriranje redaka", .Location = New System.Drawing.Point(127, 6), .Size = New System.Drawing.Size(150, 30), .TabIndex = 1}
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColapse", .Text = "Sažmi", .Location = New System.Drawing.Point(283, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExpand", .Text = "Proširi", .Location = New System.Drawing.Point(379, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNadGroups", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(390, 22), .TabIndex = 0}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Kupac", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(130, 21), .TabIndex = 3}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Datum naloga", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(130, 21), .TabIndex = 1}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Aktivnost:", .Location = New System.Drawing.Point(8, 328), .Size = New System.Drawing.Size(130, 21), .TabIndex = 21}
        Me.cmbComplete = New System.Windows.Forms.ComboBox() With {.Name = "cmbComplete", .Location = New System.Drawing.Point(142, 325), .Size = New System.Drawing.Size(150, 24), .TabIndex = 22}
        Me.cbStatus = New System.Windows.Forms.CheckBox() With {.Name = "cbStatus", .Text = "Status", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(130, 21), .TabIndex = 9}
        Me.lblOrgJed = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrgJed", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbOrgJed = New System.Windows.Forms.CheckBox() With {.Name = "cbOrgJed", .Text = "Org. jedinica", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(130, 21), .TabIndex = 11}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.dtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStart", .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.dtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEnd", .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.lblArtikl = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblArtikl", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbArtikal = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikal", .Text = "Artikal", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(130, 21), .TabIndex = 15}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "Grupa artikla", .Location = New System.Drawing.Point(8, 299), .Size = New System.Drawing.Size(130, 21), .TabIndex = 19}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "Korisnik", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(130, 21), .TabIndex = 7}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "Dobavljač", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(130, 21), .TabIndex = 5}
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbGroupMain = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupMain", .Text = "Nad grupa artikla", .Location = New System.Drawing.Point(8, 270), .Size = New System.Drawing.Size(130, 21), .TabIndex = 17}
        Me.cbProfitniCentar = New System.Windows.Forms.CheckBox() With {.Name = "cbProfitniCentar", .Text = "Profitni centar", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(130, 21), .TabIndex = 13}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.cmbComplete.Items.AddRange(New Object() {"Otvoreni", "Zatvoreni", "Svi"})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExcel, Me.btnFilter, Me.btnColapse, Me.btnExpand, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.cbDate, Me.panDate, Me.cbCompany, Me.panCompany, Me.cbCompanyDobavljac, Me.panCompanyDobavljac, Me.cbUser})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panUser, Me.cbStatus, Me.panStatus, Me.cbOrgJed, Me.panOrgJed, Me.cbProfitniCentar, Me.panProfitniCentar, Me.cbArtikal})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panArtical, Me.cbGroupMain, Me.panArtGroupMain, Me.cbGrupaArtikala, Me.panGroup, Me.Label1, Me.cmbComplete, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panCompanyDobavljac.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyDobavljac, Me.btnListCompDobavljac})
        Me.panUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers})
        Me.panStatus.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatus, Me.btnStatusLista})
        Me.panOrgJed.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOrgJed, Me.btnListOrgJed})
        Me.panProfitniCentar.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProfitniCentar, Me.btnListProfitniCentri})
        Me.panArtical.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblArtikl, Me.btnListArtikli})
        Me.panArtGroupMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNadGrupa, Me.btnListNadGroups})
        Me.panGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.btnListGrupe})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Artikli u prodajnim nalozima"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_FIN_SO_ARTIKLI_POJED"
    End Sub

End Class

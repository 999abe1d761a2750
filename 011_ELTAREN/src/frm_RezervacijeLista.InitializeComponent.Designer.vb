Partial Class frm_RezervacijeLista

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 455, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(296, 24), .TabIndex = 6}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.panResurs = New System.Windows.Forms.Panel() With {.Name = "panResurs", .Visible = False, .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panStatus = New System.Windows.Forms.Panel() With {.Name = "panStatus", .Visible = False, .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.panOrgJed = New System.Windows.Forms.Panel() With {.Name = "panOrgJed", .Visible = False, .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.panKontakt = New System.Windows.Forms.Panel() With {.Name = "panKontakt", .Visible = False, .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.bwWork = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(90, 30), .TabIndex = 17}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(294, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(667, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 6}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Location = New System.Drawing.Point(198, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListResurs = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListResurs", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(390, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 4}
        Me.btnStatusLista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStatusLista", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListOrgJed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrgJed", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filtriranje redaka", .Location = New System.Drawing.Point(511, 6), .Size = New System.Drawing.Size(150, 30), .TabIndex = 5}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "LISTA REZERVACIJA", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.cmbYear = New System.Windows.Forms.ComboBox() With {.Name = "cmbYear", .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(90, 24), .TabIndex = 4, .Visible = False}
        Me.cbGodina = New System.Windows.Forms.CheckBox() With {.Name = "cbGodina", .Text = "Godina", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Partner", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(135, 21), .TabIndex = 5}
        Me.cbResurs = New System.Windows.Forms.CheckBox() With {.Name = "cbResurs", .Text = "Resurs", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 7}
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSearch", .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(230, 24), .TabIndex = 2}
        Me.cbStatus = New System.Windows.Forms.CheckBox() With {.Name = "cbStatus", .Text = "Status", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(135, 21), .TabIndex = 13}
        Me.lblOrgJed = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrgJed", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbOrgJed = New System.Windows.Forms.CheckBox() With {.Name = "cbOrgJed", .Text = "Org. jedinica", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(135, 21), .TabIndex = 15}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblResurs = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResurs", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.dtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStart", .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.dtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEnd", .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbKontakt = New System.Windows.Forms.CheckBox() With {.Name = "cbKontakt", .Text = "Kontakt", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 11}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Traži:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnPrint, Me.btnExportExcel, Me.btnFilter, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.Label2, Me.txtSearch, Me.cbGodina, Me.cmbYear, Me.cbDate, Me.panDate, Me.cbResurs})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panResurs, Me.cbCompany, Me.panCompany, Me.cbKontakt, Me.panKontakt, Me.cbStatus, Me.panStatus, Me.cbOrgJed})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panOrgJed, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panResurs.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResurs, Me.btnListResurs})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panKontakt.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.btnListContacts})
        Me.panStatus.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatus, Me.btnStatusLista})
        Me.panOrgJed.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOrgJed, Me.btnListOrgJed})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Lista rezervacija"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RezervacijeLista"
    End Sub

End Class

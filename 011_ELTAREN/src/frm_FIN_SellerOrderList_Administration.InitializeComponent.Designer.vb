Partial Class frm_FIN_SellerOrderList_Administration

    ' The seller order list: its title above; in SplitContainer1 the search settings on the left (pan1:
    ' each filter's check box beside its panel of value and list button, which the box shows) with the
    ' result under them, the orders and their buttons on the right; below, panSelect (accept, cancel) for
    ' a chooser or pan2 (close) for the list (the code shows one).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSize = New System.Drawing.Size(1180, 720)
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1180, 44)}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(340, 640), .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Location = New System.Drawing.Point(134, 86), .Size = New System.Drawing.Size(192, 27)}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Location = New System.Drawing.Point(134, 176), .Size = New System.Drawing.Size(192, 52)}
        Me.dtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStart", .Location = New System.Drawing.Point(32, 1), .Size = New System.Drawing.Size(156, 21), .TabIndex = 14}
        Me.dtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEnd", .Location = New System.Drawing.Point(32, 27), .Size = New System.Drawing.Size(156, 21), .TabIndex = 16}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(1180, 640), .FixedPanel = System.Windows.Forms.FixedPanel.Panel1, .SplitterDistance = 340}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1180, 44)}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser", .Location = New System.Drawing.Point(134, 232), .Size = New System.Drawing.Size(192, 27)}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panStatus = New System.Windows.Forms.Panel() With {.Name = "panStatus", .Location = New System.Drawing.Point(134, 263), .Size = New System.Drawing.Size(192, 27)}
        Me.panOrgJed = New System.Windows.Forms.Panel() With {.Name = "panOrgJed", .Location = New System.Drawing.Point(134, 294), .Size = New System.Drawing.Size(192, 27)}
        Me.panKontakt = New System.Windows.Forms.Panel() With {.Name = "panKontakt", .Location = New System.Drawing.Point(134, 117), .Size = New System.Drawing.Size(192, 27)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 8}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "", .Location = New System.Drawing.Point(6, 389), .Size = New System.Drawing.Size(324, 60), .TextAlign = System.Drawing.ContentAlignment.TopLeft}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(680, 208), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 34}
        Me.bwWork = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(6, 325), .Size = New System.Drawing.Size(100, 30), .TabIndex = 26}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(680, 106), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 31}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(1078, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 37}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Location = New System.Drawing.Point(680, 72), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 30}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Location = New System.Drawing.Point(680, 38), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 29}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Novi nalog", .Location = New System.Drawing.Point(680, 4), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 28}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Prihvati", .Location = New System.Drawing.Point(978, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 35}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Odustani", .Location = New System.Drawing.Point(1078, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 36}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 19}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 6}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(680, 140), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 32}
        Me.btnStatusLista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStatusLista", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 22}
        Me.btnListOrgJed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrgJed", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 25}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 9}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(680, 174), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 33}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "", .Dock = System.Windows.Forms.DockStyle.Top, .Size = New System.Drawing.Size(1180, 36), .Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Location = New System.Drawing.Point(6, 365), .Size = New System.Drawing.Size(324, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(324, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.cmbYear = New System.Windows.Forms.ComboBox() With {.Name = "cmbYear", .Location = New System.Drawing.Point(134, 148), .Size = New System.Drawing.Size(192, 21), .TabIndex = 11}
        Me.cbGodina = New System.Windows.Forms.CheckBox() With {.Name = "cbGodina", .Text = "Godina", .Location = New System.Drawing.Point(6, 148), .Size = New System.Drawing.Size(124, 22), .TabIndex = 10}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Firma", .Location = New System.Drawing.Point(6, 86), .Size = New System.Drawing.Size(124, 22), .TabIndex = 4}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(0, 28), .Size = New System.Drawing.Size(30, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 15}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(30, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 13}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Datum", .Location = New System.Drawing.Point(6, 176), .Size = New System.Drawing.Size(124, 22), .TabIndex = 12}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "Korisnik", .Location = New System.Drawing.Point(6, 232), .Size = New System.Drawing.Size(124, 22), .TabIndex = 17}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Aktivnost:", .Location = New System.Drawing.Point(6, 59), .Size = New System.Drawing.Size(124, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 2}
        Me.cmbComplete = New System.Windows.Forms.ComboBox() With {.Name = "cmbComplete", .Location = New System.Drawing.Point(134, 59), .Size = New System.Drawing.Size(190, 21), .TabIndex = 3}
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSearch", .Location = New System.Drawing.Point(134, 32), .Size = New System.Drawing.Size(190, 21), .TabIndex = 1}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Traži:", .Location = New System.Drawing.Point(6, 32), .Size = New System.Drawing.Size(124, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 0}
        Me.cbStatus = New System.Windows.Forms.CheckBox() With {.Name = "cbStatus", .Text = "Status", .Location = New System.Drawing.Point(6, 263), .Size = New System.Drawing.Size(124, 22), .TabIndex = 20}
        Me.lblOrgJed = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrgJed", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 24}
        Me.cbOrgJed = New System.Windows.Forms.CheckBox() With {.Name = "cbOrgJed", .Text = "Org. jedinica", .Location = New System.Drawing.Point(6, 294), .Size = New System.Drawing.Size(124, 22), .TabIndex = 23}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 21}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 5}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 18}
        Me.cbKontakt = New System.Windows.Forms.CheckBox() With {.Name = "cbKontakt", .Text = "Kontakt", .Location = New System.Drawing.Point(6, 117), .Size = New System.Drawing.Size(124, 22), .TabIndex = 7}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(4, 4), .Size = New System.Drawing.Size(670, 632), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 27}
        Me.cmbComplete.Items.AddRange(New Object() {"Otvoreni", "Zatvoreni", "Svi"})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.SplitContainer1.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.Label2, Me.txtSearch, Me.Label1, Me.cmbComplete, Me.cbCompany, Me.panCompany, Me.cbKontakt})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panKontakt, Me.cbGodina, Me.cmbYear, Me.cbDate, Me.panDate, Me.cbUser, Me.panUser, Me.cbStatus})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panStatus, Me.cbOrgJed, Me.panOrgJed, Me.btnFind, Me.lblTitle1, Me.lblResult})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panKontakt.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.btnListContacts})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers})
        Me.panStatus.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatus, Me.btnStatusLista})
        Me.panOrgJed.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOrgJed, Me.btnListOrgJed})
        Me.SplitContainer1.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnPrint, Me.btnExportExcel, Me.btnFilter, Me.btnAkcije})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose})
        Me.Text = "Prodajni nalozi"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_SellerOrderList_Administration"
    End Sub

End Class

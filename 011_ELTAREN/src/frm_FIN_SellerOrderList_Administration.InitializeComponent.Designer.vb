Partial Class frm_FIN_SellerOrderList_Administration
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
        Me.dtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStart", .Location = New System.Drawing.Point(4, 4), .Size = New System.Drawing.Size(120, 24)}
        Me.dtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEnd", .Location = New System.Drawing.Point(130, 4), .Size = New System.Drawing.Size(120, 24)}
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtStart, Me.dtEnd})
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect"}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.panStatus = New System.Windows.Forms.Panel() With {.Name = "panStatus"}
        Me.panOrgJed = New System.Windows.Forms.Panel() With {.Name = "panOrgJed"}
        Me.panKontakt = New System.Windows.Forms.Panel() With {.Name = "panKontakt"}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(4, 4), .Size = New System.Drawing.Size(174, 24)}
        Me.panKontakt.Controls.Add(Me.lblContact)
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 24}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(874, 40), .Size = New System.Drawing.Size(104, 30)}
        Me.bwWork = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnStatusLista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStatusLista", .Text = "StatusLista", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOrgJed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrgJed", .Text = "ListOrgJed", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbYear = New System.Windows.Forms.ComboBox() With {.Name = "cmbYear", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGodina = New System.Windows.Forms.CheckBox() With {.Name = "cbGodina", .Text = "Godina", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "User", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbComplete = New System.Windows.Forms.ComboBox() With {.Name = "cmbComplete", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbComplete.Items.AddRange(New Object() {"Otvoreni", "Zatvoreni", "Svi"})
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSearch", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbStatus = New System.Windows.Forms.CheckBox() With {.Name = "cbStatus", .Text = "Status", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOrgJed = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrgJed", .Text = "OrgJed", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbOrgJed = New System.Windows.Forms.CheckBox() With {.Name = "cbOrgJed", .Text = "OrgJed", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "Status", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbKontakt = New System.Windows.Forms.CheckBox() With {.Name = "cbKontakt", .Text = "Kontakt", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 182), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.cmbYear, Me.cbGodina, Me.cbCompany, Me.Label8, Me.Label6})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbDate, Me.cbUser, Me.Label1, Me.cmbComplete, Me.txtSearch, Me.Label2, Me.cbStatus, Me.lblOrgJed})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbOrgJed, Me.lblStatus, Me.lblCompany, Me.lblUserAssign, Me.cbKontakt, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnDelete, Me.btnDetail, Me.btnAdd, Me.btnOK, Me.btnCancel})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListUsers, Me.btnListComp, Me.btnExportExcel, Me.btnStatusLista, Me.btnListOrgJed, Me.btnListContacts, Me.btnFilter})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panCompany, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panUser, Me.SplitContainer2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panStatus, Me.panOrgJed, Me.panKontakt, Me.lblResult})
        Me.panButtonArea.Controls.Add(Me.btnAkcije)
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 544)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_SellerOrderList_Administration"
    End Sub

End Class

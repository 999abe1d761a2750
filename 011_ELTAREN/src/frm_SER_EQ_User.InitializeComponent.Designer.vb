Partial Class frm_SER_EQ_User
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Pan4 = New System.Windows.Forms.Panel() With {.Name = "Pan4"}
        Me.pan6 = New System.Windows.Forms.Panel() With {.Name = "pan6"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1"}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.Pan5 = New System.Windows.Forms.Panel() With {.Name = "Pan5"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "ShowLocation", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOrganizationUnits = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrganizationUnits", .Text = "ListOrganizationUnits", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOcupation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOcupation", .Text = "ListOcupation", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPay", .Text = "Pay", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Conrespondation", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEvidencije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEvidencije", .Text = "Evidencije", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "Mail", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail2", .Text = "Mail2", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUSR_IS_EMPLOYEE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUSR_IS_EMPLOYEE", .Text = "USR IS EMPLOYEE", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblActivity = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblActivity", .Text = "Activity", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOrganizationUnit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrganizationUnit", .Text = "OrganizationUnit", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOcupation = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOcupation", .Text = "Ocupation", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statAdmin = New System.Windows.Forms.Label() With {.Name = "statAdmin", .Text = "Admin", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbAdmin = New System.Windows.Forms.CheckBox() With {.Name = "cbAdmin", .Text = "Admin", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblAdmin = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAdmin", .Text = "Admin", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSelectAll = New System.Windows.Forms.CheckBox() With {.Name = "cbSelectAll", .Text = "SelectAll", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statZaporka = New System.Windows.Forms.Label() With {.Name = "statZaporka", .Text = "Zaporka", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statFirstName = New System.Windows.Forms.Label() With {.Name = "statFirstName", .Text = "FirstName", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statFamilyName = New System.Windows.Forms.Label() With {.Name = "statFamilyName", .Text = "FamilyName", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statUserName = New System.Windows.Forms.Label() With {.Name = "statUserName", .Text = "UserName", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statOrgUnit = New System.Windows.Forms.Label() With {.Name = "statOrgUnit", .Text = "OrgUnit", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statWorkPlace = New System.Windows.Forms.Label() With {.Name = "statWorkPlace", .Text = "WorkPlace", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statOIB = New System.Windows.Forms.Label() With {.Name = "statOIB", .Text = "OIB", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statSifra = New System.Windows.Forms.Label() With {.Name = "statSifra", .Text = "Sifra", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbActivity = New System.Windows.Forms.CheckBox() With {.Name = "cbActivity", .Text = "Activity", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statActivity = New System.Windows.Forms.Label() With {.Name = "statActivity", .Text = "Activity", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUSR_IS_EMPLOYEE = New System.Windows.Forms.CheckBox() With {.Name = "cbUSR_IS_EMPLOYEE", .Text = "USR IS EMPLOYEE", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail2", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTelPrvate = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelPrvate", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTelBuss = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelBuss", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMob = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMob", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSifra = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSifra", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPassword", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUserName", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSurname = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSurname", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.grdRights = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdRights", .Location = New System.Drawing.Point(8, 378), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbState, Me.Label23, Me.lblMail, Me.lblMail2, Me.lblUSR_IS_EMPLOYEE, Me.lblActivity, Me.lblOrganizationUnit, Me.lblOcupation})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statAdmin, Me.cbAdmin, Me.lblAdmin, Me.cbSelectAll, Me.statZaporka, Me.statFirstName, Me.statFamilyName, Me.statUserName})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.Label6, Me.Label10, Me.Label9, Me.Label14, Me.Label13, Me.Label16, Me.lblTitle1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.statOrgUnit, Me.statWorkPlace, Me.statOIB, Me.statSifra, Me.cbActivity, Me.statActivity, Me.cbUSR_IS_EMPLOYEE})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label20, Me.txtStreet, Me.txtMail2, Me.txtMail, Me.txtFAX, Me.txtTelPrvate, Me.txtTelBuss, Me.txtMob})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtSifra, Me.txtPassword, Me.txtUserName, Me.txtOIB, Me.txtSurname, Me.txtName, Me.txtDescription, Me.Label21})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label22, Me.cmbTown, Me.cmbZIP, Me.grdRights})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnShowLocation, Me.btnSave, Me.btnClose, Me.btnCancel, Me.btnEdit, Me.btnListOrganizationUnits, Me.btnListOcupation, Me.btnPay})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnConrespondation, Me.btnEvidencije, Me.btnDokumenti})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Pan4, Me.pan6, Me.pan2, Me.pan1, Me.SplitContainer1, Me.pan3, Me.UltraTabControl1, Me.UltraTabSharedControlsPage1})
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "TAB_BASE", .Text = "TAB_BASE"}, New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "TAB_DESC", .Text = "TAB_DESC"}})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabSharedControlsPage2, Me.UltraTabSharedControlsPage3, Me.UltraTabPageControl1, Me.UltraTabPageControl4, Me.UltraTabPageControl2, Me.Pan5, Me.UltraTabPageControl3})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 740)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_EQ_User"
    End Sub

End Class

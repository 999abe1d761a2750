Partial Class frm_SER_EQ_User
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Pan4 = New System.Windows.Forms.Panel() With {.Name = "Pan4", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 0}
        Me.pan6 = New System.Windows.Forms.Panel() With {.Name = "pan6", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 2}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1", .TabIndex = 0}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4", .TabIndex = 2}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2", .TabIndex = 1}
        Me.Pan5 = New System.Windows.Forms.Panel() With {.Name = "Pan5"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = ""}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnListOrganizationUnits = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrganizationUnits", .Text = "...", .Location = New System.Drawing.Point(325, 211), .Size = New System.Drawing.Size(26, 24), .TabIndex = 17}
        Me.btnListOcupation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOcupation", .Text = "...", .Location = New System.Drawing.Point(325, 182), .Size = New System.Drawing.Size(26, 24), .TabIndex = 14}
        Me.btnPay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPay", .Text = "Plaće", .Size = New System.Drawing.Size(90, 30), .TabIndex = 5}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = ""}
        Me.btnEvidencije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEvidencije", .Text = ""}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(506, 95), .Size = New System.Drawing.Size(220, 24), .TabIndex = 34}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "Zaposlenik:", .Location = New System.Drawing.Point(8, 301), .Size = New System.Drawing.Size(120, 21), .TabIndex = 24}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(506, 240), .Size = New System.Drawing.Size(220, 24), .TabIndex = 45}
        Me.lblMail2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail2", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(506, 269), .Size = New System.Drawing.Size(220, 24), .TabIndex = 48}
        Me.lblUSR_IS_EMPLOYEE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUSR_IS_EMPLOYEE", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(132, 298), .Size = New System.Drawing.Size(50, 24), .TabIndex = 25}
        Me.lblActivity = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblActivity", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(132, 240), .Size = New System.Drawing.Size(50, 24), .TabIndex = 19}
        Me.lblOrganizationUnit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrganizationUnit", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(132, 211), .Size = New System.Drawing.Size(189, 24), .TabIndex = 16}
        Me.lblOcupation = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOcupation", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(132, 182), .Size = New System.Drawing.Size(189, 24), .TabIndex = 13}
        Me.statAdmin = New System.Windows.Forms.Label() With {.Name = "statAdmin", .Text = "Administrator:", .Location = New System.Drawing.Point(8, 272), .Size = New System.Drawing.Size(120, 21), .TabIndex = 21}
        Me.cbAdmin = New System.Windows.Forms.CheckBox() With {.Name = "cbAdmin", .Text = "Da", .Location = New System.Drawing.Point(132, 269), .Size = New System.Drawing.Size(60, 24), .TabIndex = 23}
        Me.lblAdmin = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAdmin", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(132, 269), .Size = New System.Drawing.Size(50, 24), .TabIndex = 22}
        Me.cbSelectAll = New System.Windows.Forms.CheckBox() With {.Name = "cbSelectAll", .Text = "Označi sve", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(96, 24), .TabIndex = 0}
        Me.statZaporka = New System.Windows.Forms.Label() With {.Name = "statZaporka", .Text = "Zaporka:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(120, 21), .TabIndex = 10}
        Me.statFirstName = New System.Windows.Forms.Label() With {.Name = "statFirstName", .Text = "Ime:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(120, 21), .TabIndex = 0}
        Me.statFamilyName = New System.Windows.Forms.Label() With {.Name = "statFamilyName", .Text = "Prezime:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(120, 21), .TabIndex = 2}
        Me.statUserName = New System.Windows.Forms.Label() With {.Name = "statUserName", .Text = "Korisničko ime:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(120, 21), .TabIndex = 8}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Ulica:", .Location = New System.Drawing.Point(372, 11), .Size = New System.Drawing.Size(130, 21), .TabIndex = 27}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Poštanski broj:", .Location = New System.Drawing.Point(372, 40), .Size = New System.Drawing.Size(130, 21), .TabIndex = 29}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Mjesto:", .Location = New System.Drawing.Point(372, 69), .Size = New System.Drawing.Size(130, 21), .TabIndex = 31}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Država:", .Location = New System.Drawing.Point(372, 98), .Size = New System.Drawing.Size(130, 21), .TabIndex = 33}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Telefon (posao):", .Location = New System.Drawing.Point(372, 127), .Size = New System.Drawing.Size(130, 21), .TabIndex = 35}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Telefon (privatni):", .Location = New System.Drawing.Point(372, 156), .Size = New System.Drawing.Size(130, 21), .TabIndex = 37}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Mobitel:", .Location = New System.Drawing.Point(372, 185), .Size = New System.Drawing.Size(130, 21), .TabIndex = 39}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = ""}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.statOrgUnit = New System.Windows.Forms.Label() With {.Name = "statOrgUnit", .Text = "Org. jedinica:", .Location = New System.Drawing.Point(8, 214), .Size = New System.Drawing.Size(120, 21), .TabIndex = 15}
        Me.statWorkPlace = New System.Windows.Forms.Label() With {.Name = "statWorkPlace", .Text = "Radno mjesto:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(120, 21), .TabIndex = 12}
        Me.statOIB = New System.Windows.Forms.Label() With {.Name = "statOIB", .Text = "OIB:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(120, 21), .TabIndex = 4}
        Me.statSifra = New System.Windows.Forms.Label() With {.Name = "statSifra", .Text = "Šifra:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(120, 21), .TabIndex = 6}
        Me.cbActivity = New System.Windows.Forms.CheckBox() With {.Name = "cbActivity", .Text = "Da", .Location = New System.Drawing.Point(132, 240), .Size = New System.Drawing.Size(60, 24), .TabIndex = 20}
        Me.statActivity = New System.Windows.Forms.Label() With {.Name = "statActivity", .Text = "Aktivan:", .Location = New System.Drawing.Point(8, 243), .Size = New System.Drawing.Size(120, 21), .TabIndex = 18}
        Me.cbUSR_IS_EMPLOYEE = New System.Windows.Forms.CheckBox() With {.Name = "cbUSR_IS_EMPLOYEE", .Text = "Da", .Location = New System.Drawing.Point(132, 298), .Size = New System.Drawing.Size(60, 24), .TabIndex = 26}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "Fax:", .Location = New System.Drawing.Point(372, 214), .Size = New System.Drawing.Size(130, 21), .TabIndex = 41}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(506, 8), .Size = New System.Drawing.Size(220, 24), .TabIndex = 28}
        Me.txtMail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail2", .Location = New System.Drawing.Point(506, 269), .Size = New System.Drawing.Size(220, 24), .TabIndex = 47}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(506, 240), .Size = New System.Drawing.Size(220, 24), .TabIndex = 44}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(506, 211), .Size = New System.Drawing.Size(180, 24), .TabIndex = 42}
        Me.txtTelPrvate = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelPrvate", .Location = New System.Drawing.Point(506, 153), .Size = New System.Drawing.Size(180, 24), .TabIndex = 38}
        Me.txtTelBuss = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelBuss", .Location = New System.Drawing.Point(506, 124), .Size = New System.Drawing.Size(180, 24), .TabIndex = 36}
        Me.txtMob = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMob", .Location = New System.Drawing.Point(506, 182), .Size = New System.Drawing.Size(180, 24), .TabIndex = 40}
        Me.txtSifra = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSifra", .Location = New System.Drawing.Point(132, 95), .Size = New System.Drawing.Size(100, 24), .TabIndex = 7}
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPassword", .Location = New System.Drawing.Point(132, 153), .Size = New System.Drawing.Size(180, 24), .TabIndex = 11, .PasswordChar = "*"c}
        Me.txtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUserName", .Location = New System.Drawing.Point(132, 124), .Size = New System.Drawing.Size(180, 24), .TabIndex = 9}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(132, 66), .Size = New System.Drawing.Size(150, 24), .TabIndex = 5}
        Me.txtSurname = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSurname", .Location = New System.Drawing.Point(132, 37), .Size = New System.Drawing.Size(220, 24), .TabIndex = 3}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(132, 8), .Size = New System.Drawing.Size(220, 24), .TabIndex = 1}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .TabIndex = 0}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "E-mail:", .Location = New System.Drawing.Point(372, 243), .Size = New System.Drawing.Size(130, 21), .TabIndex = 43}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "E-mail 2:", .Location = New System.Drawing.Point(372, 272), .Size = New System.Drawing.Size(130, 21), .TabIndex = 46}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(506, 66), .Size = New System.Drawing.Size(220, 24), .TabIndex = 32}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(506, 37), .Size = New System.Drawing.Size(120, 24), .TabIndex = 30}
        Me.grdRights = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdRights", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 1}
        Dim UltraTabControl1_Tab1 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "TAB_BASE", .Text = "OSNOVNI PODACI", .TabPage = Me.UltraTabPageControl1}
        Dim UltraTabControl1_Tab2 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "TAB_RIGHTS", .Text = "PRAVA", .TabPage = Me.UltraTabPageControl2}
        Dim UltraTabControl1_Tab3 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "TAB_DESC", .Text = "NAPOMENA", .TabPage = Me.UltraTabPageControl4}
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTabControl1_Tab1, UltraTabControl1_Tab2, UltraTabControl1_Tab3})
        Me.UltraTabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabPageControl1, Me.UltraTabPageControl2, Me.UltraTabPageControl4})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose, Me.btnDokumenti, Me.btnPay})
        Me.UltraTabPageControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Pan4})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.statFirstName, Me.txtName, Me.statFamilyName, Me.txtSurname, Me.statOIB, Me.txtOIB, Me.statSifra, Me.txtSifra})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.statUserName, Me.txtUserName, Me.statZaporka, Me.txtPassword, Me.statWorkPlace, Me.lblOcupation, Me.btnListOcupation, Me.statOrgUnit})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOrganizationUnit, Me.btnListOrganizationUnits, Me.statActivity, Me.lblActivity, Me.cbActivity, Me.statAdmin, Me.lblAdmin, Me.cbAdmin})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label23, Me.lblUSR_IS_EMPLOYEE, Me.cbUSR_IS_EMPLOYEE, Me.Label7, Me.txtStreet, Me.Label6, Me.cmbZIP, Me.Label10})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbTown, Me.Label9, Me.cmbState, Me.Label14, Me.txtTelBuss, Me.Label13, Me.txtTelPrvate, Me.Label16})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtMob, Me.Label20, Me.txtFAX, Me.Label21, Me.txtMail, Me.lblMail, Me.Label22, Me.txtMail2})
        Me.Pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMail2})
        Me.UltraTabPageControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdRights, Me.pan6})
        Me.pan6.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbSelectAll})
        Me.UltraTabPageControl4.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtDescription})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabControl1, Me.panButtonArea, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Text = "Korisnik"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_EQ_User"
    End Sub

End Class

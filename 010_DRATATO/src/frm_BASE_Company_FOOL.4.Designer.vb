Partial Class frm_BASE_Company_FOOL
    Inherits System.Windows.Forms.Form

    ' The layout of this card was not kept: the controls are created here in a plain grid,
    ' fields in the main panel, buttons in the bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpRabat = New System.Windows.Forms.GroupBox() With {.Name = "grpRabat"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwCrate = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip2"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer3"}
        Me.btnSiteDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSiteDetail", .Text = "SiteDetail", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSiteAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSiteAdd", .Text = "SiteAdd", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Detail Copy", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCheckCompany = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCheckCompany", .Text = "CheckCompany", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCRM = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCRM", .Text = "CRM", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnShowLocationDelivery = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocationDelivery", .Text = "ShowLocationDelivery", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "ShowLocation", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Conrespondation", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "NewNote", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListDistributer = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDistributer", .Text = "ListDistributer", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupDelete", .Text = "GroupDelete", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupAdd", .Text = "GroupAdd", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnContactDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDelete", .Text = "ContactDelete", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnContactDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDetail", .Text = "ContactDetail", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnContactAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactAdd", .Text = "ContactAdd", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSiteDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSiteDelete", .Text = "SiteDelete", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.txtStreet_Delivery = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet_Delivery", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMB", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtZiro = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtZiro", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPhone", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtWEB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtWEB", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtCompanyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtCompanyName", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDistributer = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDistributer", .Text = "Distributer", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "Mail", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblWEB = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblWEB", .Text = "WEB", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbZIP_Delivery = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP_Delivery", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTown_Delivery = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown_Delivery", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbState_Delivery = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState_Delivery", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.neRabat = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neRabat", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.neOdgodaPlacanja = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neOdgodaPlacanja", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_COMPANY_INFO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_COMPANY_INFO", .Text = "COMPANY INFO", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCOMPANY_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCOMPANY_IS_GDPR", .Text = "COMPANY IS GDPR", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCOMPANY_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCOMPANY_IS_GDPR", .Text = "COMPANY IS GDPR", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPoslovnaJedinica = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPoslovnaJedinica", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "Title5", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.statMB = New System.Windows.Forms.Label() With {.Name = "statMB", .Text = "MB", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.statOIB = New System.Windows.Forms.Label() With {.Name = "statOIB", .Text = "OIB", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.statCampaign = New System.Windows.Forms.Label() With {.Name = "statCampaign", .Text = "Campaign", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.statDistributer = New System.Windows.Forms.Label() With {.Name = "statDistributer", .Text = "Distributer", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.grdContacts = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdContacts", .Location = New System.Drawing.Point(8, 406), .Size = New System.Drawing.Size(360, 200)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(378, 406), .Size = New System.Drawing.Size(360, 200)}
        Me.grdCompanys = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdCompanys", .Location = New System.Drawing.Point(8, 612), .Size = New System.Drawing.Size(360, 200)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtStreet_Delivery, Me.txtOIB, Me.txtMB, Me.txtZiro, Me.txtPhone, Me.txtFAX, Me.txtMail, Me.txtWEB})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtStreet, Me.txtCompanyName, Me.txtDescription, Me.lblUserAssign, Me.lblDistributer, Me.cmbZIP, Me.lblMail, Me.lblWEB})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbTown, Me.cmbState, Me.cmbZIP_Delivery, Me.cmbTown_Delivery, Me.cmbState_Delivery, Me.Label17, Me.neRabat, Me.Label18})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label19, Me.Label20, Me.neOdgodaPlacanja, Me.lbl_COMPANY_INFO, Me.Label25, Me.cbCOMPANY_IS_GDPR, Me.lblCOMPANY_IS_GDPR, Me.Label21})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtPoslovnaJedinica, Me.lblTitle2, Me.lblTitle5, Me.Label10, Me.Label15, Me.lblTitle1, Me.Label8, Me.Label12})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.Label5, Me.lblTitle3, Me.Label2, Me.statMB, Me.Label11, Me.Label3, Me.Label16})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.Label9, Me.statOIB, Me.Label6, Me.Label13, Me.statCampaign, Me.lblTitle, Me.statDistributer})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdContacts, Me.grdItems, Me.grdCompanys})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSiteDetail, Me.btnSiteAdd, Me.btnDokumenti, Me.btnDetail_Copy, Me.btnAkcije, Me.btnCheckCompany, Me.btnCRM, Me.btnShowLocationDelivery})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnShowLocation, Me.btnListUsers, Me.btnSave, Me.btnClose, Me.btnCancel, Me.btnEdit, Me.btnConrespondation, Me.btnNewNote})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListDistributer, Me.btnGroupDelete, Me.btnGroupAdd, Me.btnContactDelete, Me.btnContactDetail, Me.btnContactAdd, Me.btnSiteDelete})
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 110
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.AutoScroll = True
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan3)
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_Company_FOOL"
    End Sub

End Class

Partial Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    ' The layout of this card was not kept: the controls are created here in a plain grid,
    ' fields in the main panel, buttons in the bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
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
        Me.btnListDistributer = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDistributer", .Text = "ListDistributer", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnContactDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDelete", .Text = "ContactDelete", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnContactDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDetail", .Text = "ContactDetail", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnContactAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactAdd", .Text = "ContactAdd", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupDelete", .Text = "GroupDelete", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupAdd", .Text = "GroupAdd", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Detail Copy", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnShowLocationDelivery = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocationDelivery", .Text = "ShowLocationDelivery", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "ShowLocation", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Conrespondation", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "NewNote", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblDistributer = New System.Windows.Forms.Label() With {.Name = "lblDistributer", .Text = "Distributer", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCOMPANY_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCOMPANY_IS_GDPR", .Text = "COMPANY IS GDPR", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCOMPANY_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCOMPANY_IS_GDPR", .Text = "COMPANY IS GDPR", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPoslovnaJedinica = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPoslovnaJedinica", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtGLN = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtGLN", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtState_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtState_Delivery", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "Title5", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New System.Windows.Forms.TextBox() With {.Name = "txtDescription", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTown_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtTown_Delivery", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTown = New System.Windows.Forms.TextBox() With {.Name = "txtTown", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtZIP_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtZIP_Delivery", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtStreet_Delivery", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtZIP = New System.Windows.Forms.TextBox() With {.Name = "txtZIP", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet = New System.Windows.Forms.TextBox() With {.Name = "txtStreet", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtState = New System.Windows.Forms.TextBox() With {.Name = "txtState", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtCompanyName = New System.Windows.Forms.TextBox() With {.Name = "txtCompanyName", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFAX = New System.Windows.Forms.TextBox() With {.Name = "txtFAX", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPhone = New System.Windows.Forms.TextBox() With {.Name = "txtPhone", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblWEB = New System.Windows.Forms.LinkLabel() With {.Name = "lblWEB", .Text = "WEB", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail = New System.Windows.Forms.LinkLabel() With {.Name = "lblMail", .Text = "Mail", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New System.Windows.Forms.TextBox() With {.Name = "txtMail", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtWEB = New System.Windows.Forms.TextBox() With {.Name = "txtWEB", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.statCampaign = New System.Windows.Forms.Label() With {.Name = "statCampaign", .Text = "Campaign", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New System.Windows.Forms.Label() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyMain = New System.Windows.Forms.LinkLabel() With {.Name = "lblCompanyMain", .Text = "CompanyMain", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.grdContacts = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdContacts", .Location = New System.Drawing.Point(8, 350), .Size = New System.Drawing.Size(360, 200)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(378, 350), .Size = New System.Drawing.Size(360, 200)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDistributer, Me.Label25, Me.cbCOMPANY_IS_GDPR, Me.lblCOMPANY_IS_GDPR, Me.Label21, Me.txtPoslovnaJedinica, Me.Label4, Me.txtGLN})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtState_Delivery, Me.lblTitle2, Me.lblTitle5, Me.Label10, Me.Label15, Me.txtDescription, Me.txtTown_Delivery, Me.lblTitle1})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.txtTown, Me.txtZIP_Delivery, Me.Label12, Me.Label7, Me.lblTitle3, Me.txtStreet_Delivery, Me.txtZIP})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.Label11, Me.Label3, Me.txtStreet, Me.txtState, Me.Label16, Me.txtCompanyName, Me.Label14})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label9, Me.txtFAX, Me.txtPhone, Me.Label6, Me.Label13, Me.lblWEB, Me.lblMail, Me.txtMail})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWEB, Me.statCampaign, Me.lblUserAssign, Me.lblTitle, Me.Label1, Me.lblCompanyMain, Me.Label17, Me.grdContacts})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListDistributer, Me.btnContactDelete, Me.btnContactDetail, Me.btnContactAdd, Me.btnGroupDelete, Me.btnGroupAdd, Me.btnDokumenti, Me.btnDetail_Copy})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnShowLocationDelivery, Me.btnShowLocation, Me.btnListUsers, Me.btnSave, Me.btnClose, Me.btnCancel, Me.btnEdit, Me.btnConrespondation})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnNewNote})
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 76
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.AutoScroll = True
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan3)
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_CompanySite_FOOL"
    End Sub

End Class

Partial Class frm_BASE_Contact_FOOL_CK
    Inherits System.Windows.Forms.Form

    ' The layout of this card was not kept: the controls are created here in a plain grid,
    ' fields in the main panel, buttons in the bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip2"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCompanyDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCompanyDetail", .Text = "CompanyDetail", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupList", .Text = "GroupList", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Conrespondation", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "NewNote", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Detail Copy", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageCapture = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageCapture", .Text = "ImageCapture", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageDelete", .Text = "ImageDelete", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageADD = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageADD", .Text = "ImageADD", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "ShowLocation", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDeleteCompany = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteCompany", .Text = "DeleteCompany", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail2", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTitle = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTitle", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDepartment = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDepartment", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPersonRole = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPersonRole", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTelPrvate = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelPrvate", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMob = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMob", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFamilyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFamilyName", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbSEX = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbSEX", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail2", .Text = "Mail2", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "Mail", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtZupanija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtZupanija", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOpcina = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpcina", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtKotar = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKotar", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCONTACT_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCONTACT_IS_GDPR", .Text = "CONTACT IS GDPR", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCONTACT_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCONTACT_IS_GDPR", .Text = "CONTACT IS GDPR", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox() With {.Name = "PictureBoxMAIN", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.datBirthday = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "datBirthday", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNotCall = New System.Windows.Forms.CheckBox() With {.Name = "cbNotCall", .Text = "NotCall", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "Title5", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.statCampaign = New System.Windows.Forms.Label() With {.Name = "statCampaign", .Text = "Campaign", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPhone", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFAX, Me.lblUserAssign, Me.txtMail, Me.lblCompany, Me.txtMail2, Me.txtTitle, Me.txtDepartment, Me.txtPersonRole})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtTelPrvate, Me.txtMob, Me.txtOIB, Me.txtFamilyName, Me.txtName, Me.Label17, Me.cmbSEX, Me.lblMail2})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMail, Me.txtZupanija, Me.Label22, Me.txtOpcina, Me.Label18, Me.txtKotar, Me.Label14, Me.Label25})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbCONTACT_IS_GDPR, Me.lblCONTACT_IS_GDPR, Me.lblTitle, Me.txtDescription, Me.Label12, Me.Label11, Me.Label16, Me.Label15})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtStreet, Me.cmbTown, Me.cmbZIP, Me.cmbState, Me.PictureBoxMAIN, Me.datBirthday, Me.Label20, Me.Label5})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label19, Me.Label7, Me.cbNotCall, Me.Label1, Me.lblTitle2, Me.Label10, Me.lblTitle5, Me.Label3})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.Label13, Me.lblTitle4, Me.Label8, Me.lblTitle1, Me.Label21, Me.lblTitle3, Me.statCampaign})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.Label9, Me.Label6, Me.txtPhone})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListComp, Me.btnCompanyDetail, Me.btnCancel, Me.btnEdit, Me.btnClose, Me.btnSave, Me.btnGroupList, Me.btnConrespondation})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnNewNote, Me.btnDetail_Copy, Me.btnImageCapture, Me.btnListUsers, Me.btnImageDelete, Me.btnImageADD, Me.btnShowLocation, Me.btnDeleteCompany})
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 76
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.AutoScroll = True
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan3)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_Contact_FOOL_CK"
    End Sub

End Class

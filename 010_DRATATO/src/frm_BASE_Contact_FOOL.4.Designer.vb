Partial Class frm_BASE_Contact_FOOL
    Inherits System.Windows.Forms.Form

    ' The layout of this card was not kept: the controls are created here in a plain grid,
    ' fields in the main panel, buttons in the bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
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
        Me.btnCRM = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCRM", .Text = "CRM", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnWhatsApp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnWhatsApp", .Text = "WhatsApp", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupList", .Text = "GroupList", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Conrespondation", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "NewNote", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Detail Copy", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageCapture = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageCapture", .Text = "ImageCapture", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageDelete", .Text = "ImageDelete", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageADD = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageADD", .Text = "ImageADD", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "ShowLocation", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDeleteCompany = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteCompany", .Text = "DeleteCompany", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.statBASE_CONTACT_TEL = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_TEL", .Text = "BASE CONTACT TEL", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPhone", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail2", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTitle = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTitle", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDepartment = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDepartment", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPersonRole = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPersonRole", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTelPrvate = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelPrvate", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMob = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMob", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFamilyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFamilyName", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_COMPANY = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_COMPANY", .Text = "BASE CONTACT COMPANY", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbSEX = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbSEX", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail2", .Text = "Mail2", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "Mail", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_CITIZENSHIPE = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_CITIZENSHIPE", .Text = "BASE CONTACT CITIZENSHIPE", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbCitizenship = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbCitizenship", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_BIRTHDAY_PLACE = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_BIRTHDAY_PLACE", .Text = "BASE CONTACT BIRTHDAY PLACE", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbBirthdayPlace = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbBirthdayPlace", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCONTACT_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCONTACT_IS_GDPR", .Text = "CONTACT IS GDPR", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCONTACT_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCONTACT_IS_GDPR", .Text = "CONTACT IS GDPR", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_TOWN = New System.Windows.Forms.Label() With {.Name = "statBASE_TOWN", .Text = "BASE TOWN", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_COUNTRY = New System.Windows.Forms.Label() With {.Name = "statBASE_COUNTRY", .Text = "BASE COUNTRY", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_STREET = New System.Windows.Forms.Label() With {.Name = "statBASE_STREET", .Text = "BASE STREET", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_ZIP = New System.Windows.Forms.Label() With {.Name = "statBASE_ZIP", .Text = "BASE ZIP", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox() With {.Name = "PictureBoxMAIN", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.datBirthday = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "datBirthday", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_POSITION = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_POSITION", .Text = "BASE CONTACT POSITION", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_TITLE = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_TITLE", .Text = "BASE CONTACT TITLE", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_DEPARTMENT = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_DEPARTMENT", .Text = "BASE CONTACT DEPARTMENT", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_MOB = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_MOB", .Text = "BASE CONTACT MOB", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_staBASE_CONTACT_DO_NOT_CALL = New System.Windows.Forms.CheckBox() With {.Name = "cb_staBASE_CONTACT_DO_NOT_CALL", .Text = "staBASE CONTACT DO NOT CALL", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_OIB = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_OIB", .Text = "BASE CONTACT OIB", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle_BASE_T_ADDRESS_INFO = New System.Windows.Forms.Label() With {.Name = "lblTitle_BASE_T_ADDRESS_INFO", .Text = "Title BASE T ADDRESS INFO", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_TEL_PRIVAT = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_TEL_PRIVAT", .Text = "BASE CONTACT TEL PRIVAT", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle_BASE_T_DESCRIPTION = New System.Windows.Forms.Label() With {.Name = "lblTitle_BASE_T_DESCRIPTION", .Text = "Title BASE T DESCRIPTION", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_NAME = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_NAME", .Text = "BASE CONTACT NAME", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_SURNAME = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_SURNAME", .Text = "BASE CONTACT SURNAME", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_MAIL2 = New System.Windows.Forms.Label() With {.Name = "statBASE_MAIL2", .Text = "BASE MAIL2", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle_BASE_T_BUSSINES_INFO = New System.Windows.Forms.Label() With {.Name = "lblTitle_BASE_T_BUSSINES_INFO", .Text = "Title BASE T BUSSINES INFO", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_BIRTHDAY = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_BIRTHDAY", .Text = "BASE CONTACT BIRTHDAY", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle_BASE_T_BASIC_INFO = New System.Windows.Forms.Label() With {.Name = "lblTitle_BASE_T_BASIC_INFO", .Text = "Title BASE T BASIC INFO", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_SEX = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_SEX", .Text = "BASE CONTACT SEX", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle_BASE_T_CONTACT_INFO = New System.Windows.Forms.Label() With {.Name = "lblTitle_BASE_T_CONTACT_INFO", .Text = "Title BASE T CONTACT INFO", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_ASSIGN = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_ASSIGN", .Text = "BASE CONTACT ASSIGN", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_MAIL = New System.Windows.Forms.Label() With {.Name = "statBASE_MAIL", .Text = "BASE MAIL", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT_FAX = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT_FAX", .Text = "BASE CONTACT FAX", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.statBASE_CONTACT_TEL, Me.txtPhone, Me.txtFAX, Me.lblUserAssign, Me.txtMail, Me.lblCompany, Me.txtMail2, Me.txtTitle})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtDepartment, Me.txtPersonRole, Me.txtTelPrvate, Me.txtMob, Me.txtOIB, Me.txtFamilyName, Me.txtName, Me.statBASE_CONTACT_COMPANY})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbSEX, Me.lblMail2, Me.lblMail, Me.statBASE_CONTACT_CITIZENSHIPE, Me.cmbCitizenship, Me.statBASE_CONTACT_BIRTHDAY_PLACE, Me.cmbBirthdayPlace, Me.Label25})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbCONTACT_IS_GDPR, Me.lblCONTACT_IS_GDPR, Me.lblTitle, Me.txtDescription, Me.statBASE_TOWN, Me.statBASE_COUNTRY, Me.statBASE_STREET, Me.statBASE_ZIP})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtStreet, Me.cmbTown, Me.cmbZIP, Me.cmbState, Me.PictureBoxMAIN, Me.datBirthday, Me.statBASE_CONTACT_POSITION, Me.statBASE_CONTACT_TITLE})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.statBASE_CONTACT_DEPARTMENT, Me.statBASE_CONTACT_MOB, Me.cb_staBASE_CONTACT_DO_NOT_CALL, Me.statBASE_CONTACT_OIB, Me.lblTitle_BASE_T_ADDRESS_INFO, Me.statBASE_CONTACT_TEL_PRIVAT, Me.lblTitle_BASE_T_DESCRIPTION, Me.statBASE_CONTACT_NAME})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.statBASE_CONTACT_SURNAME, Me.statBASE_MAIL2, Me.lblTitle_BASE_T_BUSSINES_INFO, Me.statBASE_CONTACT_BIRTHDAY, Me.lblTitle_BASE_T_BASIC_INFO, Me.statBASE_CONTACT_SEX, Me.lblTitle_BASE_T_CONTACT_INFO, Me.statBASE_CONTACT_ASSIGN})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.statBASE_MAIL, Me.statBASE_CONTACT_FAX})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListComp, Me.btnCRM, Me.btnDokumenti, Me.btnAkcije, Me.btnWhatsApp})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnGroupList, Me.btnConrespondation, Me.btnNewNote, Me.btnDetail_Copy, Me.btnListUsers})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnShowLocation, Me.btnDeleteCompany})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnEdit, Me.btnClose, Me.btnSave, Me.btnImageCapture, Me.btnImageDelete, Me.btnImageADD})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Height = 72
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 110
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.AutoScroll = True
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan3)
        Me.Controls.Add(Me.pan2)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_Contact_FOOL"
    End Sub

End Class

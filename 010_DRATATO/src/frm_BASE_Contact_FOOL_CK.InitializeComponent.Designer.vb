Partial Class frm_BASE_Contact_FOOL_CK
    Inherits System.Windows.Forms.Form

    ' The contact card (card type 1): the contact's data in pan1 (its name above, personal and
    ' business data on the left, contact data and address on the right, the picture beside them,
    ' the note below), the card's actions in pan3 on the right, Save over Edit and Cancel over
    ' Close in pan2 below.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSize = New System.Drawing.Size(1100, 640)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1100, 44)}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(1100, 596)}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3", .Dock = System.Windows.Forms.DockStyle.Right, .Size = New System.Drawing.Size(150, 596)}
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip2"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(945, 596), .AutoScroll = True}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(347, 263), .Size = New System.Drawing.Size(30, 23), .TabIndex = 14}
        Me.btnCompanyDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCompanyDetail", .Text = "Detalji tvrtke", .Location = New System.Drawing.Point(4, 8), .Size = New System.Drawing.Size(138, 28), .TabIndex = 59}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(998, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 66}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmjeni", .Location = New System.Drawing.Point(898, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 65}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(998, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 67}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Location = New System.Drawing.Point(898, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 64}
        Me.btnGroupList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupList", .Text = "Grupe", .Location = New System.Drawing.Point(4, 110), .Size = New System.Drawing.Size(138, 28), .TabIndex = 62}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Korespondencija", .Location = New System.Drawing.Point(4, 42), .Size = New System.Drawing.Size(138, 28), .TabIndex = 60}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "Nova bilješka", .Location = New System.Drawing.Point(4, 76), .Size = New System.Drawing.Size(138, 28), .TabIndex = 61}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Kopiraj podatke", .Location = New System.Drawing.Point(4, 144), .Size = New System.Drawing.Size(138, 28), .TabIndex = 63}
        Me.btnImageCapture = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageCapture", .Text = "Slikaj kamerom", .Location = New System.Drawing.Point(784, 242), .Size = New System.Drawing.Size(146, 26), .TabIndex = 56}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(347, 344), .Size = New System.Drawing.Size(30, 23), .TabIndex = 21}
        Me.btnImageDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageDelete", .Text = "Obriši sliku", .Location = New System.Drawing.Point(784, 272), .Size = New System.Drawing.Size(146, 26), .TabIndex = 57}
        Me.btnImageADD = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageADD", .Text = "Dodaj sliku", .Location = New System.Drawing.Point(784, 212), .Size = New System.Drawing.Size(146, 26), .TabIndex = 55}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "Karta", .Location = New System.Drawing.Point(710, 317), .Size = New System.Drawing.Size(56, 23), .TabIndex = 43}
        Me.btnDeleteCompany = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteCompany", .Text = "X", .Location = New System.Drawing.Point(348, 263), .Size = New System.Drawing.Size(30, 23), .TabIndex = 22}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(516, 153), .Size = New System.Drawing.Size(250, 21), .TabIndex = 30}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "", .Location = New System.Drawing.Point(128, 345), .Size = New System.Drawing.Size(215, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .ContextMenuStrip = Me.ContextMenuStrip2, .TabIndex = 20}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(516, 180), .Size = New System.Drawing.Size(250, 21), .TabIndex = 32}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "", .Location = New System.Drawing.Point(128, 264), .Size = New System.Drawing.Size(215, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .ContextMenuStrip = Me.ContextMenuStrip2, .TabIndex = 13}
        Me.txtMail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail2", .Location = New System.Drawing.Point(516, 207), .Size = New System.Drawing.Size(250, 21), .TabIndex = 35}
        Me.txtTitle = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTitle", .Location = New System.Drawing.Point(128, 126), .Size = New System.Drawing.Size(120, 21), .TabIndex = 5}
        Me.txtDepartment = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDepartment", .Location = New System.Drawing.Point(128, 318), .Size = New System.Drawing.Size(250, 21), .TabIndex = 18}
        Me.txtPersonRole = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPersonRole", .Location = New System.Drawing.Point(128, 291), .Size = New System.Drawing.Size(250, 21), .TabIndex = 16}
        Me.txtTelPrvate = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtTelPrvate", .Location = New System.Drawing.Point(516, 126), .Size = New System.Drawing.Size(250, 21), .TabIndex = 28}
        Me.txtMob = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMob", .Location = New System.Drawing.Point(516, 99), .Size = New System.Drawing.Size(250, 21), .TabIndex = 26}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(128, 207), .Size = New System.Drawing.Size(120, 21), .TabIndex = 11}
        Me.txtFamilyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFamilyName", .Location = New System.Drawing.Point(128, 99), .Size = New System.Drawing.Size(250, 21), .TabIndex = 3}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(128, 72), .Size = New System.Drawing.Size(250, 21), .TabIndex = 1}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Spol:", .Location = New System.Drawing.Point(8, 153), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 6}
        Me.cmbSEX = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbSEX", .Location = New System.Drawing.Point(128, 153), .Size = New System.Drawing.Size(120, 21), .TabIndex = 7}
        Me.lblMail2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail2", .Text = "", .Location = New System.Drawing.Point(516, 207), .Size = New System.Drawing.Size(250, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 36}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "", .Location = New System.Drawing.Point(516, 180), .Size = New System.Drawing.Size(250, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 33}
        Me.txtZupanija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtZupanija", .Location = New System.Drawing.Point(516, 399), .Size = New System.Drawing.Size(250, 21), .TabIndex = 50}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "Županija:", .Location = New System.Drawing.Point(396, 399), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 49}
        Me.txtOpcina = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpcina", .Location = New System.Drawing.Point(516, 426), .Size = New System.Drawing.Size(250, 21), .TabIndex = 52}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Općina:", .Location = New System.Drawing.Point(396, 426), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 51}
        Me.txtKotar = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKotar", .Location = New System.Drawing.Point(516, 453), .Size = New System.Drawing.Size(250, 21), .TabIndex = 54}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Kotar:", .Location = New System.Drawing.Point(396, 453), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 53}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "GDPR privola:", .Location = New System.Drawing.Point(396, 234), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 37}
        Me.cbCONTACT_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCONTACT_IS_GDPR", .Text = "", .Location = New System.Drawing.Point(516, 234), .Size = New System.Drawing.Size(60, 21), .TabIndex = 38}
        Me.lblCONTACT_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCONTACT_IS_GDPR", .Text = "", .Location = New System.Drawing.Point(516, 234), .Size = New System.Drawing.Size(60, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 39}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(922, 30), .Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Multiline = True, .Location = New System.Drawing.Point(8, 512), .Size = New System.Drawing.Size(922, 70), .TabIndex = 58}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Privatni telefon:", .Location = New System.Drawing.Point(396, 126), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 27}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Mobitel:", .Location = New System.Drawing.Point(396, 99), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 25}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "E-mail 2:", .Location = New System.Drawing.Point(396, 207), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 34}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "E-mail:", .Location = New System.Drawing.Point(396, 180), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 31}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(516, 318), .Size = New System.Drawing.Size(190, 21), .TabIndex = 42}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(596, 345), .Size = New System.Drawing.Size(170, 21), .TabIndex = 46}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(516, 345), .Size = New System.Drawing.Size(76, 21), .TabIndex = 45}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(516, 372), .Size = New System.Drawing.Size(250, 21), .TabIndex = 48}
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox() With {.Name = "PictureBoxMAIN", .Location = New System.Drawing.Point(784, 46), .Size = New System.Drawing.Size(146, 160), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom}
        Me.datBirthday = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "datBirthday", .Location = New System.Drawing.Point(128, 180), .Size = New System.Drawing.Size(120, 21), .TabIndex = 9}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "Pošt. broj, grad:", .Location = New System.Drawing.Point(396, 345), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 44}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "OIB:", .Location = New System.Drawing.Point(8, 207), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 10}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "Ulica:", .Location = New System.Drawing.Point(396, 318), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 41}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Pozicija:", .Location = New System.Drawing.Point(8, 291), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 15}
        Me.cbNotCall = New System.Windows.Forms.CheckBox() With {.Name = "cbNotCall", .Text = "Ne zovi", .Location = New System.Drawing.Point(516, 261), .Size = New System.Drawing.Size(200, 21), .TabIndex = 40}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Ime:", .Location = New System.Drawing.Point(8, 72), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 0}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSLOVNI PODACI", .Location = New System.Drawing.Point(8, 238), .Size = New System.Drawing.Size(374, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Telefon:", .Location = New System.Drawing.Point(396, 72), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 23}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "NAPOMENA", .Location = New System.Drawing.Point(8, 486), .Size = New System.Drawing.Size(922, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Titula:", .Location = New System.Drawing.Point(8, 126), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 4}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Datum rođenja:", .Location = New System.Drawing.Point(8, 180), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 8}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Fax:", .Location = New System.Drawing.Point(396, 153), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 29}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "ADRESA", .Location = New System.Drawing.Point(396, 292), .Size = New System.Drawing.Size(374, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Odjel:", .Location = New System.Drawing.Point(8, 318), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 17}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "OSNOVNI PODACI", .Location = New System.Drawing.Point(8, 46), .Size = New System.Drawing.Size(374, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "Država:", .Location = New System.Drawing.Point(396, 372), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 47}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "KONTAKT PODACI", .Location = New System.Drawing.Point(396, 46), .Size = New System.Drawing.Size(374, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.statCampaign = New System.Windows.Forms.Label() With {.Name = "statCampaign", .Text = "Campaign"}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Prezime:", .Location = New System.Drawing.Point(8, 99), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 2}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Zadužen:", .Location = New System.Drawing.Point(8, 345), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 19}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Tvrtka:", .Location = New System.Drawing.Point(8, 264), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 12}
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPhone", .Location = New System.Drawing.Point(516, 72), .Size = New System.Drawing.Size(250, 21), .TabIndex = 24}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.cmbSEX.Items.Add(0, "Muški")
        Me.cmbSEX.Items.Add(1, "Ženski")
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMain, Me.pan2})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan3})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.Label1, Me.txtName, Me.Label2, Me.txtFamilyName, Me.Label3, Me.txtTitle})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label17, Me.cmbSEX, Me.Label4, Me.datBirthday, Me.Label5, Me.txtOIB, Me.lblTitle2, Me.Label6})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp, Me.Label7, Me.txtPersonRole, Me.Label8, Me.txtDepartment, Me.Label9, Me.lblUserAssign})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListUsers, Me.btnDeleteCompany, Me.lblTitle3, Me.Label10, Me.txtPhone, Me.Label11, Me.txtMob, Me.Label12})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtTelPrvate, Me.Label13, Me.txtFAX, Me.Label15, Me.txtMail, Me.lblMail, Me.Label16, Me.txtMail2})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMail2, Me.Label25, Me.cbCONTACT_IS_GDPR, Me.lblCONTACT_IS_GDPR, Me.cbNotCall, Me.lblTitle4, Me.Label19, Me.txtStreet})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnShowLocation, Me.Label20, Me.cmbZIP, Me.cmbTown, Me.Label21, Me.cmbState, Me.Label22, Me.txtZupanija})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label18, Me.txtOpcina, Me.Label14, Me.txtKotar, Me.PictureBoxMAIN, Me.btnImageADD, Me.btnImageCapture, Me.btnImageDelete})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle5, Me.txtDescription})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCompanyDetail, Me.btnConrespondation, Me.btnNewNote, Me.btnGroupList, Me.btnDetail_Copy})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnEdit, Me.btnCancel, Me.btnClose})
        Me.Text = "Kontakt"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_Contact_FOOL_CK"
    End Sub

End Class

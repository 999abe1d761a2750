Partial Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    ' The site card: the site's data in pan1 (its name above, its own data on the left, its
    ' address and delivery address on the right), its contacts and groups in pan3 on the right,
    ' the card's buttons in pan2 below (Save over Edit and Cancel over Close: the mode shows one
    ' of each). The view mode sets the window's height to 658, so the card is designed lower.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSize = New System.Drawing.Size(1100, 610)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2", .Dock = System.Windows.Forms.DockStyle.Fill, .Orientation = System.Windows.Forms.Orientation.Horizontal, .Size = New System.Drawing.Size(380, 566), .SplitterDistance = 300}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3", .Dock = System.Windows.Forms.DockStyle.Right, .Size = New System.Drawing.Size(380, 566)}
        Me.bwCrate = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1100, 44)}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(715, 566), .AutoScroll = True}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(1100, 566)}
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip2"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnListDistributer = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDistributer", .Text = "...", .Location = New System.Drawing.Point(357, 341), .Size = New System.Drawing.Size(26, 23), .TabIndex = 26}
        Me.btnContactDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDelete", .Text = "Obriši", .Location = New System.Drawing.Point(226, 32), .Size = New System.Drawing.Size(100, 28), .TabIndex = 47}
        Me.btnContactDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDetail", .Text = "Detalji", .Location = New System.Drawing.Point(120, 32), .Size = New System.Drawing.Size(100, 28), .TabIndex = 46}
        Me.btnContactAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactAdd", .Text = "Novi kontakt", .Location = New System.Drawing.Point(4, 32), .Size = New System.Drawing.Size(110, 28), .TabIndex = 45}
        Me.btnGroupDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupDelete", .Text = "Obriši grupu", .Location = New System.Drawing.Point(120, 6), .Size = New System.Drawing.Size(110, 28), .TabIndex = 50}
        Me.btnGroupAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupAdd", .Text = "Dodaj grupu", .Location = New System.Drawing.Point(4, 6), .Size = New System.Drawing.Size(110, 28), .TabIndex = 49}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(100, 28), .TabIndex = 52}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Kopiraj podatke", .Location = New System.Drawing.Point(336, 8), .Size = New System.Drawing.Size(110, 28), .TabIndex = 55}
        Me.btnShowLocationDelivery = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocationDelivery", .Text = "Karta", .Location = New System.Drawing.Point(654, 183), .Size = New System.Drawing.Size(50, 23), .TabIndex = 39}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "Karta", .Location = New System.Drawing.Point(654, 71), .Size = New System.Drawing.Size(50, 23), .TabIndex = 31}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(357, 314), .Size = New System.Drawing.Size(26, 23), .TabIndex = 23}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Location = New System.Drawing.Point(898, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 56}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(998, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 59}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(998, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 58}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmjeni", .Location = New System.Drawing.Point(898, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 57}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Korespondencija", .Location = New System.Drawing.Point(114, 8), .Size = New System.Drawing.Size(110, 28), .TabIndex = 53}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "Nova bilješka", .Location = New System.Drawing.Point(230, 8), .Size = New System.Drawing.Size(100, 28), .TabIndex = 54}
        Me.lblDistributer = New System.Windows.Forms.Label() With {.Name = "lblDistributer", .Text = "", .Location = New System.Drawing.Point(118, 342), .Size = New System.Drawing.Size(235, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 25}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "GDPR privola:", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 18}
        Me.cbCOMPANY_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCOMPANY_IS_GDPR", .Text = "", .Location = New System.Drawing.Point(118, 288), .Size = New System.Drawing.Size(60, 21), .TabIndex = 19}
        Me.lblCOMPANY_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCOMPANY_IS_GDPR", .Text = "", .Location = New System.Drawing.Point(118, 288), .Size = New System.Drawing.Size(60, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 20}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "Poslovna jedinica:", .Location = New System.Drawing.Point(8, 126), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 4}
        Me.txtPoslovnaJedinica = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPoslovnaJedinica", .Location = New System.Drawing.Point(118, 126), .Size = New System.Drawing.Size(120, 21), .TabIndex = 5}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "GLN:", .Location = New System.Drawing.Point(8, 153), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 6}
        Me.txtGLN = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtGLN", .Location = New System.Drawing.Point(118, 153), .Size = New System.Drawing.Size(160, 21), .TabIndex = 7}
        Me.txtState_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtState_Delivery", .Location = New System.Drawing.Point(500, 238), .Size = New System.Drawing.Size(150, 21), .TabIndex = 44}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "ADRESA", .Location = New System.Drawing.Point(392, 46), .Size = New System.Drawing.Size(315, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "KONTAKTI", .Location = New System.Drawing.Point(4, 8), .Size = New System.Drawing.Size(368, 20), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Distributer:", .Location = New System.Drawing.Point(8, 342), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 24}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Ulica:", .Location = New System.Drawing.Point(392, 184), .Size = New System.Drawing.Size(104, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 37}
        Me.txtDescription = New System.Windows.Forms.TextBox() With {.Name = "txtDescription", .Location = New System.Drawing.Point(118, 369), .Size = New System.Drawing.Size(235, 21), .TabIndex = 28}
        Me.txtTown_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtTown_Delivery", .Location = New System.Drawing.Point(560, 211), .Size = New System.Drawing.Size(140, 21), .TabIndex = 42}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "OSNOVNI PODACI", .Location = New System.Drawing.Point(8, 46), .Size = New System.Drawing.Size(345, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Web:", .Location = New System.Drawing.Point(8, 261), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 15}
        Me.txtTown = New System.Windows.Forms.TextBox() With {.Name = "txtTown", .Location = New System.Drawing.Point(560, 99), .Size = New System.Drawing.Size(140, 21), .TabIndex = 34}
        Me.txtZIP_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtZIP_Delivery", .Location = New System.Drawing.Point(500, 211), .Size = New System.Drawing.Size(56, 21), .TabIndex = 41}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Ulica:", .Location = New System.Drawing.Point(392, 72), .Size = New System.Drawing.Size(104, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 29}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "E-mail:", .Location = New System.Drawing.Point(8, 234), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 12}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "ADRESA ISPORUKE", .Location = New System.Drawing.Point(392, 158), .Size = New System.Drawing.Size(315, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.txtStreet_Delivery = New System.Windows.Forms.TextBox() With {.Name = "txtStreet_Delivery", .Location = New System.Drawing.Point(500, 184), .Size = New System.Drawing.Size(150, 21), .TabIndex = 38}
        Me.txtZIP = New System.Windows.Forms.TextBox() With {.Name = "txtZIP", .Location = New System.Drawing.Point(500, 99), .Size = New System.Drawing.Size(56, 21), .TabIndex = 33}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Matična firma:", .Location = New System.Drawing.Point(8, 99), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 2}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Opis:", .Location = New System.Drawing.Point(8, 369), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 27}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Telefon:", .Location = New System.Drawing.Point(8, 180), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 8}
        Me.txtStreet = New System.Windows.Forms.TextBox() With {.Name = "txtStreet", .Location = New System.Drawing.Point(500, 72), .Size = New System.Drawing.Size(150, 21), .TabIndex = 30}
        Me.txtState = New System.Windows.Forms.TextBox() With {.Name = "txtState", .Location = New System.Drawing.Point(500, 126), .Size = New System.Drawing.Size(150, 21), .TabIndex = 36}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Pošt. broj, grad:", .Location = New System.Drawing.Point(392, 211), .Size = New System.Drawing.Size(104, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 40}
        Me.txtCompanyName = New System.Windows.Forms.TextBox() With {.Name = "txtCompanyName", .Location = New System.Drawing.Point(118, 72), .Size = New System.Drawing.Size(235, 21), .TabIndex = 1}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Država:", .Location = New System.Drawing.Point(392, 126), .Size = New System.Drawing.Size(104, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 35}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Zadužen:", .Location = New System.Drawing.Point(8, 315), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 21}
        Me.txtFAX = New System.Windows.Forms.TextBox() With {.Name = "txtFAX", .Location = New System.Drawing.Point(118, 207), .Size = New System.Drawing.Size(180, 21), .TabIndex = 11}
        Me.txtPhone = New System.Windows.Forms.TextBox() With {.Name = "txtPhone", .Location = New System.Drawing.Point(118, 180), .Size = New System.Drawing.Size(180, 21), .TabIndex = 9}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Fax:", .Location = New System.Drawing.Point(8, 207), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 10}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Pošt. broj, grad:", .Location = New System.Drawing.Point(392, 99), .Size = New System.Drawing.Size(104, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 32}
        Me.lblWEB = New System.Windows.Forms.LinkLabel() With {.Name = "lblWEB", .Text = "", .Location = New System.Drawing.Point(118, 261), .Size = New System.Drawing.Size(235, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 17}
        Me.lblMail = New System.Windows.Forms.LinkLabel() With {.Name = "lblMail", .Text = "", .Location = New System.Drawing.Point(118, 234), .Size = New System.Drawing.Size(235, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 14}
        Me.txtMail = New System.Windows.Forms.TextBox() With {.Name = "txtMail", .Location = New System.Drawing.Point(118, 234), .Size = New System.Drawing.Size(235, 21), .TabIndex = 13}
        Me.txtWEB = New System.Windows.Forms.TextBox() With {.Name = "txtWEB", .Location = New System.Drawing.Point(118, 261), .Size = New System.Drawing.Size(235, 21), .TabIndex = 16}
        Me.statCampaign = New System.Windows.Forms.Label() With {.Name = "statCampaign", .Text = "Campaign"}
        Me.lblUserAssign = New System.Windows.Forms.Label() With {.Name = "lblUserAssign", .Text = "", .Location = New System.Drawing.Point(118, 315), .Size = New System.Drawing.Size(235, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .ContextMenuStrip = Me.ContextMenuStrip2, .TabIndex = 22}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(699, 30), .Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Naziv:", .Location = New System.Drawing.Point(8, 72), .Size = New System.Drawing.Size(106, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 0}
        Me.lblCompanyMain = New System.Windows.Forms.LinkLabel() With {.Name = "lblCompanyMain", .Text = "", .Location = New System.Drawing.Point(118, 99), .Size = New System.Drawing.Size(235, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 3}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Država:", .Location = New System.Drawing.Point(392, 238), .Size = New System.Drawing.Size(104, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 43}
        Me.grdContacts = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdContacts", .Location = New System.Drawing.Point(4, 66), .Size = New System.Drawing.Size(368, 230), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 48}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(4, 40), .Size = New System.Drawing.Size(368, 218), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 51}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMain, Me.pan2})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan3})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.Label1, Me.txtCompanyName, Me.Label2, Me.lblCompanyMain, Me.Label21, Me.txtPoslovnaJedinica})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.txtGLN, Me.Label3, Me.txtPhone, Me.Label6, Me.txtFAX, Me.Label7, Me.txtMail})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMail, Me.Label8, Me.txtWEB, Me.lblWEB, Me.Label25, Me.cbCOMPANY_IS_GDPR, Me.lblCOMPANY_IS_GDPR, Me.Label9})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers, Me.Label10, Me.lblDistributer, Me.btnListDistributer, Me.Label11, Me.txtDescription, Me.lblTitle2})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label12, Me.txtStreet, Me.btnShowLocation, Me.Label13, Me.txtZIP, Me.txtTown, Me.Label14, Me.txtState})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle3, Me.Label15, Me.txtStreet_Delivery, Me.btnShowLocationDelivery, Me.Label16, Me.txtZIP_Delivery, Me.txtTown_Delivery, Me.Label17})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtState_Delivery})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer2})
        Me.SplitContainer2.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle5, Me.btnContactAdd, Me.btnContactDetail, Me.btnContactDelete, Me.grdContacts})
        Me.SplitContainer2.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnGroupAdd, Me.btnGroupDelete, Me.grdItems})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDokumenti, Me.btnConrespondation, Me.btnNewNote, Me.btnDetail_Copy, Me.btnSave, Me.btnEdit, Me.btnCancel, Me.btnClose})
        Me.Text = "Podružnica"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_CompanySite_FOOL"
    End Sub

End Class

Partial Class frm_BASE_Company_FOOL
    Inherits System.Windows.Forms.Form

    ' The partner card: its name above, the partner's data on the left, its address and delivery
    ' address on the right with its groups under them, its contacts and sites below; the card's
    ' buttons in the bottom panel (Save over Edit and Cancel over Close: the mode shows one of each).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSize = New System.Drawing.Size(1000, 780)
        Me.grpRabat = New System.Windows.Forms.GroupBox() With {.Name = "grpRabat"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1000, 44)}
        Me.bwCrate = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(1000, 736), .AutoScroll = True}
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip2"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer3"}
        Me.btnSiteDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSiteDetail", .Text = "Detalji podružnice", .Location = New System.Drawing.Point(630, 488), .Size = New System.Drawing.Size(130, 28), .TabIndex = 62}
        Me.btnSiteAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSiteAdd", .Text = "Nova podružnica", .Location = New System.Drawing.Point(504, 488), .Size = New System.Drawing.Size(120, 28), .TabIndex = 61}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(100, 28), .TabIndex = 65}
        Me.btnDetail_Copy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Copy", .Text = "Kopiraj podatke", .Location = New System.Drawing.Point(518, 8), .Size = New System.Drawing.Size(110, 28), .TabIndex = 70}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(114, 8), .Size = New System.Drawing.Size(100, 28), .TabIndex = 66}
        Me.btnCheckCompany = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCheckCompany", .Text = "Provjera OIB-a", .Location = New System.Drawing.Point(278, 98), .Size = New System.Drawing.Size(110, 23), .TabIndex = 4}
        Me.btnCRM = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCRM", .Text = "CRM", .Location = New System.Drawing.Point(220, 8), .Size = New System.Drawing.Size(70, 28), .TabIndex = 67}
        Me.btnShowLocationDelivery = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocationDelivery", .Text = "Karta", .Location = New System.Drawing.Point(898, 183), .Size = New System.Drawing.Size(80, 23), .TabIndex = 48}
        Me.btnShowLocation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnShowLocation", .Text = "Karta", .Location = New System.Drawing.Point(898, 71), .Size = New System.Drawing.Size(80, 23), .TabIndex = 40}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(458, 395), .Size = New System.Drawing.Size(30, 23), .TabIndex = 32}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Location = New System.Drawing.Point(798, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 71}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(898, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 74}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(898, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 73}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmjeni", .Location = New System.Drawing.Point(798, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 72}
        Me.btnConrespondation = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnConrespondation", .Text = "Korespondencija", .Location = New System.Drawing.Point(296, 8), .Size = New System.Drawing.Size(110, 28), .TabIndex = 68}
        Me.btnNewNote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNewNote", .Text = "Nova bilješka", .Location = New System.Drawing.Point(412, 8), .Size = New System.Drawing.Size(100, 28), .TabIndex = 69}
        Me.btnListDistributer = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDistributer", .Text = "...", .Location = New System.Drawing.Point(458, 422), .Size = New System.Drawing.Size(30, 23), .TabIndex = 35}
        Me.btnGroupDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupDelete", .Text = "Obriši grupu", .Location = New System.Drawing.Point(620, 296), .Size = New System.Drawing.Size(110, 28), .TabIndex = 55}
        Me.btnGroupAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupAdd", .Text = "Dodaj grupu", .Location = New System.Drawing.Point(504, 296), .Size = New System.Drawing.Size(110, 28), .TabIndex = 54}
        Me.btnContactDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDelete", .Text = "Obriši kontakt", .Location = New System.Drawing.Point(250, 488), .Size = New System.Drawing.Size(110, 28), .TabIndex = 59}
        Me.btnContactDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactDetail", .Text = "Detalji kontakta", .Location = New System.Drawing.Point(124, 488), .Size = New System.Drawing.Size(120, 28), .TabIndex = 58}
        Me.btnContactAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnContactAdd", .Text = "Novi kontakt", .Location = New System.Drawing.Point(8, 488), .Size = New System.Drawing.Size(110, 28), .TabIndex = 57}
        Me.btnSiteDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSiteDelete", .Text = "Obriši podružnicu", .Location = New System.Drawing.Point(766, 488), .Size = New System.Drawing.Size(120, 28), .TabIndex = 63}
        Me.txtStreet_Delivery = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet_Delivery", .Location = New System.Drawing.Point(624, 184), .Size = New System.Drawing.Size(270, 21), .TabIndex = 47}
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOIB", .Location = New System.Drawing.Point(124, 99), .Size = New System.Drawing.Size(150, 21), .TabIndex = 3}
        Me.txtMB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMB", .Location = New System.Drawing.Point(124, 126), .Size = New System.Drawing.Size(150, 21), .TabIndex = 6}
        Me.txtZiro = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtZiro", .Location = New System.Drawing.Point(124, 153), .Size = New System.Drawing.Size(250, 21), .TabIndex = 8}
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPhone", .Location = New System.Drawing.Point(124, 207), .Size = New System.Drawing.Size(250, 21), .TabIndex = 12}
        Me.txtFAX = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFAX", .Location = New System.Drawing.Point(124, 234), .Size = New System.Drawing.Size(250, 21), .TabIndex = 14}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(124, 261), .Size = New System.Drawing.Size(364, 21), .TabIndex = 16}
        Me.txtWEB = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtWEB", .Location = New System.Drawing.Point(124, 288), .Size = New System.Drawing.Size(364, 21), .TabIndex = 19}
        Me.txtStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtStreet", .Location = New System.Drawing.Point(624, 72), .Size = New System.Drawing.Size(270, 21), .TabIndex = 39}
        Me.txtCompanyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtCompanyName", .Location = New System.Drawing.Point(124, 72), .Size = New System.Drawing.Size(364, 21), .TabIndex = 1}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Multiline = True, .Location = New System.Drawing.Point(124, 450), .Size = New System.Drawing.Size(364, 42), .TabIndex = 37}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "", .Location = New System.Drawing.Point(124, 396), .Size = New System.Drawing.Size(330, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .ContextMenuStrip = Me.ContextMenuStrip2, .TabIndex = 31}
        Me.lblDistributer = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDistributer", .Text = "", .Location = New System.Drawing.Point(124, 423), .Size = New System.Drawing.Size(330, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 34}
        Me.cmbZIP = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP", .Location = New System.Drawing.Point(624, 99), .Size = New System.Drawing.Size(80, 21), .TabIndex = 42}
        Me.lblMail = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMail", .Text = "", .Location = New System.Drawing.Point(124, 261), .Size = New System.Drawing.Size(364, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 17}
        Me.lblWEB = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblWEB", .Text = "", .Location = New System.Drawing.Point(124, 288), .Size = New System.Drawing.Size(364, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 20}
        Me.cmbTown = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown", .Location = New System.Drawing.Point(708, 99), .Size = New System.Drawing.Size(186, 21), .TabIndex = 43}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(624, 126), .Size = New System.Drawing.Size(270, 21), .TabIndex = 45}
        Me.cmbZIP_Delivery = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbZIP_Delivery", .Location = New System.Drawing.Point(624, 211), .Size = New System.Drawing.Size(80, 21), .TabIndex = 50}
        Me.cmbTown_Delivery = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTown_Delivery", .Location = New System.Drawing.Point(708, 211), .Size = New System.Drawing.Size(186, 21), .TabIndex = 51}
        Me.cmbState_Delivery = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState_Delivery", .Location = New System.Drawing.Point(624, 238), .Size = New System.Drawing.Size(270, 21), .TabIndex = 53}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Rabat:", .Location = New System.Drawing.Point(8, 315), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 21}
        Me.neRabat = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neRabat", .Location = New System.Drawing.Point(124, 315), .Size = New System.Drawing.Size(80, 21), .TabIndex = 22}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "%", .Location = New System.Drawing.Point(208, 315), .Size = New System.Drawing.Size(40, 21), .TabIndex = 23}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "Odgoda plaćanja:", .Location = New System.Drawing.Point(8, 342), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 24}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "dana", .Location = New System.Drawing.Point(208, 342), .Size = New System.Drawing.Size(40, 21), .TabIndex = 26}
        Me.neOdgodaPlacanja = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neOdgodaPlacanja", .Location = New System.Drawing.Point(124, 342), .Size = New System.Drawing.Size(80, 21), .TabIndex = 25}
        Me.lbl_COMPANY_INFO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_COMPANY_INFO", .Text = "", .Location = New System.Drawing.Point(776, 8), .Size = New System.Drawing.Size(216, 30), .Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .ForeColor = System.Drawing.Color.Red}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "GDPR privola:", .Location = New System.Drawing.Point(8, 369), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 27}
        Me.cbCOMPANY_IS_GDPR = New System.Windows.Forms.CheckBox() With {.Name = "cbCOMPANY_IS_GDPR", .Text = "", .Location = New System.Drawing.Point(124, 369), .Size = New System.Drawing.Size(80, 21), .TabIndex = 28}
        Me.lblCOMPANY_IS_GDPR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCOMPANY_IS_GDPR", .Text = "", .Location = New System.Drawing.Point(124, 369), .Size = New System.Drawing.Size(80, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 29}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "Poslovna jedinica:", .Location = New System.Drawing.Point(8, 180), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 9}
        Me.txtPoslovnaJedinica = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPoslovnaJedinica", .Location = New System.Drawing.Point(124, 180), .Size = New System.Drawing.Size(150, 21), .TabIndex = 10}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "ADRESA", .Location = New System.Drawing.Point(504, 46), .Size = New System.Drawing.Size(488, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "GRUPE", .Location = New System.Drawing.Point(504, 270), .Size = New System.Drawing.Size(488, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Opis:", .Location = New System.Drawing.Point(8, 450), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 36}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Pošt. broj, grad:", .Location = New System.Drawing.Point(504, 211), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 49}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "OSNOVNI PODACI", .Location = New System.Drawing.Point(8, 46), .Size = New System.Drawing.Size(480, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Web:", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 18}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Pošt. broj, grad:", .Location = New System.Drawing.Point(504, 99), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 41}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "E-mail:", .Location = New System.Drawing.Point(8, 261), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 15}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Telefon:", .Location = New System.Drawing.Point(8, 207), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 11}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "ADRESA ISPORUKE", .Location = New System.Drawing.Point(504, 158), .Size = New System.Drawing.Size(488, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Naziv:", .Location = New System.Drawing.Point(8, 72), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 0}
        Me.statMB = New System.Windows.Forms.Label() With {.Name = "statMB", .Text = "Matični broj:", .Location = New System.Drawing.Point(8, 126), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 5}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Ulica:", .Location = New System.Drawing.Point(504, 72), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 38}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Žiro račun:", .Location = New System.Drawing.Point(8, 153), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 7}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Država:", .Location = New System.Drawing.Point(504, 238), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 52}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Ulica:", .Location = New System.Drawing.Point(504, 184), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 46}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Zadužen:", .Location = New System.Drawing.Point(8, 396), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 30}
        Me.statOIB = New System.Windows.Forms.Label() With {.Name = "statOIB", .Text = "OIB:", .Location = New System.Drawing.Point(8, 99), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Fax:", .Location = New System.Drawing.Point(8, 234), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 13}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Država:", .Location = New System.Drawing.Point(504, 126), .Size = New System.Drawing.Size(116, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 44}
        Me.statCampaign = New System.Windows.Forms.Label() With {.Name = "statCampaign", .Text = "Campaign"}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(760, 30), .Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.statDistributer = New System.Windows.Forms.Label() With {.Name = "statDistributer", .Text = "Distributer:", .Location = New System.Drawing.Point(8, 423), .Size = New System.Drawing.Size(112, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 33}
        Me.grdContacts = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdContacts", .Location = New System.Drawing.Point(8, 522), .Size = New System.Drawing.Size(488, 206), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), .TabIndex = 60}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(504, 330), .Size = New System.Drawing.Size(488, 146), .TabIndex = 56}
        Me.grdCompanys = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdCompanys", .Location = New System.Drawing.Point(504, 522), .Size = New System.Drawing.Size(488, 206), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 64}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip2.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.ContextMenuStrip2.Items.Add(Me.PonistiToolStripMenuItem)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMain, Me.pan3})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lbl_COMPANY_INFO, Me.lblTitle1, Me.Label2, Me.txtCompanyName, Me.statOIB, Me.txtOIB, Me.btnCheckCompany})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.statMB, Me.txtMB, Me.Label3, Me.txtZiro, Me.Label21, Me.txtPoslovnaJedinica, Me.Label5, Me.txtPhone})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.txtFAX, Me.Label7, Me.txtMail, Me.lblMail, Me.Label8, Me.txtWEB, Me.lblWEB})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label17, Me.neRabat, Me.Label18, Me.Label19, Me.neOdgodaPlacanja, Me.Label20, Me.Label25, Me.cbCOMPANY_IS_GDPR})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCOMPANY_IS_GDPR, Me.Label9, Me.lblUserAssign, Me.btnListUsers, Me.statDistributer, Me.lblDistributer, Me.btnListDistributer, Me.Label10})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtDescription, Me.lblTitle2, Me.Label11, Me.txtStreet, Me.btnShowLocation, Me.Label12, Me.cmbZIP, Me.cmbTown})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label13, Me.cmbState, Me.lblTitle3, Me.Label14, Me.txtStreet_Delivery, Me.btnShowLocationDelivery, Me.Label15, Me.cmbZIP_Delivery})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbTown_Delivery, Me.Label16, Me.cmbState_Delivery, Me.lblTitle5, Me.btnGroupAdd, Me.btnGroupDelete, Me.grdItems, Me.btnContactAdd})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnContactDetail, Me.btnContactDelete, Me.grdContacts, Me.btnSiteAdd, Me.btnSiteDetail, Me.btnSiteDelete, Me.grdCompanys})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDokumenti, Me.btnAkcije, Me.btnCRM, Me.btnConrespondation, Me.btnNewNote, Me.btnDetail_Copy, Me.btnSave, Me.btnEdit})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnClose})
        Me.Text = "Partner"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_BASE_Company_FOOL"
    End Sub

End Class

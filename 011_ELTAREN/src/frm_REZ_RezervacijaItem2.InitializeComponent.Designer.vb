Partial Class frm_REZ_RezervacijaItem2
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel
    Private panStavkeButtons As System.Windows.Forms.FlowLayoutPanel
    Private panGostiButtons As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 2}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2", .TabIndex = 2}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1", .TabIndex = 0}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3", .TabIndex = 1}
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer3"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(380, 209), .Size = New System.Drawing.Size(26, 24), .TabIndex = 17}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(380, 180), .Size = New System.Drawing.Size(26, 24), .TabIndex = 14}
        Me.btnListKorisnik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKorisnik", .Text = "...", .Location = New System.Drawing.Point(380, 238), .Size = New System.Drawing.Size(26, 24), .TabIndex = 20}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatus", .Text = "...", .Location = New System.Drawing.Point(380, 151), .Size = New System.Drawing.Size(26, 24), .TabIndex = 11}
        Me.btnListResursa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListResursa", .Text = "...", .Location = New System.Drawing.Point(380, 122), .Size = New System.Drawing.Size(26, 24), .TabIndex = 8}
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPaymentType", .Text = "...", .Location = New System.Drawing.Point(803, 8), .Size = New System.Drawing.Size(26, 24), .TabIndex = 27}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnNalog = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNalog", .Text = "Kreiraj nalog", .Location = New System.Drawing.Point(834, 124), .Size = New System.Drawing.Size(110, 24), .TabIndex = 39}
        Me.btnRacun = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacun", .Text = "Kreiraj račun", .Location = New System.Drawing.Point(834, 153), .Size = New System.Drawing.Size(110, 24), .TabIndex = 42}
        Me.btnAvans = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAvans", .Text = "Avans", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Računi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "Stupci", .Size = New System.Drawing.Size(90, 30), .TabIndex = 5}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "&Dupliciraj", .Size = New System.Drawing.Size(94, 30), .TabIndex = 4}
        Me.btnAddGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddGUEST", .Text = "Dodaj gosta", .Size = New System.Drawing.Size(101, 30), .TabIndex = 0}
        Me.btnDeleteGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteGUEST", .Text = "Briši gosta", .Size = New System.Drawing.Size(101, 30), .TabIndex = 2}
        Me.btnDetailGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetailGUEST", .Text = "Detalji gosta", .Size = New System.Drawing.Size(115, 30), .TabIndex = 1}
        Me.btnMembershipCard = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMembershipCard", .Text = "...", .Location = New System.Drawing.Point(803, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 30}
        Me.btnListUpiti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUpiti", .Text = "...", .Location = New System.Drawing.Point(803, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 33}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Size = New System.Drawing.Size(90, 30), .TabIndex = 7}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Size = New System.Drawing.Size(90, 30), .TabIndex = 6}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Size = New System.Drawing.Size(90, 30), .TabIndex = 5}
        Me.btnListRezervacijaResursa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRezervacijaResursa", .Text = "...", .Location = New System.Drawing.Point(803, 95), .Size = New System.Drawing.Size(26, 24), .TabIndex = 36}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Dodijeljen korisnik:", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(135, 21), .TabIndex = 18}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Resurs:", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 6}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Završetak:", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Početak:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.cbAlldayEvent = New System.Windows.Forms.CheckBox() With {.Name = "cbAlldayEvent", .Text = "Cjelodnevni događaj", .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(159, 24), .TabIndex = 5}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Broj odraslih:", .Location = New System.Drawing.Point(8, 270), .Size = New System.Drawing.Size(135, 21), .TabIndex = 21}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Broj djece:", .Location = New System.Drawing.Point(8, 299), .Size = New System.Drawing.Size(135, 21), .TabIndex = 23}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Status:", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.Label35 = New System.Windows.Forms.Label() With {.Name = "Label35", .Text = ""}
        Me.lblNote = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNote", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 182), .Size = New System.Drawing.Size(260, 24), .TabIndex = 44}
        Me.lbl_KorDodjeljen = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_KorDodjeljen", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(229, 24), .TabIndex = 19}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(229, 24), .TabIndex = 16}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(229, 24), .TabIndex = 13}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .TabIndex = 0}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(229, 24), .TabIndex = 10}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Partner:", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 12}
        Me.lblResurs = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResurs", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(229, 24), .TabIndex = 7}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Kontakt:", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(135, 21), .TabIndex = 15}
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEndDate", .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(170, 24), .TabIndex = 4, .Format = "dd.MM.yyyy. HH:mm"}
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStartDate", .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(170, 24), .TabIndex = 2, .Format = "dd.MM.yyyy. HH:mm"}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Članska iskaznica:", .Location = New System.Drawing.Point(426, 40), .Size = New System.Drawing.Size(140, 21), .TabIndex = 28}
        Me.neBrojOdraslih = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neBrojOdraslih", .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(80, 24), .TabIndex = 22}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Način plaćanja:", .Location = New System.Drawing.Point(426, 11), .Size = New System.Drawing.Size(140, 21), .TabIndex = 25}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Upit:", .Location = New System.Drawing.Point(426, 69), .Size = New System.Drawing.Size(140, 21), .TabIndex = 31}
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPaymentType", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 8), .Size = New System.Drawing.Size(229, 24), .TabIndex = 26}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Rezervacija resursa:", .Location = New System.Drawing.Point(426, 98), .Size = New System.Drawing.Size(140, 21), .TabIndex = 34}
        Me.txtKarticaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKarticaBroj", .Location = New System.Drawing.Point(570, 238), .Size = New System.Drawing.Size(200, 24), .TabIndex = 47}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "KARTICA", .Location = New System.Drawing.Point(426, 211), .Size = New System.Drawing.Size(400, 22), .TabIndex = 45}
        Me.txtKarticaKontrolniBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKarticaKontrolniBroj", .Location = New System.Drawing.Point(570, 267), .Size = New System.Drawing.Size(80, 24), .TabIndex = 49}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Radni nalog:", .Location = New System.Drawing.Point(426, 127), .Size = New System.Drawing.Size(140, 21), .TabIndex = 37}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "REZERVACIJA", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(390, 22), .TabIndex = 0}
        Me.dtKarticaValjanost = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtKarticaValjanost", .Location = New System.Drawing.Point(570, 296), .Size = New System.Drawing.Size(120, 24), .TabIndex = 51}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Račun:", .Location = New System.Drawing.Point(426, 156), .Size = New System.Drawing.Size(140, 21), .TabIndex = 40}
        Me.neBrojDjece = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neBrojDjece", .Location = New System.Drawing.Point(147, 296), .Size = New System.Drawing.Size(80, 24), .TabIndex = 24}
        Me.lblNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalog", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 124), .Size = New System.Drawing.Size(260, 24), .TabIndex = 38}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Bilješka:", .Location = New System.Drawing.Point(426, 185), .Size = New System.Drawing.Size(140, 21), .TabIndex = 43}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 153), .Size = New System.Drawing.Size(260, 24), .TabIndex = 41}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Broj kartice:", .Location = New System.Drawing.Point(426, 241), .Size = New System.Drawing.Size(140, 21), .TabIndex = 46}
        Me.lblMembershipCard = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMembershipCard", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 37), .Size = New System.Drawing.Size(229, 24), .TabIndex = 29}
        Me.lblUpit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUpit", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 32}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Kontrolni broj:", .Location = New System.Drawing.Point(426, 270), .Size = New System.Drawing.Size(140, 21), .TabIndex = 48}
        Me.lblRezervacijaResursa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblRezervacijaResursa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(570, 95), .Size = New System.Drawing.Size(229, 24), .TabIndex = 35}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "Vrijedi do:", .Location = New System.Drawing.Point(426, 299), .Size = New System.Drawing.Size(140, 21), .TabIndex = 50}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.grdGosti = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdGosti", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 329, .TabIndex = 1}
        Me.panStavkeButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panStavkeButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panGostiButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panGostiButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip1.Items.Add(Me.PonistiToolStripMenuItem)
        Dim UltraTabControl2_Tab1 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "STAVKE", .Text = "STAVKE", .TabPage = Me.UltraTabPageControl1}
        Dim UltraTabControl2_Tab2 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "GOSTI", .Text = "GOSTI", .TabPage = Me.UltraTabPageControl3}
        Dim UltraTabControl2_Tab3 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "NAPOMENA", .Text = "NAPOMENA", .TabPage = Me.UltraTabPageControl2}
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTabControl2_Tab1, UltraTabControl2_Tab2, UltraTabControl2_Tab3})
        Me.UltraTabControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabPageControl1, Me.UltraTabPageControl3, Me.UltraTabPageControl2})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose, Me.btnCoppy, Me.btnDokumenti, Me.btnAkcije, Me.btnInfo})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle3, Me.Label1, Me.dtStartDate, Me.Label6, Me.dtEndDate, Me.cbAlldayEvent, Me.Label2, Me.lblResurs})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListResursa, Me.Label3, Me.lblStatus, Me.btnListStatus, Me.Label4, Me.lblCompany, Me.btnListComp, Me.Label5})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.btnListContacts, Me.Label7, Me.lbl_KorDodjeljen, Me.btnListKorisnik, Me.Label8, Me.neBrojOdraslih, Me.Label9})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.neBrojDjece, Me.Label10, Me.lblPaymentType, Me.btnListPaymentType, Me.Label11, Me.lblMembershipCard, Me.btnMembershipCard, Me.Label12})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUpit, Me.btnListUpiti, Me.Label13, Me.lblRezervacijaResursa, Me.btnListRezervacijaResursa, Me.Label14, Me.lblNalog, Me.btnNalog})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label15, Me.lblBill, Me.btnRacun, Me.Label16, Me.lblNote, Me.lblTitle1, Me.Label17, Me.txtKarticaBroj})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label18, Me.txtKarticaKontrolniBroj, Me.Label19, Me.dtKarticaValjanost})
        Me.UltraTabPageControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke, Me.panStavkeButtons})
        Me.panStavkeButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnAvans, Me.btnRacuni, Me.btnGridSettings})
        Me.UltraTabPageControl3.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdGosti, Me.panGostiButtons})
        Me.panGostiButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAddGUEST, Me.btnDetailGUEST, Me.btnDeleteGUEST})
        Me.UltraTabPageControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabControl2, Me.panMainArea, Me.panButtonArea})
        Me.ClientSize = New System.Drawing.Size(980, 780)
        Me.Text = "Rezervacija"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_REZ_RezervacijaItem2"
    End Sub

End Class

Partial Class frm_SER_Stroj
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.GroupBox2 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox2"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(429, 269), .Size = New System.Drawing.Size(26, 24), .TabIndex = 24}
        Me.btnListCompPro = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompPro", .Text = "...", .Location = New System.Drawing.Point(429, 211), .Size = New System.Drawing.Size(26, 24), .TabIndex = 18}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.txtDetailToText = New Infragistics.Win.Misc.UltraButton() With {.Name = "txtDetailToText", .Text = "Detalji vozila", .Size = New System.Drawing.Size(122, 30), .TabIndex = 5}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "&Dupliciraj", .Size = New System.Drawing.Size(94, 30), .TabIndex = 6}
        Me.btnListCompDob = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDob", .Text = "...", .Location = New System.Drawing.Point(429, 240), .Size = New System.Drawing.Size(26, 24), .TabIndex = 21}
        Me.btnListLokacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListLokacija", .Text = "...", .Location = New System.Drawing.Point(429, 182), .Size = New System.Drawing.Size(26, 24), .TabIndex = 15}
        Me.btnListVrsta = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListVrsta", .Text = "...", .Location = New System.Drawing.Point(429, 153), .Size = New System.Drawing.Size(26, 24), .TabIndex = 12}
        Me.btnRekapNaloga = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapNaloga", .Text = "Rekapitulacija naloga", .Size = New System.Drawing.Size(171, 30), .TabIndex = 7}
        Me.btnEvidencije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEvidencije", .Text = "Evidencije", .Size = New System.Drawing.Size(94, 30), .TabIndex = 8}
        Me.statSTROJ_NAZIV = New System.Windows.Forms.Label() With {.Name = "statSTROJ_NAZIV", .Text = "Naziv:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(143, 21), .TabIndex = 0}
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNaziv", .Location = New System.Drawing.Point(155, 8), .Size = New System.Drawing.Size(300, 24), .TabIndex = 1}
        Me.statSER_PREDMET_SNAGA = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_SNAGA", .Text = "Ulazni račun (URA):", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(143, 21), .TabIndex = 8}
        Me.statSTROJ_OZNAKA = New System.Windows.Forms.Label() With {.Name = "statSTROJ_OZNAKA", .Text = "Oznaka:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(143, 21), .TabIndex = 2}
        Me.txtSerijskiBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSerijskiBroj", .Location = New System.Drawing.Point(155, 66), .Size = New System.Drawing.Size(200, 24), .TabIndex = 5}
        Me.statSTROJ_SB = New System.Windows.Forms.Label() With {.Name = "statSTROJ_SB", .Text = "Serijski broj:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(143, 21), .TabIndex = 4}
        Me.txtOznaka = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOznaka", .Location = New System.Drawing.Point(155, 37), .Size = New System.Drawing.Size(200, 24), .TabIndex = 3}
        Me.txtURA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtURA", .Location = New System.Drawing.Point(155, 124), .Size = New System.Drawing.Size(200, 24), .TabIndex = 9}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.statSTROJ_DATUM_INSTALACIJE = New System.Windows.Forms.Label() With {.Name = "statSTROJ_DATUM_INSTALACIJE", .Text = "Datum instalacije:", .Location = New System.Drawing.Point(475, 40), .Size = New System.Drawing.Size(150, 21), .TabIndex = 29}
        Me.statSTROJ_INVENTARSKI_BR = New System.Windows.Forms.Label() With {.Name = "statSTROJ_INVENTARSKI_BR", .Text = "Inventarski broj:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(143, 21), .TabIndex = 6}
        Me.dtZaduzenje = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtZaduzenje", .Location = New System.Drawing.Point(629, 37), .Size = New System.Drawing.Size(120, 24), .TabIndex = 30}
        Me.lblUserAsigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAsigned", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(155, 269), .Size = New System.Drawing.Size(270, 24), .TabIndex = 23}
        Me.lblCompanyManufactured = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyManufactured", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(155, 211), .Size = New System.Drawing.Size(270, 24), .TabIndex = 17}
        Me.statSTROJ_PROIZVOĐAČ = New System.Windows.Forms.Label() With {.Name = "statSTROJ_PROIZVOĐAČ", .Text = "Proizvođač:", .Location = New System.Drawing.Point(8, 214), .Size = New System.Drawing.Size(143, 21), .TabIndex = 16}
        Me.statBASE_CONTACT = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT", .Text = "Zaduženi korisnik:", .Location = New System.Drawing.Point(8, 272), .Size = New System.Drawing.Size(143, 21), .TabIndex = 22}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(155, 298), .Size = New System.Drawing.Size(300, 62), .TabIndex = 26}
        Me.statBASE_NAPOMENA = New System.Windows.Forms.Label() With {.Name = "statBASE_NAPOMENA", .Text = "Napomena:", .Location = New System.Drawing.Point(8, 301), .Size = New System.Drawing.Size(143, 21), .TabIndex = 25}
        Me.txtInventurskiBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtInventurskiBroj", .Location = New System.Drawing.Point(155, 95), .Size = New System.Drawing.Size(200, 24), .TabIndex = 7}
        Me.dtDateNabava = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateNabava", .Location = New System.Drawing.Point(629, 8), .Size = New System.Drawing.Size(120, 24), .TabIndex = 28}
        Me.statSTROJ_DATUM_PROIZVODNJE = New System.Windows.Forms.Label() With {.Name = "statSTROJ_DATUM_PROIZVODNJE", .Text = "Datum nabave:", .Location = New System.Drawing.Point(475, 11), .Size = New System.Drawing.Size(150, 21), .TabIndex = 27}
        Me.dtRazduzenje = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtRazduzenje", .Location = New System.Drawing.Point(629, 66), .Size = New System.Drawing.Size(120, 24), .TabIndex = 32}
        Me.statSTROJ_DATUM_DEINSTALACIJE = New System.Windows.Forms.Label() With {.Name = "statSTROJ_DATUM_DEINSTALACIJE", .Text = "Datum deinstalacije:", .Location = New System.Drawing.Point(475, 69), .Size = New System.Drawing.Size(150, 21), .TabIndex = 31}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(155, 240), .Size = New System.Drawing.Size(270, 24), .TabIndex = 20}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Lokacija:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(143, 21), .TabIndex = 13}
        Me.labLokacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "labLokacija", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(155, 182), .Size = New System.Drawing.Size(270, 24), .TabIndex = 14}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Vrsta:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(143, 21), .TabIndex = 10}
        Me.labVrsta = New Infragistics.Win.Misc.UltraLabel() With {.Name = "labVrsta", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(155, 153), .Size = New System.Drawing.Size(270, 24), .TabIndex = 11}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Dobavljač:", .Location = New System.Drawing.Point(8, 243), .Size = New System.Drawing.Size(143, 21), .TabIndex = 19}
        Me.nePriceNabava = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceNabava", .Location = New System.Drawing.Point(629, 124), .Size = New System.Drawing.Size(120, 24), .TabIndex = 36}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Nabavna cijena:", .Location = New System.Drawing.Point(475, 127), .Size = New System.Drawing.Size(150, 21), .TabIndex = 35}
        Me.cbAktivnost = New System.Windows.Forms.CheckBox() With {.Name = "cbAktivnost", .Text = "Aktivan", .Location = New System.Drawing.Point(693, 269), .Size = New System.Drawing.Size(80, 24), .TabIndex = 47}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "Aktivan:", .Location = New System.Drawing.Point(475, 272), .Size = New System.Drawing.Size(150, 21), .TabIndex = 45}
        Me.lblAktivnost = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAktivnost", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(629, 269), .Size = New System.Drawing.Size(60, 24), .TabIndex = 46}
        Me.nePriceHourCalculated = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceHourCalculated", .Location = New System.Drawing.Point(629, 182), .Size = New System.Drawing.Size(120, 24), .TabIndex = 40}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Cijena sata (VPC):", .Location = New System.Drawing.Point(475, 185), .Size = New System.Drawing.Size(150, 21), .TabIndex = 39}
        Me.nePriceHour = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceHour", .Location = New System.Drawing.Point(629, 153), .Size = New System.Drawing.Size(120, 24), .TabIndex = 38}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Nabavna cijena sata:", .Location = New System.Drawing.Point(475, 156), .Size = New System.Drawing.Size(150, 21), .TabIndex = 37}
        Me.dtDATUM_NEXT_VALIDACIJA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_NEXT_VALIDACIJA", .Location = New System.Drawing.Point(629, 240), .Size = New System.Drawing.Size(120, 24), .TabIndex = 44}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Sljedeća validacija:", .Location = New System.Drawing.Point(475, 243), .Size = New System.Drawing.Size(150, 21), .TabIndex = 43}
        Me.dtDATUM_NEXT_NADZOR = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_NEXT_NADZOR", .Location = New System.Drawing.Point(629, 211), .Size = New System.Drawing.Size(120, 24), .TabIndex = 42}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Sljedeći nadzor:", .Location = New System.Drawing.Point(475, 214), .Size = New System.Drawing.Size(150, 21), .TabIndex = 41}
        Me.txtPLAN_ODRZAVANJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPLAN_ODRZAVANJA", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(629, 298), .Size = New System.Drawing.Size(250, 62), .TabIndex = 49}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Plan održavanja:", .Location = New System.Drawing.Point(475, 301), .Size = New System.Drawing.Size(150, 21), .TabIndex = 48}
        Me.txtSASTAVNI_DJELOVI = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSASTAVNI_DJELOVI", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(629, 365), .Size = New System.Drawing.Size(250, 62), .TabIndex = 51}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Sastavni dijelovi:", .Location = New System.Drawing.Point(475, 368), .Size = New System.Drawing.Size(150, 21), .TabIndex = 50}
        Me.neGODINA_PROIZVODNJE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neGODINA_PROIZVODNJE", .Location = New System.Drawing.Point(629, 95), .Size = New System.Drawing.Size(100, 24), .TabIndex = 34}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Godina proizvodnje:", .Location = New System.Drawing.Point(475, 98), .Size = New System.Drawing.Size(150, 21), .TabIndex = 33}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = ""}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 2}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSTROJ_NAZIV, Me.txtNaziv, Me.statSTROJ_OZNAKA, Me.txtOznaka, Me.statSTROJ_SB, Me.txtSerijskiBroj, Me.statSTROJ_INVENTARSKI_BR, Me.txtInventurskiBroj})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSER_PREDMET_SNAGA, Me.txtURA, Me.Label2, Me.labVrsta, Me.btnListVrsta, Me.Label3, Me.labLokacija, Me.btnListLokacija})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSTROJ_PROIZVOĐAČ, Me.lblCompanyManufactured, Me.btnListCompPro, Me.Label1, Me.lblCompanyDobavljac, Me.btnListCompDob, Me.statBASE_CONTACT, Me.lblUserAsigned})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListUsers, Me.statBASE_NAPOMENA, Me.txtNapomena, Me.statSTROJ_DATUM_PROIZVODNJE, Me.dtDateNabava, Me.statSTROJ_DATUM_INSTALACIJE, Me.dtZaduzenje, Me.statSTROJ_DATUM_DEINSTALACIJE})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtRazduzenje, Me.Label10, Me.neGODINA_PROIZVODNJE, Me.Label14, Me.nePriceNabava, Me.Label5, Me.nePriceHour, Me.Label4})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.nePriceHourCalculated, Me.Label9, Me.dtDATUM_NEXT_NADZOR, Me.Label8, Me.dtDATUM_NEXT_VALIDACIJA, Me.Label23, Me.lblAktivnost, Me.cbAktivnost})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.txtPLAN_ODRZAVANJA, Me.Label6, Me.txtSASTAVNI_DJELOVI})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose, Me.btnDokumenti, Me.txtDetailToText, Me.btnCoppy, Me.btnRekapNaloga})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEvidencije})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMainArea, Me.panButtonArea, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Text = "Stroj"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_Stroj"
    End Sub

End Class

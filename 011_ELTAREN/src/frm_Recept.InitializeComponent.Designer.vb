Partial Class frm_Recept
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel
    Private panGridButtons As System.Windows.Forms.FlowLayoutPanel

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
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(430, 8), .Size = New System.Drawing.Size(26, 24), .TabIndex = 2}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnRN_HZZO_POTVRDA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRN_HZZO_POTVRDA", .Text = "Potvrda HZZO", .Size = New System.Drawing.Size(108, 30), .TabIndex = 5}
        Me.btnRN_HZZO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRN_HZZO", .Text = "Račun HZZO", .Size = New System.Drawing.Size(94, 30), .TabIndex = 4}
        Me.btnListIspostave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListIspostave", .Text = "...", .Location = New System.Drawing.Point(430, 95), .Size = New System.Drawing.Size(26, 24), .TabIndex = 10}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "...", .Location = New System.Drawing.Point(430, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 7}
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAutoImport", .Text = "Uvoz iz druge poslovnice", .Size = New System.Drawing.Size(192, 30), .TabIndex = 4, .Visible = False}
        Me.btnRecalculate = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRecalculate", .Text = "Preračunaj", .Size = New System.Drawing.Size(94, 30), .TabIndex = 3}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Osigurana osoba:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(185, 21), .TabIndex = 0}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Prodajni nalog:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(185, 21), .TabIndex = 3}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(197, 8), .Size = New System.Drawing.Size(229, 24), .TabIndex = 1}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(197, 327), .Size = New System.Drawing.Size(260, 50), .TabIndex = 26}
        Me.dtDATUM_NARUDZBE_POMAGALA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_NARUDZBE_POMAGALA", .Location = New System.Drawing.Point(671, 8), .Size = New System.Drawing.Size(120, 24), .TabIndex = 28}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "POMAGALA", .Size = New System.Drawing.Size(64, 21), .TabIndex = 0, .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(197, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 6}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Dopunsko (iznos / PDV):", .Location = New System.Drawing.Point(477, 156), .Size = New System.Drawing.Size(190, 21), .TabIndex = 38}
        Me.neIZNOS_OSNOVNO = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_OSNOVNO", .Location = New System.Drawing.Point(671, 124), .Size = New System.Drawing.Size(100, 24), .TabIndex = 36}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Napomena:", .Location = New System.Drawing.Point(8, 330), .Size = New System.Drawing.Size(185, 21), .TabIndex = 25}
        Me.neIZNOS_DOPUNSKO = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_DOPUNSKO", .Location = New System.Drawing.Point(671, 153), .Size = New System.Drawing.Size(100, 24), .TabIndex = 39}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Kategorija:", .Location = New System.Drawing.Point(8, 272), .Size = New System.Drawing.Size(185, 21), .TabIndex = 21}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Identifikacija osiguranika 2:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(185, 21), .TabIndex = 15}
        Me.neIZNOS_TOTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_TOTAL", .Location = New System.Drawing.Point(671, 211), .Size = New System.Drawing.Size(120, 24), .TabIndex = 44}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Datum narudžbe pomagala:", .Location = New System.Drawing.Point(477, 11), .Size = New System.Drawing.Size(190, 21), .TabIndex = 27}
        Me.txtBROJ_DOPUNSKOG_OSIGURANJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtBROJ_DOPUNSKOG_OSIGURANJA", .Location = New System.Drawing.Point(197, 211), .Size = New System.Drawing.Size(200, 24), .TabIndex = 18}
        Me.txtEU_ISKAZNICA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtEU_ISKAZNICA_BROJ", .Location = New System.Drawing.Point(197, 240), .Size = New System.Drawing.Size(200, 24), .TabIndex = 20}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Identifikacija osiguranika 1:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(185, 21), .TabIndex = 13}
        Me.txtIDENTIFIKACIJA_OSIGURANIKA_1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtIDENTIFIKACIJA_OSIGURANIKA_1", .Location = New System.Drawing.Point(197, 153), .Size = New System.Drawing.Size(200, 24), .TabIndex = 14}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Matični broj osiguranika:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(185, 21), .TabIndex = 11}
        Me.txtIDENTIFIKACIJA_OSIGURANIKA_2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtIDENTIFIKACIJA_OSIGURANIKA_2", .Location = New System.Drawing.Point(197, 182), .Size = New System.Drawing.Size(200, 24), .TabIndex = 16}
        Me.stat_ART_NAZIV = New System.Windows.Forms.Label() With {.Name = "stat_ART_NAZIV", .Text = "Ukupno:", .Location = New System.Drawing.Point(477, 214), .Size = New System.Drawing.Size(190, 21), .TabIndex = 43}
        Me.txtMATICNI_BROJ_OSIURANIKA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMATICNI_BROJ_OSIURANIKA", .Location = New System.Drawing.Point(197, 124), .Size = New System.Drawing.Size(200, 24), .TabIndex = 12}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Broj dopunskog osiguranja:", .Location = New System.Drawing.Point(8, 214), .Size = New System.Drawing.Size(185, 21), .TabIndex = 17}
        Me.txtPOTVRDA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPOTVRDA_BROJ", .Location = New System.Drawing.Point(197, 298), .Size = New System.Drawing.Size(200, 24), .TabIndex = 24}
        Me.neIZNOS_DOPUNSKO_PDV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_DOPUNSKO_PDV", .Location = New System.Drawing.Point(775, 153), .Size = New System.Drawing.Size(100, 24), .TabIndex = 40}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Broj EU iskaznice:", .Location = New System.Drawing.Point(8, 243), .Size = New System.Drawing.Size(185, 21), .TabIndex = 19}
        Me.neIZNOS_OSNOVNO_PDV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_OSNOVNO_PDV", .Location = New System.Drawing.Point(775, 124), .Size = New System.Drawing.Size(100, 24), .TabIndex = 37}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Račun:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(185, 21), .TabIndex = 5}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Broj potvrde:", .Location = New System.Drawing.Point(8, 301), .Size = New System.Drawing.Size(185, 21), .TabIndex = 23}
        Me.neIZNOS_OSIURANE_OSOBE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_OSIURANE_OSOBE", .Location = New System.Drawing.Point(671, 182), .Size = New System.Drawing.Size(120, 24), .TabIndex = 42}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Aktivnost osnovno:", .Location = New System.Drawing.Point(477, 69), .Size = New System.Drawing.Size(190, 21), .TabIndex = 31}
        Me.txtAKTIVNOST_DOPUNSKO = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtAKTIVNOST_DOPUNSKO", .Location = New System.Drawing.Point(671, 95), .Size = New System.Drawing.Size(120, 24), .TabIndex = 34}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Datum izdavanja pomagala:", .Location = New System.Drawing.Point(477, 40), .Size = New System.Drawing.Size(190, 21), .TabIndex = 29}
        Me.txtAKTIVNOST_OSNOVNO = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtAKTIVNOST_OSNOVNO", .Location = New System.Drawing.Point(671, 66), .Size = New System.Drawing.Size(120, 24), .TabIndex = 32}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Osnovno (iznos / PDV):", .Location = New System.Drawing.Point(477, 127), .Size = New System.Drawing.Size(190, 21), .TabIndex = 35}
        Me.txtKATEGORIJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKATEGORIJA", .Location = New System.Drawing.Point(197, 269), .Size = New System.Drawing.Size(100, 24), .TabIndex = 22}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Aktivnost dopunsko:", .Location = New System.Drawing.Point(477, 98), .Size = New System.Drawing.Size(190, 21), .TabIndex = 33}
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSO", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(197, 37), .Size = New System.Drawing.Size(260, 24), .TabIndex = 4}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "HZZO datoteka (broj/godina):", .Location = New System.Drawing.Point(477, 243), .Size = New System.Drawing.Size(190, 21), .TabIndex = 45}
        Me.dtDATUM_IZDAVANJA_POMAGALA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_IZDAVANJA_POMAGALA", .Location = New System.Drawing.Point(671, 37), .Size = New System.Drawing.Size(120, 24), .TabIndex = 30}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "Ispostava:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(185, 21), .TabIndex = 8}
        Me.lblIspostava = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIspostava", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(197, 95), .Size = New System.Drawing.Size(229, 24), .TabIndex = 9}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "Iznos osigurane osobe:", .Location = New System.Drawing.Point(477, 185), .Size = New System.Drawing.Size(190, 21), .TabIndex = 41}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = ""}
        Me.neFILE_GODINA = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neFILE_GODINA", .Location = New System.Drawing.Point(755, 240), .Size = New System.Drawing.Size(80, 24), .TabIndex = 47}
        Me.neFILE_BR_DOK = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neFILE_BR_DOK", .Location = New System.Drawing.Point(671, 240), .Size = New System.Drawing.Size(80, 24), .TabIndex = 46}
        Me.cbOslobodjenje = New System.Windows.Forms.CheckBox() With {.Name = "cbOslobodjenje", .Text = "Oslobođen plaćanja", .Location = New System.Drawing.Point(671, 269), .Size = New System.Drawing.Size(152, 24), .TabIndex = 48}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 3}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 386, .TabIndex = 1}
        Me.panGridButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panGridButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 2}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip1.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose, Me.btnRN_HZZO, Me.btnRN_HZZO_POTVRDA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblContact, Me.btnListContacts, Me.Label8, Me.lblSO, Me.Label9, Me.lblBill, Me.btnRacuni})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label19, Me.lblIspostava, Me.btnListIspostave, Me.Label2, Me.txtMATICNI_BROJ_OSIURANIKA, Me.Label3, Me.txtIDENTIFIKACIJA_OSIGURANIKA_1, Me.Label4})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtIDENTIFIKACIJA_OSIGURANIKA_2, Me.Label5, Me.txtBROJ_DOPUNSKOG_OSIGURANJA, Me.Label6, Me.txtEU_ISKAZNICA_BROJ, Me.Label7, Me.txtKATEGORIJA, Me.Label10})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtPOTVRDA_BROJ, Me.Label11, Me.txtNapomena, Me.Label12, Me.dtDATUM_NARUDZBE_POMAGALA, Me.Label13, Me.dtDATUM_IZDAVANJA_POMAGALA, Me.Label14})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtAKTIVNOST_OSNOVNO, Me.Label15, Me.txtAKTIVNOST_DOPUNSKO, Me.Label16, Me.neIZNOS_OSNOVNO, Me.neIZNOS_OSNOVNO_PDV, Me.Label17, Me.neIZNOS_DOPUNSKO})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.neIZNOS_DOPUNSKO_PDV, Me.Label21, Me.neIZNOS_OSIURANE_OSOBE, Me.stat_ART_NAZIV, Me.neIZNOS_TOTAL, Me.Label18, Me.neFILE_BR_DOK, Me.neFILE_GODINA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbOslobodjenje})
        Me.panGridButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle1, Me.btnAdd, Me.btnDelete, Me.btnRecalculate, Me.btnAutoImport})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke, Me.panGridButtons, Me.panMainArea, Me.panButtonArea})
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.Text = "Recept"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_Recept"
    End Sub

End Class

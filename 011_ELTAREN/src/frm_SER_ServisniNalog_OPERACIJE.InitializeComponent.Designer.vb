Partial Class frm_SER_ServisniNalog_OPERACIJE
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panFields As System.Windows.Forms.Panel
    Private panOperacijeButtons As System.Windows.Forms.FlowLayoutPanel
    Private panStavkeButtons As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7", .TabIndex = 2}
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "UltraTextEditor1"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2", .TabIndex = 0}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3", .TabIndex = 1}
        Me.btnAddGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddGUEST", .Text = "Dodaj", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnDeleteGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteGUEST", .Text = "Briši", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnDetailGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetailGUEST", .Text = "Detalji", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListPred = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPred", .Text = "...", .Location = New System.Drawing.Point(385, 95), .Size = New System.Drawing.Size(26, 24), .TabIndex = 11}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 6}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 37), .Size = New System.Drawing.Size(229, 24), .TabIndex = 3}
        Me.txtPredmetServisa = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetServisa", .Location = New System.Drawing.Point(152, 95), .Size = New System.Drawing.Size(229, 24), .TabIndex = 10}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(385, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 7}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(385, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 4}
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePrijem", .Location = New System.Drawing.Point(152, 8), .Size = New System.Drawing.Size(260, 24), .TabIndex = 1}
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSO", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 182), .Size = New System.Drawing.Size(189, 24), .TabIndex = 17}
        Me.lblPredmetServisa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPredmetServisa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 95), .Size = New System.Drawing.Size(229, 24), .TabIndex = 9}
        Me.btnListRN = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRN", .Text = "POD-Radni nalozi", .Location = New System.Drawing.Point(6, 74), .Size = New System.Drawing.Size(168, 30), .TabIndex = 2}
        Me.btnSettings_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSettings_Operacija", .Text = ""}
        Me.btnAdd_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd_Operacija", .Text = "Dodaj operaciju", .Size = New System.Drawing.Size(129, 30), .TabIndex = 0}
        Me.btnDelete_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete_Operacija", .Text = "Briši operaciju", .Size = New System.Drawing.Size(129, 30), .TabIndex = 2}
        Me.btnDetail_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Operacija", .Text = "Detalji operacije", .Size = New System.Drawing.Size(143, 30), .TabIndex = 1}
        Me.lblParentSN = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblParentSN", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 211), .Size = New System.Drawing.Size(260, 24), .TabIndex = 20}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(6, 40), .Size = New System.Drawing.Size(168, 30), .TabIndex = 1}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija naloga", .Location = New System.Drawing.Point(6, 346), .Size = New System.Drawing.Size(168, 30), .TabIndex = 10}
        Me.btnDokumentiIspis = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumentiIspis", .Text = "Ispis dokumenata", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(168, 30), .TabIndex = 0}
        Me.dtDateRokIsporuke = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateRokIsporuke", .Location = New System.Drawing.Point(566, 124), .Size = New System.Drawing.Size(220, 24), .TabIndex = 37}
        Me.btnProvjera = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjera", .Text = "Provjera raspoloživosti", .Location = New System.Drawing.Point(6, 312), .Size = New System.Drawing.Size(168, 30), .TabIndex = 9}
        Me.btnNarudzbe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNarudzbe", .Text = "Narudžbe dobavljaču", .Location = New System.Drawing.Point(6, 278), .Size = New System.Drawing.Size(168, 30), .TabIndex = 8}
        Me.btnPlanedRelesed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPlanedRelesed", .Text = "Planirano / isporučeno", .Location = New System.Drawing.Point(6, 244), .Size = New System.Drawing.Size(168, 30), .TabIndex = 7}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "Stupci", .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.txtPartnerNarudzbaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPartnerNarudzbaBroj", .Location = New System.Drawing.Point(152, 153), .Size = New System.Drawing.Size(229, 24), .TabIndex = 15}
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1", .Location = New System.Drawing.Point(836, 8), .Size = New System.Drawing.Size(230, 280), .TabIndex = 42}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1", .TabIndex = 0}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .TabIndex = 0}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4", .TabIndex = 1}
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena_INTERNA", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .TabIndex = 0}
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neCount", .Location = New System.Drawing.Point(152, 124), .Size = New System.Drawing.Size(120, 24), .TabIndex = 13}
        Me.btnURA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnURA", .Text = "Ulazni računi - kooperanti", .Location = New System.Drawing.Point(6, 108), .Size = New System.Drawing.Size(168, 30), .TabIndex = 3}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Računi vezani za nalog", .Location = New System.Drawing.Point(6, 142), .Size = New System.Drawing.Size(168, 30), .TabIndex = 4}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(6, 380), .Size = New System.Drawing.Size(168, 30), .TabIndex = 11}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(6, 448), .Size = New System.Drawing.Size(168, 30), .TabIndex = 13}
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnHistory", .Text = "&Povijest", .Location = New System.Drawing.Point(6, 414), .Size = New System.Drawing.Size(168, 30), .TabIndex = 12}
        Me.btnMaterialDetails = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMaterialDetails", .Text = "Materijal", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Narudžba partnera br.:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(140, 21), .TabIndex = 14}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Predmet:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(140, 21), .TabIndex = 8}
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4", .Width = 180, .Dock = System.Windows.Forms.DockStyle.Right, .TabIndex = 2}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppy"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Poništi"}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Status naloga:", .Location = New System.Drawing.Point(432, 40), .Size = New System.Drawing.Size(130, 21), .TabIndex = 28}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Prodajni nalog:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(140, 21), .TabIndex = 16}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Račun:", .Location = New System.Drawing.Point(8, 272), .Size = New System.Drawing.Size(140, 21), .TabIndex = 23}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Količina:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(140, 21), .TabIndex = 12}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = ""}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = ""}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Datum prijema:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(140, 21), .TabIndex = 0}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Ponuda:", .Location = New System.Drawing.Point(8, 243), .Size = New System.Drawing.Size(140, 21), .TabIndex = 21}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer4"}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "Rok isporuke:", .Location = New System.Drawing.Point(432, 127), .Size = New System.Drawing.Size(130, 21), .TabIndex = 36}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "Datum završetka:", .Location = New System.Drawing.Point(432, 156), .Size = New System.Drawing.Size(130, 21), .TabIndex = 38}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "Datum preuzimanja:", .Location = New System.Drawing.Point(432, 185), .Size = New System.Drawing.Size(130, 21), .TabIndex = 40}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Partner:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(140, 21), .TabIndex = 2}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Kontakt:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(140, 21), .TabIndex = 5}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Nadređeni nalog:", .Location = New System.Drawing.Point(8, 214), .Size = New System.Drawing.Size(140, 21), .TabIndex = 19}
        Me.Panel1 = New System.Windows.Forms.Panel() With {.Name = "Panel1"}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Vrsta naloga:", .Location = New System.Drawing.Point(432, 11), .Size = New System.Drawing.Size(130, 21), .TabIndex = 25}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Datum obavijesti:", .Location = New System.Drawing.Point(432, 98), .Size = New System.Drawing.Size(130, 21), .TabIndex = 34}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(799, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 33}
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogType", .Text = "...", .Location = New System.Drawing.Point(759, 8), .Size = New System.Drawing.Size(26, 24), .TabIndex = 27}
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogStatus", .Text = "...", .Location = New System.Drawing.Point(799, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 30}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 269), .Size = New System.Drawing.Size(260, 24), .TabIndex = 24}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(152, 240), .Size = New System.Drawing.Size(260, 24), .TabIndex = 22}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(566, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 32}
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(566, 37), .Size = New System.Drawing.Size(229, 24), .TabIndex = 29}
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogType", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(566, 8), .Size = New System.Drawing.Size(189, 24), .TabIndex = 26}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "Dostavljeno / fakturirano", .Location = New System.Drawing.Point(6, 210), .Size = New System.Drawing.Size(168, 30), .TabIndex = 6}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "Skladišni dokumenti", .Location = New System.Drawing.Point(6, 176), .Size = New System.Drawing.Size(168, 30), .TabIndex = 5}
        Me.dtDatePickUP = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePickUP", .Location = New System.Drawing.Point(566, 182), .Size = New System.Drawing.Size(220, 24), .TabIndex = 41}
        Me.dtDateObavjesti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateObavjesti", .Location = New System.Drawing.Point(566, 95), .Size = New System.Drawing.Size(220, 24), .TabIndex = 35}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(566, 153), .Size = New System.Drawing.Size(220, 24), .TabIndex = 39}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Odradio:", .Location = New System.Drawing.Point(432, 69), .Size = New System.Drawing.Size(130, 21), .TabIndex = 31}
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSO", .Text = "...", .Location = New System.Drawing.Point(345, 182), .Size = New System.Drawing.Size(26, 24), .TabIndex = 18}
        Me.grdOperacije = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdOperacije", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.grdJournals = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdJournals", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 0}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 3}
        Me.panFields = New System.Windows.Forms.Panel() With {.Name = "panFields", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 302, .TabIndex = 0}
        Me.panOperacijeButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panOperacijeButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panStavkeButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panStavkeButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Dim UltraTabControl1_Tab1 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "BASE", .Text = "NAPOMENA", .TabPage = Me.UltraTabPageControl1}
        Dim UltraTabControl1_Tab2 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "INTERNA", .Text = "NAPOMENA-INTERNA", .TabPage = Me.UltraTabPageControl4}
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTabControl1_Tab1, UltraTabControl1_Tab2})
        Dim UltraTabControl2_Tab1 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "PLAN", .Text = "OPERACIJE", .TabPage = Me.UltraTabPageControl2}
        Dim UltraTabControl2_Tab2 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "HOURS", .Text = "SATI", .TabPage = Me.UltraTabPageControl3}
        Dim UltraTabControl2_Tab3 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "FACTURE", .Text = "USLUGE I ROBA ZA FAKTURIRANJE", .TabPage = Me.UltraTabPageControl7}
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTabControl2_Tab1, UltraTabControl2_Tab2, UltraTabControl2_Tab3})
        Me.UltraTabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabPageControl1, Me.UltraTabPageControl4})
        Me.UltraTabControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabPageControl2, Me.UltraTabPageControl3, Me.UltraTabPageControl7})
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDokumentiIspis, Me.btnDokumenti, Me.btnListRN, Me.btnURA, Me.btnRacuni, Me.btnSkladisniDokumenti, Me.btnDostavljenoFacturirano, Me.btnPlanedRelesed})
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnNarudzbe, Me.btnProvjera, Me.btnRekapitulacija, Me.btnAkcije, Me.btnHistory, Me.btnInfo})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabControl2, Me.panFields})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dtDatePrijem, Me.statCompany, Me.lblCompany, Me.btnListComp, Me.statContact, Me.lblContact, Me.btnListContacts})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.lblPredmetServisa, Me.txtPredmetServisa, Me.btnListPred, Me.Label3, Me.neCount, Me.Label4, Me.txtPartnerNarudzbaBroj})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.lblSO, Me.btnListSO, Me.Label6, Me.lblParentSN, Me.Label7, Me.lblPonuda, Me.Label8})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBill, Me.Label9, Me.lblNalogType, Me.btnListNalogType, Me.Label10, Me.lblNalogStatus, Me.btnListNalogStatus, Me.Label11})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssigned, Me.btnListUsers, Me.Label13, Me.dtDateObavjesti, Me.Label20, Me.dtDateRokIsporuke, Me.Label21, Me.dtDateFinished})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label22, Me.dtDatePickUP, Me.UltraTabControl1})
        Me.UltraTabPageControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena})
        Me.UltraTabPageControl4.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena_INTERNA})
        Me.UltraTabPageControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdOperacije, Me.panOperacijeButtons})
        Me.panOperacijeButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd_Operacija, Me.btnDetail_Operacija, Me.btnDelete_Operacija})
        Me.UltraTabPageControl3.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdJournals})
        Me.UltraTabPageControl7.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke, Me.panStavkeButtons})
        Me.panStavkeButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAddGUEST, Me.btnDetailGUEST, Me.btnDeleteGUEST, Me.btnMaterialDetails, Me.btnGridSettings})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMain, Me.panButtonArea, Me.pan4, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1260, 780)
        Me.Text = "Radni nalog"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_ServisniNalog_OPERACIJE"
    End Sub

End Class

Partial Class frm_SER_ServisniNalog_AUTO
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panFields As System.Windows.Forms.Panel
    Private panGridButtons As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2", .Location = New System.Drawing.Point(780, 142), .Size = New System.Drawing.Size(260, 128), .TabIndex = 47}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7", .TabIndex = 0}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2", .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4", .Width = 190, .Dock = System.Windows.Forms.DockStyle.Right, .TabIndex = 2}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1}
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppy"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.btnOffer = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOffer", .Text = "Ponuda iz naloga", .Location = New System.Drawing.Point(6, 346), .Size = New System.Drawing.Size(178, 30), .TabIndex = 10}
        Me.btnPrintPreviewServisniNlog = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewServisniNlog", .Text = "Radni nalog - A4", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(178, 30), .TabIndex = 0}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "Dostavljeno / fakturirano", .Location = New System.Drawing.Point(6, 176), .Size = New System.Drawing.Size(178, 30), .TabIndex = 5}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "Skladišni dokumenti", .Location = New System.Drawing.Point(6, 142), .Size = New System.Drawing.Size(178, 30), .TabIndex = 4}
        Me.btnListVozila = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListVozila", .Text = "...", .Location = New System.Drawing.Point(367, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 9}
        Me.btnListRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRadnje", .Text = "...", .Location = New System.Drawing.Point(1013, 8), .Size = New System.Drawing.Size(26, 24), .TabIndex = 45}
        Me.btnSaveSN = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSaveSN", .Text = "Spremi nalog vozila (PDF)", .Location = New System.Drawing.Point(6, 482), .Size = New System.Drawing.Size(178, 30), .TabIndex = 14}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC", .Text = "RUC", .Location = New System.Drawing.Point(6, 380), .Size = New System.Drawing.Size(178, 30), .TabIndex = 11}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(6, 74), .Size = New System.Drawing.Size(178, 30), .TabIndex = 2}
        Me.btnIzdatnica = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIzdatnica", .Text = "Izdatnica", .Location = New System.Drawing.Point(6, 210), .Size = New System.Drawing.Size(178, 30), .TabIndex = 6}
        Me.btnNarudzbe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNarudzbe", .Text = "Narudžbe dobavljaču", .Location = New System.Drawing.Point(6, 244), .Size = New System.Drawing.Size(178, 30), .TabIndex = 7}
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPlacanja", .Text = "Plaćanja", .Location = New System.Drawing.Point(6, 278), .Size = New System.Drawing.Size(178, 30), .TabIndex = 8}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(6, 618), .Size = New System.Drawing.Size(178, 30), .TabIndex = 18}
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnHistory", .Text = "&Povijest", .Location = New System.Drawing.Point(6, 584), .Size = New System.Drawing.Size(178, 30), .TabIndex = 17}
        Me.btnListOptema = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOptema", .Text = "...", .Location = New System.Drawing.Point(367, 182), .Size = New System.Drawing.Size(26, 24), .TabIndex = 18}
        Me.btnRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRadnje", .Text = "Radnje", .Location = New System.Drawing.Point(6, 108), .Size = New System.Drawing.Size(178, 30), .TabIndex = 3}
        Me.btnImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImport", .Text = "Uvoz stavki", .Size = New System.Drawing.Size(101, 30), .TabIndex = 5}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Izvoz stavki u excel", .Location = New System.Drawing.Point(6, 550), .Size = New System.Drawing.Size(178, 30), .TabIndex = 16}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(6, 414), .Size = New System.Drawing.Size(178, 30), .TabIndex = 12}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Računi vezani za nalog", .Location = New System.Drawing.Point(6, 312), .Size = New System.Drawing.Size(178, 30), .TabIndex = 9}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija naloga", .Location = New System.Drawing.Point(6, 448), .Size = New System.Drawing.Size(178, 30), .TabIndex = 13}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(367, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 5}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(367, 8), .Size = New System.Drawing.Size(26, 24), .TabIndex = 2}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "&Dupliciraj", .Location = New System.Drawing.Point(6, 516), .Size = New System.Drawing.Size(178, 30), .TabIndex = 15}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(736, 124), .Size = New System.Drawing.Size(26, 24), .TabIndex = 35}
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogType", .Text = "...", .Location = New System.Drawing.Point(736, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 27}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "Stupci", .Size = New System.Drawing.Size(90, 30), .TabIndex = 6}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "Lista artikala", .Size = New System.Drawing.Size(122, 30), .TabIndex = 4}
        Me.btnPrintPreviewPrimka = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewPrimka", .Text = "Servisna primka - A4", .Location = New System.Drawing.Point(6, 40), .Size = New System.Drawing.Size(178, 30), .TabIndex = 1}
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogStatus", .Text = "...", .Location = New System.Drawing.Point(736, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 30}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(583, 124), .Size = New System.Drawing.Size(149, 24), .TabIndex = 34}
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(583, 66), .Size = New System.Drawing.Size(149, 24), .TabIndex = 29}
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogType", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(583, 37), .Size = New System.Drawing.Size(149, 24), .TabIndex = 26}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Datum statusa:", .Location = New System.Drawing.Point(414, 98), .Size = New System.Drawing.Size(165, 21), .TabIndex = 31}
        Me.lblStatusDate = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatusDate", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(583, 95), .Size = New System.Drawing.Size(180, 24), .TabIndex = 32}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Datum obavijesti:", .Location = New System.Drawing.Point(414, 156), .Size = New System.Drawing.Size(165, 21), .TabIndex = 36}
        Me.dtDatePickUP = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePickUP", .Location = New System.Drawing.Point(583, 240), .Size = New System.Drawing.Size(180, 24), .TabIndex = 43}
        Me.dtDateObavjesti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateObavjesti", .Location = New System.Drawing.Point(583, 153), .Size = New System.Drawing.Size(180, 24), .TabIndex = 37}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(583, 211), .Size = New System.Drawing.Size(180, 24), .TabIndex = 41}
        Me.lblPredmetServisa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPredmetServisa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(134, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 7}
        Me.lbl_SER_STAT_STANJE_BROJILA = New System.Windows.Forms.Label() With {.Name = "lbl_SER_STAT_STANJE_BROJILA", .Text = "Stanje brojila:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(122, 21), .TabIndex = 14}
        Me.neKM = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKM", .Location = New System.Drawing.Point(134, 153), .Size = New System.Drawing.Size(120, 24), .TabIndex = 15}
        Me.dtDateRokIsporuke = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateRokIsporuke", .Location = New System.Drawing.Point(583, 182), .Size = New System.Drawing.Size(180, 24), .TabIndex = 39}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "Rok isporuke:", .Location = New System.Drawing.Point(414, 185), .Size = New System.Drawing.Size(165, 21), .TabIndex = 38}
        Me.txtPredmetServisa = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetServisa", .Location = New System.Drawing.Point(134, 66), .Size = New System.Drawing.Size(149, 24), .TabIndex = 8}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .TabIndex = 0}
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena_INTERNA", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .TabIndex = 0}
        Me.lblOprema = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOprema", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(134, 182), .Size = New System.Drawing.Size(229, 24), .TabIndex = 17}
        Me.statSER_OPREMA = New System.Windows.Forms.Label() With {.Name = "statSER_OPREMA", .Text = "Oprema:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(122, 21), .TabIndex = 16}
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "UltraTextEditor1"}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Datum preuzimanja:", .Location = New System.Drawing.Point(414, 243), .Size = New System.Drawing.Size(165, 21), .TabIndex = 42}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Partner:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(122, 21), .TabIndex = 0}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Datum prijema:", .Location = New System.Drawing.Point(414, 11), .Size = New System.Drawing.Size(165, 21), .TabIndex = 23}
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePrijem", .Location = New System.Drawing.Point(583, 8), .Size = New System.Drawing.Size(180, 24), .TabIndex = 24}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Kontakt:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(122, 21), .TabIndex = 3}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "IZVRŠENI RADOVI", .Size = New System.Drawing.Size(113, 21), .TabIndex = 0, .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Ponuda:", .Location = New System.Drawing.Point(8, 214), .Size = New System.Drawing.Size(122, 21), .TabIndex = 19}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Datum završetka:", .Location = New System.Drawing.Point(414, 214), .Size = New System.Drawing.Size(165, 21), .TabIndex = 40}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Odradio:", .Location = New System.Drawing.Point(414, 127), .Size = New System.Drawing.Size(165, 21), .TabIndex = 33}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Vrsta naloga:", .Location = New System.Drawing.Point(414, 40), .Size = New System.Drawing.Size(165, 21), .TabIndex = 25}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Račun:", .Location = New System.Drawing.Point(8, 243), .Size = New System.Drawing.Size(122, 21), .TabIndex = 21}
        Me.statSER_PREDMET_BR_SASIJE = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_BR_SASIJE", .Text = "Broj šasije:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(122, 21), .TabIndex = 12}
        Me.statSER_PREDMET_MODEL = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_MODEL", .Text = "Model:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(122, 21), .TabIndex = 10}
        Me.lbl_SER_STAT_SERVIS_OBJECT = New System.Windows.Forms.Label() With {.Name = "lbl_SER_STAT_SERVIS_OBJECT", .Text = "Vozilo:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(122, 21), .TabIndex = 6}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "OPIS KVARA", .Location = New System.Drawing.Point(780, 8), .Size = New System.Drawing.Size(229, 24), .TabIndex = 44, .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = ""}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = ""}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Status naloga:", .Location = New System.Drawing.Point(414, 69), .Size = New System.Drawing.Size(165, 21), .TabIndex = 28}
        Me.txtOpisKvara = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpisKvara", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(780, 36), .Size = New System.Drawing.Size(260, 100), .TabIndex = 46}
        Me.txtVoziloSasija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtVoziloSasija", .Location = New System.Drawing.Point(134, 124), .Size = New System.Drawing.Size(260, 24), .TabIndex = 13}
        Me.txtVoziloModel = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtVoziloModel", .Location = New System.Drawing.Point(134, 95), .Size = New System.Drawing.Size(260, 24), .TabIndex = 11}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(134, 37), .Size = New System.Drawing.Size(229, 24), .TabIndex = 4}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(134, 8), .Size = New System.Drawing.Size(229, 24), .TabIndex = 1}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(134, 240), .Size = New System.Drawing.Size(260, 24), .TabIndex = 22}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(134, 211), .Size = New System.Drawing.Size(260, 24), .TabIndex = 20}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 2}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 3}
        Me.panFields = New System.Windows.Forms.Panel() With {.Name = "panFields", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 273, .TabIndex = 0}
        Me.panGridButtons = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panGridButtons", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 1}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Dim UltraTabControl2_Tab1 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "BASE", .Text = "NAPOMENA", .TabPage = Me.UltraTabPageControl7}
        Dim UltraTabControl2_Tab2 As New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "INTERNA", .Text = "NAPOMENA-INTERNA", .TabPage = Me.UltraTabPageControl2}
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTabControl2_Tab1, UltraTabControl2_Tab2})
        Me.UltraTabControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabPageControl7, Me.UltraTabPageControl2})
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrintPreviewServisniNlog, Me.btnPrintPreviewPrimka, Me.btnDokumenti, Me.btnRadnje, Me.btnSkladisniDokumenti, Me.btnDostavljenoFacturirano, Me.btnIzdatnica, Me.btnNarudzbe})
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPlacanja, Me.btnRacuni, Me.btnOffer, Me.btnRUC, Me.btnAkcije, Me.btnRekapitulacija, Me.btnSaveSN, Me.btnCoppy})
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExcel, Me.btnHistory, Me.btnInfo})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.panMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke, Me.panGridButtons, Me.panFields})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.statCompany, Me.lblCompany, Me.btnListComp, Me.statContact, Me.lblContact, Me.btnListContacts, Me.lbl_SER_STAT_SERVIS_OBJECT, Me.lblPredmetServisa})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtPredmetServisa, Me.btnListVozila, Me.statSER_PREDMET_MODEL, Me.txtVoziloModel, Me.statSER_PREDMET_BR_SASIJE, Me.txtVoziloSasija, Me.lbl_SER_STAT_STANJE_BROJILA, Me.neKM})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSER_OPREMA, Me.lblOprema, Me.btnListOptema, Me.Label2, Me.lblPonuda, Me.Label3, Me.lblBill, Me.Label18})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDatePrijem, Me.Label8, Me.lblNalogType, Me.btnListNalogType, Me.Label1, Me.lblNalogStatus, Me.btnListNalogStatus, Me.Label7})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatusDate, Me.Label5, Me.lblUserAssigned, Me.btnListUsers, Me.Label9, Me.dtDateObavjesti, Me.Label20, Me.dtDateRokIsporuke})
        Me.panFields.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.dtDateFinished, Me.Label4, Me.dtDatePickUP, Me.lblTitle3, Me.btnListRadnje, Me.txtOpisKvara, Me.UltraTabControl2})
        Me.UltraTabPageControl7.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena})
        Me.UltraTabPageControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena_INTERNA})
        Me.panGridButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle4, Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnArticleList, Me.btnImport, Me.btnGridSettings})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMain, Me.panButtonArea, Me.pan4, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1240, 760)
        Me.Text = "Servisni nalog"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_ServisniNalog_AUTO"
    End Sub

End Class

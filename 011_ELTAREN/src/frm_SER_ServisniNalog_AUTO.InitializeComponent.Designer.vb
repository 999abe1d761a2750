Partial Class frm_SER_ServisniNalog_AUTO
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppy"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.btnOffer = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOffer", .Text = "Offer", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreviewServisniNlog = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewServisniNlog", .Text = "PrintPreviewServisniNlog", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "DostavljenoFacturirano", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "SkladisniDokumenti", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListVozila = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListVozila", .Text = "ListVozila", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRadnje", .Text = "ListRadnje", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSaveSN = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSaveSN", .Text = "SaveSN", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC", .Text = "RUC", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnIzdatnica = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIzdatnica", .Text = "Izdatnica", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNarudzbe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNarudzbe", .Text = "Narudzbe", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPlacanja", .Text = "Placanja", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnHistory", .Text = "History", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOptema = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOptema", .Text = "ListOptema", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRadnje", .Text = "Radnje", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImport", .Text = "Import", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Excel", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Racuni", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(438, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogType", .Text = "ListNalogType", .Location = New System.Drawing.Point(546, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(654, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "ArticleList", .Location = New System.Drawing.Point(762, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreviewPrimka = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewPrimka", .Text = "PrintPreviewPrimka", .Location = New System.Drawing.Point(870, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogStatus", .Text = "ListNalogStatus", .Location = New System.Drawing.Point(6, 140), .Size = New System.Drawing.Size(104, 30)}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .Text = "UserAssigned", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogStatus", .Text = "NalogStatus", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogType", .Text = "NalogType", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatusDate = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatusDate", .Text = "StatusDate", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePickUP = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePickUP", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateObavjesti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateObavjesti", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPredmetServisa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPredmetServisa", .Text = "PredmetServisa", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_SER_STAT_STANJE_BROJILA = New System.Windows.Forms.Label() With {.Name = "lbl_SER_STAT_STANJE_BROJILA", .Text = "SER STAT STANJE BROJILA", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.neKM = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKM", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateRokIsporuke = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateRokIsporuke", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPredmetServisa = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetServisa", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena_INTERNA", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOprema = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOprema", .Text = "Oprema", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_OPREMA = New System.Windows.Forms.Label() With {.Name = "statSER_OPREMA", .Text = "SER OPREMA", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "UltraTextEditor1", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePrijem", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PREDMET_BR_SASIJE = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_BR_SASIJE", .Text = "SER PREDMET BR SASIJE", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PREDMET_MODEL = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_MODEL", .Text = "SER PREDMET MODEL", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_SER_STAT_SERVIS_OBJECT = New System.Windows.Forms.Label() With {.Name = "lbl_SER_STAT_SERVIS_OBJECT", .Text = "SER STAT SERVIS OBJECT", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOpisKvara = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpisKvara", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtVoziloSasija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtVoziloSasija", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtVoziloModel = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtVoziloModel", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .Text = "Bill", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .Text = "Ponuda", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 350), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 178}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssigned, Me.lblNalogStatus, Me.lblNalogType, Me.Label7, Me.lblStatusDate, Me.Label9, Me.dtDatePickUP, Me.dtDateObavjesti})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDateFinished, Me.lblPredmetServisa, Me.lbl_SER_STAT_STANJE_BROJILA, Me.neKM, Me.dtDateRokIsporuke, Me.Label20, Me.txtPredmetServisa, Me.txtNapomena})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena_INTERNA, Me.lblOprema, Me.statSER_OPREMA, Me.UltraTextEditor1, Me.Label4, Me.statCompany, Me.Label18, Me.dtDatePrijem})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statContact, Me.lblTitle, Me.lblTitle4, Me.Label2, Me.Label10, Me.Label5, Me.Label8, Me.Label3})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSER_PREDMET_BR_SASIJE, Me.statSER_PREDMET_MODEL, Me.lbl_SER_STAT_SERVIS_OBJECT, Me.lblTitle3, Me.lblTitle2, Me.lblTitle1, Me.Label1, Me.txtOpisKvara})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtVoziloSasija, Me.txtVoziloModel, Me.lblContact, Me.lblCompany, Me.lblBill, Me.lblPonuda, Me.grdStavke})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOffer, Me.btnPrintPreviewServisniNlog, Me.btnDostavljenoFacturirano, Me.btnSkladisniDokumenti, Me.btnListVozila, Me.btnListRadnje, Me.btnSaveSN, Me.btnAdd})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDelete, Me.btnDetail, Me.btnRUC, Me.btnDokumenti, Me.btnIzdatnica, Me.btnNarudzbe, Me.btnPlacanja, Me.btnInfo})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnHistory, Me.btnListOptema, Me.btnRadnje, Me.btnImport, Me.btnExcel, Me.btnAkcije, Me.btnRacuni, Me.btnRekapitulacija})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListContacts, Me.btnListComp, Me.btnCoppy, Me.btnSave, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnListUsers})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListNalogType, Me.btnGridSettings, Me.btnArticleList, Me.btnPrintPreviewPrimka, Me.btnListNalogStatus})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.SplitContainer2, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.UltraTabPageControl2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan3, Me.pan2, Me.SplitContainer1, Me.pan4, Me.panMain})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 712)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_ServisniNalog_AUTO"
    End Sub

End Class

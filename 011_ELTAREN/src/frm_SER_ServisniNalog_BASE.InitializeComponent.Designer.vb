Partial Class frm_SER_ServisniNalog_BASE
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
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
        Me.btnPrintPreviewServisniNlog = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewServisniNlog", .Text = "PrintPreviewServisniNlog", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "DostavljenoFacturirano", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "SkladisniDokumenti", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRadnje", .Text = "ListRadnje", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPred = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPred", .Text = "ListPred", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNarudzbe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNarudzbe", .Text = "Narudzbe", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnHistory", .Text = "History", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnIzdatnica = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIzdatnica", .Text = "Izdatnica", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Excel", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRadnje = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRadnje", .Text = "Radnje", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Racuni", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogType", .Text = "ListNalogType", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "ArticleList", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreviewPrimka = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewPrimka", .Text = "PrintPreviewPrimka", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogStatus", .Text = "ListNalogStatus", .Location = New System.Drawing.Point(438, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListOrganizationUnits = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListOrganizationUnits", .Text = "ListOrganizationUnits", .Location = New System.Drawing.Point(546, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .Text = "Bill", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .Text = "Ponuda", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .Text = "UserAssigned", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogStatus", .Text = "NalogStatus", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogType", .Text = "NalogType", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_DELIVERY = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_DELIVERY", .Text = "SER DATE DELIVERY", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePickUP = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePickUP", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatusDate = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatusDate", .Text = "StatusDate", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATUM_STATUSA = New System.Windows.Forms.Label() With {.Name = "statSER_DATUM_STATUSA", .Text = "SER DATUM STATUSA", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtLokacija = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtLokacija", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_LOKACIJA = New System.Windows.Forms.Label() With {.Name = "statSER_LOKACIJA", .Text = "SER LOKACIJA", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPrijemniBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPrijemniBroj", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PRIJEMNI_BROJ = New System.Windows.Forms.Label() With {.Name = "statSER_PRIJEMNI_BROJ", .Text = "SER PRIJEMNI BROJ", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena_INTERNA", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateRokIsporuke = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateRokIsporuke", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOrganizationUnit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOrganizationUnit", .Text = "OrganizationUnit", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statFIN_RACUN = New System.Windows.Forms.Label() With {.Name = "statFIN_RACUN", .Text = "FIN RACUN", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_COMPANY = New System.Windows.Forms.Label() With {.Name = "statBASE_COMPANY", .Text = "BASE COMPANY", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_PRIJEM = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_PRIJEM", .Text = "SER DATE PRIJEM", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePrijem", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_Contact = New System.Windows.Forms.Label() With {.Name = "statBASE_Contact", .Text = "BASE Contact", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_NOTIFICATION = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_NOTIFICATION", .Text = "SER DATE NOTIFICATION", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateObavjesti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateObavjesti", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statFIN_PONUDA = New System.Windows.Forms.Label() With {.Name = "statFIN_PONUDA", .Text = "FIN PONUDA", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DODJELJEN = New System.Windows.Forms.Label() With {.Name = "statSER_DODJELJEN", .Text = "SER DODJELJEN", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_NALOG_VRSTA = New System.Windows.Forms.Label() With {.Name = "statSER_NALOG_VRSTA", .Text = "SER NALOG VRSTA", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_END = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_END", .Text = "SER DATE END", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PRILOZI = New System.Windows.Forms.Label() With {.Name = "statSER_PRILOZI", .Text = "SER PRILOZI", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_SERIJSKI_BROJ = New System.Windows.Forms.Label() With {.Name = "statSER_SERIJSKI_BROJ", .Text = "SER SERIJSKI BROJ", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PREDMET_MODEL = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_MODEL", .Text = "SER PREDMET MODEL", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PREDMET = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET", .Text = "SER PREDMET", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_NALOG_STATUS = New System.Windows.Forms.Label() With {.Name = "statSER_NALOG_STATUS", .Text = "SER NALOG STATUS", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_BUY = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_BUY", .Text = "SER DATE BUY", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.dtPredmetKupnja = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtPredmetKupnja", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOpisKvara = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOpisKvara", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPredmetDodaci = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetDodaci", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPredmetSerijskiBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetSerijskiBroj", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPredmetModel = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetModel", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPredmetServisa = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetServisa", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 378), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.lblBill, Me.lblPonuda, Me.lblUserAssigned, Me.lblNalogStatus, Me.lblNalogType, Me.statSER_DATE_DELIVERY, Me.dtDatePickUP})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatusDate, Me.statSER_DATUM_STATUSA, Me.txtLokacija, Me.statSER_LOKACIJA, Me.txtPrijemniBroj, Me.statSER_PRIJEMNI_BROJ, Me.txtNapomena, Me.txtNapomena_INTERNA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDateRokIsporuke, Me.Label20, Me.lblTitle, Me.Label18, Me.lblOrganizationUnit, Me.statFIN_RACUN, Me.statBASE_COMPANY, Me.statSER_DATE_PRIJEM})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDatePrijem, Me.statBASE_Contact, Me.lblTitle4, Me.statSER_DATE_NOTIFICATION, Me.dtDateObavjesti, Me.statFIN_PONUDA, Me.statSER_DODJELJEN, Me.statSER_NALOG_VRSTA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSER_DATE_END, Me.dtDateFinished, Me.statSER_PRILOZI, Me.statSER_SERIJSKI_BROJ, Me.statSER_PREDMET_MODEL, Me.statSER_PREDMET, Me.lblTitle3, Me.lblTitle2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle1, Me.statSER_NALOG_STATUS, Me.statSER_DATE_BUY, Me.dtPredmetKupnja, Me.txtOpisKvara, Me.txtPredmetDodaci, Me.txtPredmetSerijskiBroj, Me.txtPredmetModel})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtPredmetServisa, Me.lblContact, Me.grdStavke})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrintPreviewServisniNlog, Me.btnDostavljenoFacturirano, Me.btnSkladisniDokumenti, Me.btnListRadnje, Me.btnListPred, Me.btnDokumenti, Me.btnAdd, Me.btnDelete})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDetail, Me.btnNarudzbe, Me.btnInfo, Me.btnHistory, Me.btnIzdatnica, Me.btnExcel, Me.btnRadnje, Me.btnCoppy})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRacuni, Me.btnAkcije, Me.btnPrint_POS, Me.btnRekapitulacija, Me.btnListContacts, Me.btnListComp, Me.btnSave, Me.btnClose})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnCancel, Me.btnListUsers, Me.btnListNalogType, Me.btnGridSettings, Me.btnArticleList, Me.btnPrintPreviewPrimka, Me.btnListNalogStatus})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListOrganizationUnits})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.UltraTabPageControl2, Me.SplitContainer2, Me.pan1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan3, Me.pan2, Me.SplitContainer1, Me.pan4, Me.panMain})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 740)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_ServisniNalog_BASE"
    End Sub

End Class

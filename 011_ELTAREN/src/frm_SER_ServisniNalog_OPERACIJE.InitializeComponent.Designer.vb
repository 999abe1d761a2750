Partial Class frm_SER_ServisniNalog_OPERACIJE
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "UltraTextEditor1", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.btnAddGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddGUEST", .Text = "AddGUEST", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDeleteGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteGUEST", .Text = "DeleteGUEST", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetailGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetailGUEST", .Text = "DetailGUEST", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPred = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPred", .Text = "ListPred", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPredmetServisa = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPredmetServisa", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePrijem", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSO", .Text = "SO", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPredmetServisa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPredmetServisa", .Text = "PredmetServisa", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListRN = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRN", .Text = "ListRN", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSettings_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSettings_Operacija", .Text = "Settings Operacija", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd_Operacija", .Text = "Add Operacija", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete_Operacija", .Text = "Delete Operacija", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail_Operacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail_Operacija", .Text = "Detail Operacija", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblParentSN = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblParentSN", .Text = "ParentSN", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumentiIspis = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumentiIspis", .Text = "DokumentiIspis", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.dtDateRokIsporuke = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateRokIsporuke", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.btnProvjera = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjera", .Text = "Provjera", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNarudzbe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNarudzbe", .Text = "Narudzbe", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPlanedRelesed = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPlanedRelesed", .Text = "PlanedRelesed", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.txtPartnerNarudzbaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPartnerNarudzbaBroj", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1"}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4"}
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena_INTERNA", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neCount", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.btnURA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnURA", .Text = "URA", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Racuni", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnHistory", .Text = "History", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnMaterialDetails = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMaterialDetails", .Text = "MaterialDetails", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppy"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Poništi"}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer4"}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Panel1 = New System.Windows.Forms.Panel() With {.Name = "Panel1"}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogType", .Text = "ListNalogType", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalogStatus", .Text = "ListNalogStatus", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .Text = "Bill", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .Text = "Ponuda", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssigned", .Text = "UserAssigned", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogStatus", .Text = "NalogStatus", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalogType", .Text = "NalogType", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "DostavljenoFacturirano", .Location = New System.Drawing.Point(438, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "SkladisniDokumenti", .Location = New System.Drawing.Point(546, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.dtDatePickUP = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePickUP", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateObavjesti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateObavjesti", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSO", .Text = "ListSO", .Location = New System.Drawing.Point(654, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.grdOperacije = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdOperacije", .Location = New System.Drawing.Point(8, 322), .Size = New System.Drawing.Size(480, 260)}
        Me.grdJournals = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdJournals", .Location = New System.Drawing.Point(498, 322), .Size = New System.Drawing.Size(480, 260)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 588), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "HOURS", .Text = "HOURS"}, New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "FACTURE", .Text = "FACTURE"}, New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "PLAN", .Text = "PLAN"}})
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "INTERNA", .Text = "INTERNA"}, New Infragistics.Win.UltraWinTabControl.UltraTab() With {.Key = "BASE", .Text = "BASE"}})
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTextEditor1, Me.lblContact, Me.lblCompany, Me.txtPredmetServisa, Me.dtDatePrijem, Me.lblSO, Me.lblPredmetServisa, Me.lblParentSN})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDateRokIsporuke, Me.txtPartnerNarudzbaBroj, Me.txtNapomena, Me.txtNapomena_INTERNA, Me.neCount, Me.Label4, Me.lblTitle, Me.Label2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.Label5, Me.Label8, Me.Label3, Me.lblTitle2, Me.lblTitle1, Me.Label1, Me.Label7})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label20, Me.Label21, Me.Label22, Me.statCompany, Me.statContact, Me.Label6, Me.Label9, Me.Label13})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBill, Me.lblPonuda, Me.lblUserAssigned, Me.lblNalogStatus, Me.lblNalogType, Me.dtDatePickUP, Me.dtDateObavjesti, Me.dtDateFinished})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.grdOperacije, Me.grdJournals, Me.grdStavke, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.UltraTabPageControl2, Me.UltraTabPageControl3})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabControl1, Me.UltraTabSharedControlsPage1, Me.UltraTabSharedControlsPage2, Me.UltraTabSharedControlsPage3, Me.UltraTabPageControl1, Me.UltraTabPageControl4, Me.pan1, Me.pan2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer1, Me.pan4, Me.panMain, Me.pan5, Me.SplitContainer4, Me.Panel1, Me.SplitContainer2, Me.UltraTabControl2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAddGUEST, Me.btnDeleteGUEST, Me.btnDetailGUEST, Me.btnListPred, Me.btnListContacts, Me.btnListComp, Me.btnListRN, Me.btnSettings_Operacija})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd_Operacija, Me.btnDelete_Operacija, Me.btnDetail_Operacija, Me.btnDokumenti, Me.btnRekapitulacija, Me.btnDokumentiIspis, Me.btnProvjera, Me.btnNarudzbe})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPlanedRelesed, Me.btnGridSettings, Me.btnURA, Me.btnRacuni, Me.btnAkcije, Me.btnInfo, Me.btnHistory, Me.btnMaterialDetails})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnListUsers, Me.btnListNalogType, Me.btnListNalogStatus, Me.btnDostavljenoFacturirano})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSkladisniDokumenti, Me.btnListSO})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 740)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_ServisniNalog_OPERACIJE"
    End Sub

End Class

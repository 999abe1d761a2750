Partial Class frm_FIN_SellerOrder
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.panPN = New System.Windows.Forms.Panel() With {.Name = "panPN"}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.pan6 = New System.Windows.Forms.Panel() With {.Name = "pan6"}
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
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
        Me.btnWO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnWO", .Text = "WO", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSendMail", .Text = "SendMail", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListRN = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRN", .Text = "ListRN", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAutoImport", .Text = "AutoImport", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListValute = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListValute", .Text = "ListValute", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProvjera = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjera", .Text = "Provjera", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListProfCent = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfCent", .Text = "ListProfCent", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Excel", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAvans = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAvans", .Text = "Avans", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListStatusi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatusi", .Text = "ListStatusi", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Racuni", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "ArticleList", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreview", .Text = "PrintPreview", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "SkladisniDokumenti", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "DostavljenoFacturirano", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFakDostRobe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFakDostRobe", .Text = "FakDostRobe", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtInOut = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtInOut", .Text = "ArtInOut", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .Text = "Ponuda", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "Status", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSO_LABELA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSO_LABELA", .Text = "SO LABELA", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserResponsable = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserResponsable", .Text = "UserResponsable", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNaziv", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.nePRINT_NUM = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePRINT_NUM", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMail = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMail", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_StavkeShow = New System.Windows.Forms.CheckBox() With {.Name = "cb_StavkeShow", .Text = "StavkeShow", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblWO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblWO", .Text = "WO", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPartnerNarudzbaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPartnerNarudzbaBroj", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_DOC_MV_Type = New System.Windows.Forms.Label() With {.Name = "lbl_DOC_MV_Type", .Text = "DOC MV Type", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPovratnaNaknada = New System.Windows.Forms.Label() With {.Name = "lblPovratnaNaknada", .Text = "PovratnaNaknada", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblRecept = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblRecept", .Text = "Recept", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblValuta = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblValuta", .Text = "Valuta", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.neVALUTA_TECAJ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neVALUTA_TECAJ", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIS_VALUTA = New System.Windows.Forms.CheckBox() With {.Name = "cbIS_VALUTA", .Text = "IS VALUTA", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblIS_VALUTA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIS_VALUTA", .Text = "IS VALUTA", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_END = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_END", .Text = "SER DATE END", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSNV_PROF_CENT = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSNV_PROF_CENT", .Text = "SNV PROF CENT", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbPoslProc = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbPoslProc", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.dtOrderDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtOrderDate", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePlanedEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedEnd", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_PoslovniProces = New System.Windows.Forms.Label() With {.Name = "stat_PoslovniProces", .Text = "PoslovniProces", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 378), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPonuda, Me.Label10, Me.lblCompany, Me.lblContact, Me.lblStatus, Me.lblSO_LABELA, Me.lblUserResponsable, Me.txtNaziv})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.nePRINT_NUM, Me.txtMail, Me.cb_StavkeShow, Me.lblWO, Me.Label12, Me.txtPartnerNarudzbaBroj, Me.Label13})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_DOC_MV_Type, Me.lblPovratnaNaknada, Me.Label20, Me.lblRecept, Me.Label14, Me.Label7, Me.lblValuta, Me.neVALUTA_TECAJ})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label23, Me.Label1, Me.cbIS_VALUTA, Me.lblIS_VALUTA, Me.statSER_DATE_END, Me.dtDateFinished, Me.Label9, Me.lblSNV_PROF_CENT})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbPoslProc, Me.statCompany, Me.Label18, Me.dtOrderDate, Me.statContact, Me.lblTitle, Me.lblTitle1, Me.lblTitle2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.Label2, Me.dtDatePlanedEnd, Me.Label5, Me.Label3, Me.Label8, Me.Label11, Me.txtDescription})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.stat_PoslovniProces, Me.grdStavke})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnWO, Me.btnDokumenti, Me.btnSendMail, Me.btnListRN, Me.btnPrint_POS, Me.btnAkcije, Me.btnInfo, Me.btnAutoImport})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListValute, Me.btnProvjera, Me.btnRekapitulacija, Me.btnListProfCent, Me.btnFilter, Me.btnExcel, Me.btnListContacts, Me.btnListComp})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAvans, Me.btnSave, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnListUsers, Me.btnListStatusi, Me.btnRacuni})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnGridSettings, Me.btnArticleList, Me.btnPrintPreview, Me.btnSkladisniDokumenti, Me.btnDostavljenoFacturirano, Me.btnFakDostRobe, Me.btnArtInOut})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.panPN, Me.UltraTabPageControl1, Me.pan6, Me.pan1, Me.pan3, Me.pan2, Me.SplitContainer1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan4, Me.panMain, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.UltraTabPageControl2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan5})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 740)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_SellerOrder"
    End Sub

End Class

Partial Class frm_FIN_Offer
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panPP = New System.Windows.Forms.Panel() With {.Name = "panPP"}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl1"}
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage1"}
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage2"}
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage3"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl4"}
        Me.pan6 = New System.Windows.Forms.Panel() With {.Name = "pan6"}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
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
        Me.panPN = New System.Windows.Forms.Panel() With {.Name = "panPN"}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPP2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPP2", .Text = "PP2", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPP", .Text = "PP", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC", .Text = "RUC", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreviewEUR_ENG = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewEUR_ENG", .Text = "PrintPreviewEUR ENG", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListDescriptions = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDescriptions", .Text = "ListDescriptions", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAutoImport", .Text = "AutoImport", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSNList", .Text = "SNList", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProject = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProject", .Text = "Project", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUpiti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUpiti", .Text = "ListUpiti", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPrevoditelji = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPrevoditelji", .Text = "ListPrevoditelji", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Excel", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAvans = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAvans", .Text = "Avans", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSellerOrder = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSellerOrder", .Text = "SellerOrder", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSendMail", .Text = "SendMail", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreview", .Text = "PrintPreview", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "ArticleList", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnBill = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnBill", .Text = "Bill", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnServis = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnServis", .Text = "Servis", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDiscount", .Text = "Discount", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOffer = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOffer", .Text = "Offer", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "Skladiste", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblServisniNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblServisniNalog", .Text = "ServisniNalog", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProdajniNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProdajniNalog", .Text = "ProdajniNalog", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblRacun = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblRacun", .Text = "Racun", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDateValidity = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateValidity", .Text = "DateValidity", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDateOffer = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateOffer", .Text = "DateOffer", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblRESERVED = New System.Windows.Forms.Label() With {.Name = "lblRESERVED", .Text = "RESERVED", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtOfferValidity = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtOfferValidity", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPP = New System.Windows.Forms.Label() With {.Name = "lblPP", .Text = "PP", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_DOC_MV_Type = New System.Windows.Forms.Label() With {.Name = "lbl_DOC_MV_Type", .Text = "DOC MV Type", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStavka = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStavka", .Text = "Stavka", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUpit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUpit", .Text = "Upit", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena_INTERNA", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.dtOfferDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtOfferDate", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNetto = New System.Windows.Forms.Label() With {.Name = "lblNetto", .Text = "Netto", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPDV = New System.Windows.Forms.Label() With {.Name = "lblPDV", .Text = "PDV", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTotal = New System.Windows.Forms.Label() With {.Name = "lblTotal", .Text = "Total", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPovratnaNaknada = New System.Windows.Forms.Label() With {.Name = "lblPovratnaNaknada", .Text = "PovratnaNaknada", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 322), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.lblOffer, Me.Label12, Me.lblSkladiste, Me.lblServisniNalog, Me.lblProdajniNalog, Me.lblRacun, Me.lblDateValidity})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDateOffer, Me.lblRESERVED, Me.dtOfferValidity, Me.lblPP, Me.Label5, Me.lbl_DOC_MV_Type, Me.lblStavka, Me.lblUpit})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.txtNapomena, Me.txtNapomena_INTERNA, Me.Label4, Me.statCompany, Me.Label18, Me.dtOfferDate, Me.statContact})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.lblTitle4, Me.Label1, Me.lblNetto, Me.lblPDV, Me.Label7})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label9, Me.lblTotal, Me.Label6, Me.Label2, Me.Label3, Me.Label11, Me.lblPovratnaNaknada, Me.Label20})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.grdStavke})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListaSkladista, Me.btnPP2, Me.btnPP, Me.btnRUC, Me.btnPrintPreviewEUR_ENG, Me.btnListDescriptions, Me.btnAutoImport, Me.btnSNList})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnProject, Me.btnListUpiti, Me.btnAkcije, Me.btnInfo, Me.btnListPrevoditelji, Me.btnExcel, Me.btnListContacts, Me.btnPrint})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListComp, Me.btnAvans, Me.btnSave, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnGridSettings, Me.btnSellerOrder})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSendMail, Me.btnPrintPreview, Me.btnArticleList, Me.btnBill, Me.btnServis, Me.btnDiscount, Me.btnPrint_POS})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPP, Me.UltraTabControl1, Me.UltraTabSharedControlsPage1, Me.UltraTabSharedControlsPage2, Me.UltraTabSharedControlsPage3, Me.UltraTabPageControl1, Me.UltraTabPageControl4, Me.pan6})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan5, Me.pan1, Me.pan3, Me.pan2, Me.SplitContainer1, Me.pan4, Me.panMain, Me.panPN})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 684)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_Offer"
    End Sub

End Class

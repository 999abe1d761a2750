Partial Class frm_FIN_Bill_VP
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panPN = New System.Windows.Forms.Panel() With {.Name = "panPN"}
        Me.panAvans = New System.Windows.Forms.Panel() With {.Name = "panAvans"}
        Me.panPP = New System.Windows.Forms.Panel() With {.Name = "panPP"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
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
        Me.Panel2 = New System.Windows.Forms.Panel() With {.Name = "Panel2"}
        Me.Panel1 = New System.Windows.Forms.Panel() With {.Name = "Panel1"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.panFISK = New System.Windows.Forms.Panel() With {.Name = "panFISK"}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNP_Detail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNP_Detail", .Text = "NP Detail", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListDescriptions = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDescriptions", .Text = "ListDescriptions", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPP", .Text = "PP", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPP2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPP2", .Text = "PP2", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDiscount", .Text = "Discount", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintHUB3 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintHUB3", .Text = "PrintHUB3", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnBilSpec = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnBilSpec", .Text = "BilSpec", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC", .Text = "RUC", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreviewEUR_ENG = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewEUR_ENG", .Text = "PrintPreviewEUR ENG", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExcel", .Text = "Excel", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSO", .Text = "ListSO", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSNList", .Text = "SNList", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "ListProfitniCentri", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btn_eRacun = New Infragistics.Win.Misc.UltraButton() With {.Name = "btn_eRacun", .Text = "eRacun", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAvansList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAvansList", .Text = "AvansList", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnStorn = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStorn", .Text = "Storn", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPaymentType", .Text = "ListPaymentType", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPlacanja", .Text = "Placanja", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSendMail", .Text = "SendMail", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArticleList", .Text = "ArticleList", .Location = New System.Drawing.Point(438, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreview", .Text = "PrintPreview", .Location = New System.Drawing.Point(546, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDostavljenoFacturirano = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDostavljenoFacturirano", .Text = "DostavljenoFacturirano", .Location = New System.Drawing.Point(654, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladisniDokumenti", .Text = "SkladisniDokumenti", .Location = New System.Drawing.Point(762, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPoslovnice = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPoslovnice", .Text = "ListPoslovnice", .Location = New System.Drawing.Point(870, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.lblSellerOrder = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSellerOrder", .Text = "SellerOrder", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblServisniNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblServisniNalog", .Text = "ServisniNalog", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBROJ_RACUNA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBROJ_RACUNA", .Text = "BROJ RACUNA", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserFactured = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserFactured", .Text = "UserFactured", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPaymentType", .Text = "PaymentType", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPovratnaNaknada = New System.Windows.Forms.Label() With {.Name = "lblPovratnaNaknada", .Text = "PovratnaNaknada", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblAvans = New System.Windows.Forms.Label() With {.Name = "lblAvans", .Text = "Avans", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPP = New System.Windows.Forms.Label() With {.Name = "lblPP", .Text = "PP", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_RACUN_INFO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_RACUN_INFO", .Text = "RACUN INFO", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblRezervacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblRezervacija", .Text = "Rezervacija", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBilSpec = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBilSpec", .Text = "BilSpec", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOtpremnica = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOtpremnica", .Text = "Otpremnica", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_PLACANJA = New System.Windows.Forms.Label() With {.Name = "lbl_PLACANJA", .Text = "PLACANJA", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateDocument", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateValuta = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateValuta", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateDelivered = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateDelivered", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNetto = New System.Windows.Forms.Label() With {.Name = "lblNetto", .Text = "Netto", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPDV = New System.Windows.Forms.Label() With {.Name = "lblPDV", .Text = "PDV", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTotal = New System.Windows.Forms.Label() With {.Name = "lblTotal", .Text = "Total", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .Text = "Ponuda", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26", .Text = "", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24", .Text = "", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBL_FISK2_ID = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBL_FISK2_ID", .Text = "BL FISK2 ID", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBL_FISK2_STATUS = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBL_FISK2_STATUS", .Text = "BL FISK2 STATUS", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label27 = New System.Windows.Forms.Label() With {.Name = "Label27", .Text = "", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.lblZastitniKod = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblZastitniKod", .Text = "ZastitniKod", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label28 = New System.Windows.Forms.Label() With {.Name = "Label28", .Text = "", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblJIR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblJIR", .Text = "JIR", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.txtParagon = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtParagon", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPartnerNarudzbaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPartnerNarudzbaBroj", .Location = New System.Drawing.Point(8, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29", .Text = "", .Location = New System.Drawing.Point(188, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbPoslProc = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbPoslProc", .Location = New System.Drawing.Point(368, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_PoslovniProces = New System.Windows.Forms.Label() With {.Name = "stat_PoslovniProces", .Text = "PoslovniProces", .Location = New System.Drawing.Point(548, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBL_FISK2_IS_EXEPTION = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBL_FISK2_IS_EXEPTION", .Text = "BL FISK2 IS EXEPTION", .Location = New System.Drawing.Point(8, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOtpremnica = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOtpremnica", .Location = New System.Drawing.Point(188, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30", .Text = "", .Location = New System.Drawing.Point(368, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPROJEKT = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPROJEKT", .Location = New System.Drawing.Point(548, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31", .Text = "", .Location = New System.Drawing.Point(8, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUGOVOR = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUGOVOR", .Location = New System.Drawing.Point(188, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.Label32 = New System.Windows.Forms.Label() With {.Name = "Label32", .Text = "", .Location = New System.Drawing.Point(368, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.txtGLN = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtGLN", .Location = New System.Drawing.Point(548, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.Label33 = New System.Windows.Forms.Label() With {.Name = "Label33", .Text = "", .Location = New System.Drawing.Point(8, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 546), .Size = New System.Drawing.Size(480, 260)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSellerOrder, Me.lblServisniNalog, Me.lblBROJ_RACUNA, Me.lblUserFactured, Me.lblCompany, Me.lblContact, Me.lblPaymentType, Me.txtDescription})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPovratnaNaknada, Me.Label20, Me.lblAvans, Me.Label19, Me.lblPP, Me.Label12, Me.Label1, Me.lbl_RACUN_INFO})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label16, Me.lblRezervacija, Me.Label21, Me.lblBilSpec, Me.lblOtpremnica, Me.Label17, Me.lblProfitniCentar, Me.Label22})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_PLACANJA, Me.Label4, Me.statCompany, Me.Label18, Me.dtDateDocument, Me.statContact, Me.lblTitle, Me.lblTitle1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle4, Me.lblNetto, Me.lblPDV, Me.Label7, Me.Label9, Me.lblTotal, Me.Label6, Me.Label2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.Label5, Me.Label8, Me.Label3, Me.Label11, Me.lblPonuda, Me.Label25, Me.Label26})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label23, Me.Label24, Me.Label13, Me.Label14, Me.lblBL_FISK2_ID, Me.lblBL_FISK2_STATUS, Me.Label15, Me.Label27})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblZastitniKod, Me.Label28, Me.lblJIR, Me.txtParagon, Me.txtPartnerNarudzbaBroj, Me.Label29, Me.cmbPoslProc, Me.stat_PoslovniProces})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBL_FISK2_IS_EXEPTION, Me.txtOtpremnica, Me.Label30, Me.txtPROJEKT, Me.Label31, Me.txtUGOVOR, Me.Label32, Me.txtGLN})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label33, Me.grdStavke, Me.dtDateValuta, Me.dtDateDelivered})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnNP_Detail, Me.btnListDescriptions, Me.btnPP, Me.btnPP2, Me.btnDiscount, Me.btnPrint_POS, Me.btnPrintHUB3})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnBilSpec, Me.btnRUC, Me.btnPrintPreviewEUR_ENG, Me.btnExcel, Me.btnListSO, Me.btnSNList, Me.btnListProfitniCentri, Me.btn_eRacun})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAkcije, Me.btnAvansList, Me.btnListContacts, Me.btnListComp, Me.btnStorn, Me.btnCoppy, Me.btnSave, Me.btnClose})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnCancel, Me.btnListUsers, Me.btnListPaymentType, Me.btnGridSettings, Me.btnPlacanja, Me.btnSendMail, Me.btnArticleList})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrintPreview, Me.btnDostavljenoFacturirano, Me.btnSkladisniDokumenti, Me.btnListPoslovnice})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPN, Me.panAvans, Me.panPP, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabPageControl2, Me.pan5, Me.pan1, Me.pan3, Me.pan2, Me.SplitContainer1, Me.pan4, Me.panMain})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel2, Me.Panel1, Me.UltraTabPageControl1, Me.panFISK})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_Bill_VP"
    End Sub

End Class

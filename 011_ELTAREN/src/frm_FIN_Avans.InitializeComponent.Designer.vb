Partial Class frm_FIN_Avans
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPaymentType", .Text = "ListPaymentType", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnStorn = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnStorn", .Text = "Storn", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPlacanja", .Text = "Placanja", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNP_Detail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNP_Detail", .Text = "NP Detail", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_A4 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_A4", .Text = "Print A4", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSendMail", .Text = "SendMail", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreview", .Text = "PrintPreview", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnBilSpec = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnBilSpec", .Text = "BilSpec", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListDescriptions = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDescriptions", .Text = "ListDescriptions", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintPreviewEUR = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintPreviewEUR", .Text = "PrintPreviewEUR", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSNList", .Text = "SNList", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSO", .Text = "ListSO", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "ListProfitniCentri", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btn_eRacun = New Infragistics.Win.Misc.UltraButton() With {.Name = "btn_eRacun", .Text = "eRacun", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnTransactionsMonri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTransactionsMonri", .Text = "TransactionsMonri", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPON = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPON", .Text = "ListPON", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListBills", .Text = "ListBills", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statCompany = New System.Windows.Forms.Label() With {.Name = "statCompany", .Text = "Company", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New System.Windows.Forms.TextBox() With {.Name = "txtDescription", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateDocument", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statContact = New System.Windows.Forms.Label() With {.Name = "statContact", .Text = "Contact", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statUserCreated = New System.Windows.Forms.Label() With {.Name = "statUserCreated", .Text = "UserCreated", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statDateCreated = New System.Windows.Forms.Label() With {.Name = "statDateCreated", .Text = "DateCreated", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBROJ_RACUNA = New System.Windows.Forms.Label() With {.Name = "lblBROJ_RACUNA", .Text = "BROJ RACUNA", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateValuta = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateValuta", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateDelivered = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateDelivered", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle4 = New System.Windows.Forms.Label() With {.Name = "lblTitle4", .Text = "Title4", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtTOTAL = New System.Windows.Forms.TextBox() With {.Name = "txtTOTAL", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPDV_static = New System.Windows.Forms.Label() With {.Name = "lblPDV_static", .Text = "PDV static", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNETTO = New System.Windows.Forms.TextBox() With {.Name = "txtNETTO", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblJIR = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblJIR", .Text = "JIR", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblZastitniKod = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblZastitniKod", .Text = "ZastitniKod", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle5 = New System.Windows.Forms.Label() With {.Name = "lblTitle5", .Text = "Title5", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtParagon = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtParagon", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTAX = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTAX", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPDV = New System.Windows.Forms.TextBox() With {.Name = "txtPDV", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDateCreated = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateCreated", .Text = "DateCreated", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserCreated = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserCreated", .Text = "UserCreated", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblRezervacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblRezervacija", .Text = "Rezervacija", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSellerOrder = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSellerOrder", .Text = "SellerOrder", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPonuda", .Text = "Ponuda", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBilSpec = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBilSpec", .Text = "BilSpec", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPaymentType", .Text = "PaymentType", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserFactured = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserFactured", .Text = "UserFactured", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblServisniNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblServisniNalog", .Text = "ServisniNalog", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22", .Text = "", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_RACUN_INFO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_RACUN_INFO", .Text = "RACUN INFO", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPartnerNarudzbaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPartnerNarudzbaBroj", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25", .Text = "", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24", .Text = "", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBL_FISK2_ID = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBL_FISK2_ID", .Text = "BL FISK2 ID", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBL_FISK2_STATUS = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBL_FISK2_STATUS", .Text = "BL FISK2 STATUS", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBillPaidBy = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBillPaidBy", .Text = "BillPaidBy", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(8, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBL_FISK2_IS_EXEPTION = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBL_FISK2_IS_EXEPTION", .Text = "BL FISK2 IS EXEPTION", .Location = New System.Drawing.Point(188, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPROJEKT = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPROJEKT", .Location = New System.Drawing.Point(368, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31", .Text = "", .Location = New System.Drawing.Point(548, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.txtUGOVOR = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtUGOVOR", .Location = New System.Drawing.Point(8, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.Label32 = New System.Windows.Forms.Label() With {.Name = "Label32", .Text = "", .Location = New System.Drawing.Point(188, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppy.Items.Add(Me.KopirajToolStripMenuItem)
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 110}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label21, Me.Label4, Me.statCompany, Me.txtDescription, Me.Label18, Me.dtDateDocument, Me.statContact, Me.statUserCreated})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statDateCreated, Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.Label6, Me.lblBROJ_RACUNA, Me.Label2, Me.dtDateValuta})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.Label5, Me.Label8, Me.Label3, Me.dtDateDelivered, Me.lblTitle4, Me.lblTitle3, Me.txtTOTAL})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label9, Me.lblPDV_static, Me.txtNETTO, Me.lblJIR, Me.lblZastitniKod, Me.Label13, Me.Label14})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle5, Me.Label7, Me.txtParagon, Me.Label11, Me.cmbTAX, Me.txtPDV, Me.lblDateCreated, Me.lblUserCreated})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRezervacija, Me.lblSellerOrder, Me.lblPonuda, Me.lblBilSpec, Me.lblPaymentType, Me.lblContact, Me.lblCompany, Me.lblUserFactured})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label12, Me.lblServisniNalog, Me.lblProfitniCentar, Me.Label22, Me.lbl_RACUN_INFO, Me.txtPartnerNarudzbaBroj, Me.Label25, Me.Label23})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label24, Me.lblBL_FISK2_ID, Me.lblBL_FISK2_STATUS, Me.lblBillPaidBy, Me.Label15, Me.lblBL_FISK2_IS_EXEPTION, Me.txtPROJEKT, Me.Label31})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtUGOVOR, Me.Label32})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListContacts, Me.btnListComp, Me.btnSave, Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnListUsers, Me.btnListPaymentType})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnStorn, Me.btnPlacanja, Me.btnNP_Detail, Me.btnPrint_POS, Me.btnPrint_A4, Me.btnSendMail, Me.btnPrintPreview, Me.btnBilSpec})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListDescriptions, Me.btnPrintPreviewEUR, Me.btnSNList, Me.btnListSO, Me.btnListProfitniCentri, Me.btn_eRacun, Me.btnAkcije, Me.btnTransactionsMonri})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListPON, Me.btnListBills})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan3, Me.pan2, Me.SplitContainer1, Me.pan4, Me.panMain})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 580)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_Avans"
    End Sub

End Class

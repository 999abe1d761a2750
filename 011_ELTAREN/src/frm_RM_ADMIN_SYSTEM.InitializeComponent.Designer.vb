Partial Class frm_RM_ADMIN_SYSTEM
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.pabT1 = New System.Windows.Forms.Panel() With {.Name = "pabT1"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.pabT2 = New System.Windows.Forms.Panel() With {.Name = "pabT2"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.pabT3 = New System.Windows.Forms.Panel() With {.Name = "pabT3"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnListSkladistaRobno = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSkladistaRobno", .Text = "...", .Location = New System.Drawing.Point(455, 8), .Size = New System.Drawing.Size(26, 24), .TabIndex = 2}
        Me.btnListFactureStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListFactureStatus", .Text = "...", .Location = New System.Drawing.Point(455, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 5}
        Me.btnTemplateNarDob = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnTemplateNarDob", .Text = "...", .Location = New System.Drawing.Point(455, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 8}
        Me.btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA", .Text = "...", .Location = New System.Drawing.Point(455, 153), .Size = New System.Drawing.Size(26, 24), .TabIndex = 17}
        Me.btnListSER_SKLAD_ID_REPRO_MATERIAL = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_REPRO_MATERIAL", .Text = "...", .Location = New System.Drawing.Point(455, 124), .Size = New System.Drawing.Size(26, 24), .TabIndex = 14}
        Me.btnListSER_SKLAD_ID_GOTOVI_PROIZVODI = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_GOTOVI_PROIZVODI", .Text = "...", .Location = New System.Drawing.Point(455, 95), .Size = New System.Drawing.Size(26, 24), .TabIndex = 11}
        Me.btnListSER_SKLAD_ID_KOMISIJA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListSER_SKLAD_ID_KOMISIJA", .Text = "...", .Location = New System.Drawing.Point(455, 182), .Size = New System.Drawing.Size(26, 24), .TabIndex = 20}
        Me.btnSP_DOCUMENT_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSP_DOCUMENT_PATH", .Text = "...", .Location = New System.Drawing.Point(455, 240), .Size = New System.Drawing.Size(26, 24), .TabIndex = 25}
        Me.dtSER_DATE_IZD_REPRO = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtSER_DATE_IZD_REPRO", .Location = New System.Drawing.Point(222, 211), .Size = New System.Drawing.Size(120, 24), .TabIndex = 22}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "Skladište repromaterijala:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(210, 21), .TabIndex = 12}
        Me.lblDefaultVELEPRODAJA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDefaultVELEPRODAJA", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 8), .Size = New System.Drawing.Size(229, 24), .TabIndex = 1}
        Me.cbSP_PRICE_JED_PRODAJNI_CHANGE = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_PRICE_JED_PRODAJNI_CHANGE", .Text = "Da", .Location = New System.Drawing.Point(765, 8), .Size = New System.Drawing.Size(60, 24), .TabIndex = 28}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Skladište - tranzit proizvodnje:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(210, 21), .TabIndex = 15}
        Me.lblSP_PRICE_JED_PRODAJNI_CHANGE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_PRICE_JED_PRODAJNI_CHANGE", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 8), .Size = New System.Drawing.Size(50, 24), .TabIndex = 27}
        Me.cbSP_CHECK_AVAILABILITY = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_CHECK_AVAILABILITY", .Text = "Da", .Location = New System.Drawing.Point(765, 37), .Size = New System.Drawing.Size(60, 24), .TabIndex = 31}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Status narudžbe dobavljaču:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(210, 21), .TabIndex = 3}
        Me.lblSP_CHECK_AVAILABILITY = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_CHECK_AVAILABILITY", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 37), .Size = New System.Drawing.Size(50, 24), .TabIndex = 30}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Predložak narudžbe dobavljaču:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(210, 21), .TabIndex = 6}
        Me.lblStatus_ND = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus_ND", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 37), .Size = New System.Drawing.Size(229, 24), .TabIndex = 4}
        Me.cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL", .Text = "Da", .Location = New System.Drawing.Point(765, 66), .Size = New System.Drawing.Size(60, 24), .TabIndex = 34}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "Skladište gotovih proizvoda:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(210, 21), .TabIndex = 9}
        Me.lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 66), .Size = New System.Drawing.Size(50, 24), .TabIndex = 33}
        Me.cbSP_RECALCULATE_NC_FROM_TOTAL = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_RECALCULATE_NC_FROM_TOTAL", .Text = "Da", .Location = New System.Drawing.Point(765, 95), .Size = New System.Drawing.Size(60, 24), .TabIndex = 37}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Skladište komisije:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(210, 21), .TabIndex = 18}
        Me.lblSP_RECALCULATE_NC_FROM_TOTAL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_RECALCULATE_NC_FROM_TOTAL", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 95), .Size = New System.Drawing.Size(50, 24), .TabIndex = 36}
        Me.cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA", .Text = "Da", .Location = New System.Drawing.Point(765, 124), .Size = New System.Drawing.Size(60, 24), .TabIndex = 40}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Datum izdatnice repromaterijala:", .Location = New System.Drawing.Point(8, 214), .Size = New System.Drawing.Size(210, 21), .TabIndex = 21}
        Me.lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 124), .Size = New System.Drawing.Size(50, 24), .TabIndex = 39}
        Me.cbSP_IMPORT_MPC_PRIMKA = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_IMPORT_MPC_PRIMKA", .Text = "Da", .Location = New System.Drawing.Point(765, 153), .Size = New System.Drawing.Size(60, 24), .TabIndex = 43}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "Mapa dokumenata:", .Location = New System.Drawing.Point(8, 243), .Size = New System.Drawing.Size(210, 21), .TabIndex = 23}
        Me.lblSP_IMPORT_MPC_PRIMKA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_IMPORT_MPC_PRIMKA", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 153), .Size = New System.Drawing.Size(50, 24), .TabIndex = 42}
        Me.lblTemplateNarDob = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTemplateNarDob", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 66), .Size = New System.Drawing.Size(229, 24), .TabIndex = 7}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "Promjena prodajne jed. cijene:", .Location = New System.Drawing.Point(501, 11), .Size = New System.Drawing.Size(260, 21), .TabIndex = 26}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "Nabavna cijena iz ukupnog iznosa:", .Location = New System.Drawing.Point(501, 98), .Size = New System.Drawing.Size(260, 21), .TabIndex = 35}
        Me.lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 153), .Size = New System.Drawing.Size(229, 24), .TabIndex = 16}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "Vrijeme primke prije prvog računa:", .Location = New System.Drawing.Point(501, 69), .Size = New System.Drawing.Size(260, 21), .TabIndex = 32}
        Me.lblSER_SKLAD_ID_REPRO_MATERIAL = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_REPRO_MATERIAL", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 124), .Size = New System.Drawing.Size(229, 24), .TabIndex = 13}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "Provjera raspoloživosti:", .Location = New System.Drawing.Point(501, 40), .Size = New System.Drawing.Size(260, 21), .TabIndex = 29}
        Me.lblSER_SKLAD_ID_GOTOVI_PROIZVODI = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_GOTOVI_PROIZVODI", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 95), .Size = New System.Drawing.Size(229, 24), .TabIndex = 10}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Zadano skladište:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(210, 21), .TabIndex = 0}
        Me.cbSP_ODJAVA_WITH_DISCOUNT = New System.Windows.Forms.CheckBox() With {.Name = "cbSP_ODJAVA_WITH_DISCOUNT", .Text = "Da", .Location = New System.Drawing.Point(765, 182), .Size = New System.Drawing.Size(60, 24), .TabIndex = 46}
        Me.lblSP_ODJAVA_WITH_DISCOUNT = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_ODJAVA_WITH_DISCOUNT", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 182), .Size = New System.Drawing.Size(50, 24), .TabIndex = 45}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "Slika u stavci narudžbe dobavljaču:", .Location = New System.Drawing.Point(501, 127), .Size = New System.Drawing.Size(260, 21), .TabIndex = 38}
        Me.lblSER_SKLAD_ID_KOMISIJA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSER_SKLAD_ID_KOMISIJA", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 182), .Size = New System.Drawing.Size(229, 24), .TabIndex = 19}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Uvoz MPC u primku:", .Location = New System.Drawing.Point(501, 156), .Size = New System.Drawing.Size(260, 21), .TabIndex = 41}
        Me.cb_PRINT_OTPREMNICA_PRICE = New System.Windows.Forms.CheckBox() With {.Name = "cb_PRINT_OTPREMNICA_PRICE", .Text = "Da", .Location = New System.Drawing.Point(765, 211), .Size = New System.Drawing.Size(60, 24), .TabIndex = 49}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Odjava s popustom:", .Location = New System.Drawing.Point(501, 185), .Size = New System.Drawing.Size(260, 21), .TabIndex = 44}
        Me.lbl_PRINT_OTPREMNICA_PRICE = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_PRINT_OTPREMNICA_PRICE", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 211), .Size = New System.Drawing.Size(50, 24), .TabIndex = 48}
        Me.cbPC_IN_OTPREMNICA_MANDATOTY = New System.Windows.Forms.CheckBox() With {.Name = "cbPC_IN_OTPREMNICA_MANDATOTY", .Text = "Da", .Location = New System.Drawing.Point(765, 240), .Size = New System.Drawing.Size(60, 24), .TabIndex = 52}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "Ispis cijena na otpremnici:", .Location = New System.Drawing.Point(501, 214), .Size = New System.Drawing.Size(260, 21), .TabIndex = 47}
        Me.lblPC_IN_OTPREMNICA_MANDATOTY = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPC_IN_OTPREMNICA_MANDATOTY", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 240), .Size = New System.Drawing.Size(50, 24), .TabIndex = 51}
        Me.lblSP_DOCUMENT_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSP_DOCUMENT_PATH", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(222, 240), .Size = New System.Drawing.Size(229, 24), .TabIndex = 24}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Profitni centar obavezan na otpremnici:", .Location = New System.Drawing.Point(501, 243), .Size = New System.Drawing.Size(260, 21), .TabIndex = 50}
        Me.cbIspisSifre = New System.Windows.Forms.CheckBox() With {.Name = "cbIspisSifre", .Text = "Da", .Location = New System.Drawing.Point(765, 269), .Size = New System.Drawing.Size(60, 24), .TabIndex = 55}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "Ispis šifre:", .Location = New System.Drawing.Point(501, 272), .Size = New System.Drawing.Size(260, 21), .TabIndex = 53}
        Me.lblIspisSifre = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIspisSifre", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(765, 269), .Size = New System.Drawing.Size(50, 24), .TabIndex = 54}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1, .AutoScroll = True}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblDefaultVELEPRODAJA, Me.btnListSkladistaRobno, Me.Label2, Me.lblStatus_ND, Me.btnListFactureStatus, Me.Label3, Me.lblTemplateNarDob})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnTemplateNarDob, Me.Label4, Me.lblSER_SKLAD_ID_GOTOVI_PROIZVODI, Me.btnListSER_SKLAD_ID_GOTOVI_PROIZVODI, Me.Label5, Me.lblSER_SKLAD_ID_REPRO_MATERIAL, Me.btnListSER_SKLAD_ID_REPRO_MATERIAL, Me.Label6})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA, Me.btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA, Me.Label7, Me.lblSER_SKLAD_ID_KOMISIJA, Me.btnListSER_SKLAD_ID_KOMISIJA, Me.Label8, Me.dtSER_DATE_IZD_REPRO, Me.Label9})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSP_DOCUMENT_PATH, Me.btnSP_DOCUMENT_PATH, Me.Label10, Me.lblSP_PRICE_JED_PRODAJNI_CHANGE, Me.cbSP_PRICE_JED_PRODAJNI_CHANGE, Me.Label11, Me.lblSP_CHECK_AVAILABILITY, Me.cbSP_CHECK_AVAILABILITY})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label12, Me.lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL, Me.cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL, Me.Label13, Me.lblSP_RECALCULATE_NC_FROM_TOTAL, Me.cbSP_RECALCULATE_NC_FROM_TOTAL, Me.Label14, Me.lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA, Me.Label15, Me.lblSP_IMPORT_MPC_PRIMKA, Me.cbSP_IMPORT_MPC_PRIMKA, Me.Label16, Me.lblSP_ODJAVA_WITH_DISCOUNT, Me.cbSP_ODJAVA_WITH_DISCOUNT, Me.Label17})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_PRINT_OTPREMNICA_PRICE, Me.cb_PRINT_OTPREMNICA_PRICE, Me.Label18, Me.lblPC_IN_OTPREMNICA_MANDATOTY, Me.cbPC_IN_OTPREMNICA_MANDATOTY, Me.Label19, Me.lblIspisSifre, Me.cbIspisSifre})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMainArea, Me.panButtonArea})
        Me.ClientSize = New System.Drawing.Size(840, 350)
        Me.Text = "Postavke robnog poslovanja"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_ADMIN_SYSTEM"
    End Sub

End Class

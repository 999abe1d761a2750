Partial Class frm_PROJ_Task2
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3", .Height = 78, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.gbOdobrenje = New System.Windows.Forms.GroupBox() With {.Name = "gbOdobrenje", .Text = "Odobrenje", .Location = New System.Drawing.Point(402, 250), .Size = New System.Drawing.Size(400, 90), .TabIndex = 36}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "&Izmijeni", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "&Spremi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btn_KorisnikList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btn_KorisnikList", .Text = "...", .Location = New System.Drawing.Point(360, 95), .Size = New System.Drawing.Size(26, 24), .TabIndex = 10}
        Me.btnOdobri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOdobri", .Text = "Odobri", .Location = New System.Drawing.Point(232, 48), .Size = New System.Drawing.Size(60, 26), .TabIndex = 3}
        Me.btnOdobriCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOdobriCancel", .Text = "Poništi odobr.", .Location = New System.Drawing.Point(296, 48), .Size = New System.Drawing.Size(100, 26), .TabIndex = 4}
        Me.btnListPrihodi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPrihodi", .Text = "Prihodi", .Location = New System.Drawing.Point(344, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnListRashodi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRashodi", .Text = "Rashodi", .Location = New System.Drawing.Point(440, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.btnListTaskUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTaskUsers", .Text = "Izvršitelji", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(101, 30), .TabIndex = 1}
        Me.btnListJournalItems = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListJournalItems", .Text = "Evidencija rada", .Location = New System.Drawing.Point(209, 6), .Size = New System.Drawing.Size(129, 30), .TabIndex = 2}
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatus", .Text = "...", .Location = New System.Drawing.Point(360, 66), .Size = New System.Drawing.Size(26, 24), .TabIndex = 7}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnListTip = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTip", .Text = "...", .Location = New System.Drawing.Point(360, 37), .Size = New System.Drawing.Size(26, 24), .TabIndex = 4}
        Me.btnListLangTo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListLangTo", .Text = "...", .Location = New System.Drawing.Point(360, 153), .Size = New System.Drawing.Size(26, 24), .TabIndex = 16}
        Me.btnListLangFrom = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListLangFrom", .Text = "...", .Location = New System.Drawing.Point(360, 124), .Size = New System.Drawing.Size(26, 24), .TabIndex = 13}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "&Dupliciraj", .Location = New System.Drawing.Point(536, 6), .Size = New System.Drawing.Size(94, 30), .TabIndex = 5}
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSendMail", .Text = "Pošalji e-mail", .Location = New System.Drawing.Point(636, 6), .Size = New System.Drawing.Size(122, 30), .TabIndex = 6}
        Me.txtDetailToText = New Infragistics.Win.Misc.UltraButton() With {.Name = "txtDetailToText", .Text = "Opis u tekst", .Location = New System.Drawing.Point(764, 6), .Size = New System.Drawing.Size(108, 30), .TabIndex = 7}
        Me.btnKalkulatorKartica = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKalkulatorKartica", .Text = "Kalkulator kartica", .Location = New System.Drawing.Point(6, 42), .Size = New System.Drawing.Size(150, 30), .TabIndex = 8}
        Me.dtDatePlanedEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedEnd", .Location = New System.Drawing.Point(571, 37), .Size = New System.Drawing.Size(120, 24), .TabIndex = 22}
        Me.statMilestone = New System.Windows.Forms.Label() With {.Name = "statMilestone", .Text = "Dovršeno (%):", .Location = New System.Drawing.Point(407, 98), .Size = New System.Drawing.Size(160, 21), .TabIndex = 25}
        Me.statDesc = New System.Windows.Forms.Label() With {.Name = "statDesc", .Text = "Opis:", .Location = New System.Drawing.Point(8, 185), .Size = New System.Drawing.Size(125, 21), .TabIndex = 17}
        Me.statTranslator = New System.Windows.Forms.Label() With {.Name = "statTranslator", .Text = "Izvršitelj:", .Location = New System.Drawing.Point(8, 98), .Size = New System.Drawing.Size(125, 21), .TabIndex = 8}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "Datum odobrenja:", .Location = New System.Drawing.Point(10, 52), .Size = New System.Drawing.Size(110, 21), .TabIndex = 1}
        Me.lblOdobrenje = New System.Windows.Forms.Label() With {.Name = "lblOdobrenje", .Location = New System.Drawing.Point(10, 18), .Size = New System.Drawing.Size(380, 21), .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "ZADATAK", .Height = 26, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.dtDatePlanedStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedStart", .Location = New System.Drawing.Point(571, 8), .Size = New System.Drawing.Size(120, 24), .TabIndex = 20}
        Me.statStart = New System.Windows.Forms.Label() With {.Name = "statStart", .Text = "Planirani početak:", .Location = New System.Drawing.Point(407, 11), .Size = New System.Drawing.Size(160, 21), .TabIndex = 19}
        Me.statReported = New System.Windows.Forms.Label() With {.Name = "statReported", .Text = "Datum završetka:", .Location = New System.Drawing.Point(407, 69), .Size = New System.Drawing.Size(160, 21), .TabIndex = 23}
        Me.statPlaned = New System.Windows.Forms.Label() With {.Name = "statPlaned", .Text = "Planirani završetak:", .Location = New System.Drawing.Point(407, 40), .Size = New System.Drawing.Size(160, 21), .TabIndex = 21}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "Kartice - procjena:", .Location = New System.Drawing.Point(407, 127), .Size = New System.Drawing.Size(160, 21), .TabIndex = 27}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Kartice - isporučeno:", .Location = New System.Drawing.Point(407, 156), .Size = New System.Drawing.Size(160, 21), .TabIndex = 29}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(571, 66), .Size = New System.Drawing.Size(120, 24), .TabIndex = 24}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .AutoSize = False, .Multiline = True, .Scrollbars = System.Windows.Forms.ScrollBars.Vertical, .Location = New System.Drawing.Point(137, 182), .Size = New System.Drawing.Size(250, 100), .TabIndex = 18}
        Me.lbl_KorDodjeljen = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_KorDodjeljen", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(137, 95), .Size = New System.Drawing.Size(219, 24), .TabIndex = 9}
        Me.lblDateOdobrenja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateOdobrenja", .Location = New System.Drawing.Point(124, 49), .Size = New System.Drawing.Size(100, 24), .TabIndex = 2}
        Me.numDonePercentage = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "numDonePercentage", .Location = New System.Drawing.Point(571, 95), .Size = New System.Drawing.Size(80, 24), .TabIndex = 26}
        Me.lblProject = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProject", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(137, 8), .Size = New System.Drawing.Size(250, 24), .TabIndex = 1}
        Me.statProject = New System.Windows.Forms.Label() With {.Name = "statProject", .Text = "Projekt:", .Location = New System.Drawing.Point(8, 11), .Size = New System.Drawing.Size(125, 21), .TabIndex = 0}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(137, 66), .Size = New System.Drawing.Size(219, 24), .TabIndex = 6}
        Me.statStatus = New System.Windows.Forms.Label() With {.Name = "statStatus", .Text = "Status:", .Location = New System.Drawing.Point(8, 69), .Size = New System.Drawing.Size(125, 21), .TabIndex = 5}
        Me.lblTip = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTip", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(137, 37), .Size = New System.Drawing.Size(219, 24), .TabIndex = 3}
        Me.statType = New System.Windows.Forms.Label() With {.Name = "statType", .Text = "Vrsta zadatka:", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(125, 21), .TabIndex = 2}
        Me.lblLangTo = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblLangTo", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(137, 153), .Size = New System.Drawing.Size(219, 24), .TabIndex = 15}
        Me.statTargetLanguage = New System.Windows.Forms.Label() With {.Name = "statTargetLanguage", .Text = "Ciljni jezik:", .Location = New System.Drawing.Point(8, 156), .Size = New System.Drawing.Size(125, 21), .TabIndex = 14}
        Me.lblLangFrom = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblLangFrom", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(137, 124), .Size = New System.Drawing.Size(219, 24), .TabIndex = 12}
        Me.statOrginLanguage = New System.Windows.Forms.Label() With {.Name = "statOrginLanguage", .Text = "Izvorni jezik:", .Location = New System.Drawing.Point(8, 127), .Size = New System.Drawing.Size(125, 21), .TabIndex = 11}
        Me.neKarticeDelivered = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKarticeDelivered", .Location = New System.Drawing.Point(571, 153), .Size = New System.Drawing.Size(100, 24), .TabIndex = 30}
        Me.neKarticePlaned = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKarticePlaned", .Location = New System.Drawing.Point(571, 124), .Size = New System.Drawing.Size(100, 24), .TabIndex = 28}
        Me.neKarticeFactured = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKarticeFactured", .Location = New System.Drawing.Point(571, 182), .Size = New System.Drawing.Size(100, 24), .TabIndex = 32}
        Me.statBilled = New System.Windows.Forms.Label() With {.Name = "statBilled", .Text = "Kartice - fakturirano:", .Location = New System.Drawing.Point(407, 185), .Size = New System.Drawing.Size(160, 21), .TabIndex = 31}
        Me.cbPT_IS_CONFIRMED = New System.Windows.Forms.CheckBox() With {.Name = "cbPT_IS_CONFIRMED", .Text = "Potvrđeno", .Location = New System.Drawing.Point(571, 211), .Size = New System.Drawing.Size(100, 24), .TabIndex = 35}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "Potvrđeno:", .Location = New System.Drawing.Point(407, 214), .Size = New System.Drawing.Size(160, 21), .TabIndex = 33}
        Me.lblPT_IS_CONFIRMED = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPT_IS_CONFIRMED", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(571, 211), .Size = New System.Drawing.Size(60, 24), .TabIndex = 34}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 1}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 3, .AutoScroll = True}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip1.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDokumenti, Me.btnListTaskUsers, Me.btnListJournalItems, Me.btnListPrihodi, Me.btnListRashodi, Me.btnCoppy, Me.btnSendMail, Me.txtDetailToText})
        Me.pan3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnKalkulatorKartica})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statProject, Me.lblProject, Me.statType, Me.lblTip, Me.btnListTip, Me.statStatus, Me.lblStatus, Me.btnListStatus})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statTranslator, Me.lbl_KorDodjeljen, Me.btn_KorisnikList, Me.statOrginLanguage, Me.lblLangFrom, Me.btnListLangFrom, Me.statTargetLanguage, Me.lblLangTo})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListLangTo, Me.statDesc, Me.txtDescription, Me.statStart, Me.dtDatePlanedStart, Me.statPlaned, Me.dtDatePlanedEnd, Me.statReported})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDateFinished, Me.statMilestone, Me.numDonePercentage, Me.Label7, Me.neKarticePlaned, Me.Label2, Me.neKarticeDelivered, Me.statBilled})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.neKarticeFactured, Me.Label23, Me.lblPT_IS_CONFIRMED, Me.cbPT_IS_CONFIRMED, Me.gbOdobrenje})
        Me.gbOdobrenje.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOdobrenje, Me.Label15, Me.lblDateOdobrenja, Me.btnOdobri, Me.btnOdobriCancel})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMainArea, Me.pan3, Me.panButtonArea, Me.lblTitle1})
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Text = "Zadatak"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_PROJ_Task2"
    End Sub

End Class

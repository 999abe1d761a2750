Partial Class frm_PROJ_Task2
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.panMain = New System.Windows.Forms.Panel() With {.Name = "panMain"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.gbOdobrenje = New System.Windows.Forms.GroupBox() With {.Name = "gbOdobrenje"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btn_KorisnikList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btn_KorisnikList", .Text = "KorisnikList", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOdobri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOdobri", .Text = "Odobri", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOdobriCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOdobriCancel", .Text = "OdobriCancel", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPrihodi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPrihodi", .Text = "ListPrihodi", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListRashodi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRashodi", .Text = "ListRashodi", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListTaskUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTaskUsers", .Text = "ListTaskUsers", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListJournalItems = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListJournalItems", .Text = "ListJournalItems", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatus", .Text = "ListStatus", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListTip = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTip", .Text = "ListTip", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListLangTo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListLangTo", .Text = "ListLangTo", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListLangFrom = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListLangFrom", .Text = "ListLangFrom", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSendMail", .Text = "SendMail", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.txtDetailToText = New Infragistics.Win.Misc.UltraButton() With {.Name = "txtDetailToText", .Text = "DetailToText", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKalkulatorKartica = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKalkulatorKartica", .Text = "KalkulatorKartica", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.dtDatePlanedEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedEnd", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statMilestone = New System.Windows.Forms.Label() With {.Name = "statMilestone", .Text = "Milestone", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statDesc = New System.Windows.Forms.Label() With {.Name = "statDesc", .Text = "Desc", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statTranslator = New System.Windows.Forms.Label() With {.Name = "statTranslator", .Text = "Translator", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOdobrenje = New System.Windows.Forms.Label() With {.Name = "lblOdobrenje", .Text = "Odobrenje", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDatePlanedStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDatePlanedStart", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statStart = New System.Windows.Forms.Label() With {.Name = "statStart", .Text = "Start", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statReported = New System.Windows.Forms.Label() With {.Name = "statReported", .Text = "Reported", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statPlaned = New System.Windows.Forms.Label() With {.Name = "statPlaned", .Text = "Planed", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateFinished = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateFinished", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_KorDodjeljen = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_KorDodjeljen", .Text = "KorDodjeljen", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDateOdobrenja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDateOdobrenja", .Text = "DateOdobrenja", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.numDonePercentage = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "numDonePercentage", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProject = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProject", .Text = "Project", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statProject = New System.Windows.Forms.Label() With {.Name = "statProject", .Text = "Project", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "Status", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statStatus = New System.Windows.Forms.Label() With {.Name = "statStatus", .Text = "Status", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTip = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTip", .Text = "Tip", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statType = New System.Windows.Forms.Label() With {.Name = "statType", .Text = "Type", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblLangTo = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblLangTo", .Text = "LangTo", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statTargetLanguage = New System.Windows.Forms.Label() With {.Name = "statTargetLanguage", .Text = "TargetLanguage", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblLangFrom = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblLangFrom", .Text = "LangFrom", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.statOrginLanguage = New System.Windows.Forms.Label() With {.Name = "statOrginLanguage", .Text = "OrginLanguage", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.neKarticeDelivered = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKarticeDelivered", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.neKarticePlaned = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKarticePlaned", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.neKarticeFactured = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neKarticeFactured", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.statBilled = New System.Windows.Forms.Label() With {.Name = "statBilled", .Text = "Billed", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPT_IS_CONFIRMED = New System.Windows.Forms.CheckBox() With {.Name = "cbPT_IS_CONFIRMED", .Text = "PT IS CONFIRMED", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPT_IS_CONFIRMED = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPT_IS_CONFIRMED", .Text = "PT IS CONFIRMED", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip1.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 110}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDatePlanedEnd, Me.statMilestone, Me.statDesc, Me.statTranslator, Me.Label15, Me.lblOdobrenje, Me.lblTitle1, Me.dtDatePlanedStart})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statStart, Me.statReported, Me.statPlaned, Me.Label7, Me.Label2, Me.dtDateFinished, Me.txtDescription, Me.lbl_KorDodjeljen})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDateOdobrenja, Me.numDonePercentage, Me.lblProject, Me.statProject, Me.lblStatus, Me.statStatus, Me.lblTip, Me.statType})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblLangTo, Me.statTargetLanguage, Me.lblLangFrom, Me.statOrginLanguage, Me.neKarticeDelivered, Me.neKarticePlaned, Me.neKarticeFactured, Me.statBilled})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbPT_IS_CONFIRMED, Me.Label23, Me.lblPT_IS_CONFIRMED})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnSave, Me.btn_KorisnikList, Me.btnOdobri, Me.btnOdobriCancel, Me.btnListPrihodi})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListRashodi, Me.btnListTaskUsers, Me.btnListJournalItems, Me.btnListStatus, Me.btnDokumenti, Me.btnListTip, Me.btnListLangTo, Me.btnListLangFrom})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCoppy, Me.btnSendMail, Me.txtDetailToText, Me.btnKalkulatorKartica})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.panMain, Me.pan3, Me.pan2, Me.gbOdobrenje})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 356)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_PROJ_Task2"
    End Sub

End Class

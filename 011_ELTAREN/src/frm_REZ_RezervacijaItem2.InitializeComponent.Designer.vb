Partial Class frm_REZ_RezervacijaItem2
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem", .Text = "Kopiraj"}
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PonistiToolStripMenuItem", .Text = "Ponisti"}
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl3"}
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer3"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListKorisnik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKorisnik", .Text = "ListKorisnik", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatus", .Text = "ListStatus", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListResursa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListResursa", .Text = "ListResursa", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPaymentType", .Text = "ListPaymentType", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNalog = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNalog", .Text = "Nalog", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacun = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacun", .Text = "Racun", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAvans = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAvans", .Text = "Avans", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Racuni", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "GridSettings", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAddGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddGUEST", .Text = "AddGUEST", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDeleteGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDeleteGUEST", .Text = "DeleteGUEST", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetailGUEST = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetailGUEST", .Text = "DetailGUEST", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnMembershipCard = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMembershipCard", .Text = "MembershipCard", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUpiti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUpiti", .Text = "ListUpiti", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListRezervacijaResursa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListRezervacijaResursa", .Text = "ListRezervacijaResursa", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbAlldayEvent = New System.Windows.Forms.CheckBox() With {.Name = "cbAlldayEvent", .Text = "AlldayEvent", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label35 = New System.Windows.Forms.Label() With {.Name = "Label35", .Text = "", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNote = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNote", .Text = "Note", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lbl_KorDodjeljen = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lbl_KorDodjeljen", .Text = "KorDodjeljen", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .Text = "Status", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResurs = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResurs", .Text = "Resurs", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtEndDate", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtStartDate", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.neBrojOdraslih = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neBrojOdraslih", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPaymentType", .Text = "PaymentType", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtKarticaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKarticaBroj", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtKarticaKontrolniBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKarticaKontrolniBroj", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.dtKarticaValjanost = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtKarticaValjanost", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.neBrojDjece = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neBrojDjece", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalog", .Text = "Nalog", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .Text = "Bill", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMembershipCard = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMembershipCard", .Text = "MembershipCard", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUpit = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUpit", .Text = "Upit", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblRezervacijaResursa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblRezervacijaResursa", .Text = "RezervacijaResursa", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 322), .Size = New System.Drawing.Size(480, 260)}
        Me.grdGosti = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdGosti", .Location = New System.Drawing.Point(498, 322), .Size = New System.Drawing.Size(480, 260)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip1.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.Label2, Me.Label6, Me.Label1, Me.cbAlldayEvent, Me.Label8, Me.Label9, Me.Label3})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label35, Me.lblNote, Me.lbl_KorDodjeljen, Me.lblContact, Me.lblCompany, Me.txtNapomena, Me.lblStatus, Me.Label4})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResurs, Me.Label5, Me.dtEndDate, Me.dtStartDate, Me.Label11, Me.neBrojOdraslih, Me.Label10, Me.Label12})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPaymentType, Me.Label13, Me.txtKarticaBroj, Me.lblTitle1, Me.txtKarticaKontrolniBroj, Me.Label14, Me.lblTitle3, Me.dtKarticaValjanost})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label15, Me.neBrojDjece, Me.lblNalog, Me.Label16, Me.lblBill, Me.Label17, Me.lblMembershipCard, Me.lblUpit})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label18, Me.lblRezervacijaResursa, Me.Label19, Me.grdStavke, Me.grdGosti})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListContacts, Me.btnListComp, Me.btnListKorisnik, Me.btnClose, Me.btnCancel, Me.btnEdit, Me.btnSave, Me.btnListStatus})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListResursa, Me.btnListPaymentType, Me.btnDelete, Me.btnDetail, Me.btnAdd, Me.btnNalog, Me.btnRacun, Me.btnAvans})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRacuni, Me.btnGridSettings, Me.btnCoppy, Me.btnAddGUEST, Me.btnDeleteGUEST, Me.btnDetailGUEST, Me.btnMembershipCard, Me.btnListUpiti})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnInfo, Me.btnAkcije, Me.btnDokumenti, Me.btnListRezervacijaResursa})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2, Me.pan3, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan5, Me.UltraTabPageControl1, Me.SplitContainer1, Me.SplitContainer2, Me.UltraTabPageControl3, Me.SplitContainer3})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 684)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_REZ_RezervacijaItem2"
    End Sub

End Class

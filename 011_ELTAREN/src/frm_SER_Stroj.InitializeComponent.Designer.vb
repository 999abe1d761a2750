Partial Class frm_SER_Stroj
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.GroupBox2 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox2"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompPro = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompPro", .Text = "ListCompPro", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.txtDetailToText = New Infragistics.Win.Misc.UltraButton() With {.Name = "txtDetailToText", .Text = "DetailToText", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompDob = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDob", .Text = "ListCompDob", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListLokacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListLokacija", .Text = "ListLokacija", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListVrsta = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListVrsta", .Text = "ListVrsta", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapNaloga = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapNaloga", .Text = "RekapNaloga", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEvidencije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEvidencije", .Text = "Evidencije", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.statSTROJ_NAZIV = New System.Windows.Forms.Label() With {.Name = "statSTROJ_NAZIV", .Text = "STROJ NAZIV", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNaziv", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_PREDMET_SNAGA = New System.Windows.Forms.Label() With {.Name = "statSER_PREDMET_SNAGA", .Text = "SER PREDMET SNAGA", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_OZNAKA = New System.Windows.Forms.Label() With {.Name = "statSTROJ_OZNAKA", .Text = "STROJ OZNAKA", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSerijskiBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSerijskiBroj", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_SB = New System.Windows.Forms.Label() With {.Name = "statSTROJ_SB", .Text = "STROJ SB", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtOznaka = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtOznaka", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.txtURA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtURA", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_DATUM_INSTALACIJE = New System.Windows.Forms.Label() With {.Name = "statSTROJ_DATUM_INSTALACIJE", .Text = "STROJ DATUM INSTALACIJE", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_INVENTARSKI_BR = New System.Windows.Forms.Label() With {.Name = "statSTROJ_INVENTARSKI_BR", .Text = "STROJ INVENTARSKI BR", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtZaduzenje = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtZaduzenje", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAsigned = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAsigned", .Text = "UserAsigned", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyManufactured = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyManufactured", .Text = "CompanyManufactured", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_PROIZVOĐAČ = New System.Windows.Forms.Label() With {.Name = "statSTROJ_PROIZVOĐAČ", .Text = "STROJ PROIZVOĐAČ", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_CONTACT = New System.Windows.Forms.Label() With {.Name = "statBASE_CONTACT", .Text = "BASE CONTACT", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statBASE_NAPOMENA = New System.Windows.Forms.Label() With {.Name = "statBASE_NAPOMENA", .Text = "BASE NAPOMENA", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtInventurskiBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtInventurskiBroj", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDateNabava = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDateNabava", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_DATUM_PROIZVODNJE = New System.Windows.Forms.Label() With {.Name = "statSTROJ_DATUM_PROIZVODNJE", .Text = "STROJ DATUM PROIZVODNJE", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.dtRazduzenje = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtRazduzenje", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.statSTROJ_DATUM_DEINSTALACIJE = New System.Windows.Forms.Label() With {.Name = "statSTROJ_DATUM_DEINSTALACIJE", .Text = "STROJ DATUM DEINSTALACIJE", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.labLokacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "labLokacija", .Text = "labLokacija", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.labVrsta = New Infragistics.Win.Misc.UltraLabel() With {.Name = "labVrsta", .Text = "labVrsta", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceNabava = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceNabava", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbAktivnost = New System.Windows.Forms.CheckBox() With {.Name = "cbAktivnost", .Text = "Aktivnost", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblAktivnost = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAktivnost", .Text = "Aktivnost", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceHourCalculated = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceHourCalculated", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceHour = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceHour", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDATUM_NEXT_VALIDACIJA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_NEXT_VALIDACIJA", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDATUM_NEXT_NADZOR = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_NEXT_NADZOR", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPLAN_ODRZAVANJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPLAN_ODRZAVANJA", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSASTAVNI_DJELOVI = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSASTAVNI_DJELOVI", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.neGODINA_PROIZVODNJE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neGODINA_PROIZVODNJE", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.statSTROJ_NAZIV, Me.txtNaziv, Me.statSER_PREDMET_SNAGA, Me.statSTROJ_OZNAKA, Me.txtSerijskiBroj, Me.statSTROJ_SB, Me.txtOznaka, Me.txtURA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.statSTROJ_DATUM_INSTALACIJE, Me.statSTROJ_INVENTARSKI_BR, Me.dtZaduzenje, Me.lblUserAsigned, Me.lblCompanyManufactured, Me.statSTROJ_PROIZVOĐAČ, Me.statBASE_CONTACT})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNapomena, Me.statBASE_NAPOMENA, Me.txtInventurskiBroj, Me.dtDateNabava, Me.statSTROJ_DATUM_PROIZVODNJE, Me.dtRazduzenje, Me.statSTROJ_DATUM_DEINSTALACIJE, Me.lblCompanyDobavljac})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.labLokacija, Me.Label2, Me.labVrsta, Me.Label1, Me.nePriceNabava, Me.Label14, Me.cbAktivnost})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label23, Me.lblAktivnost, Me.nePriceHourCalculated, Me.Label4, Me.nePriceHour, Me.Label5, Me.dtDATUM_NEXT_VALIDACIJA, Me.Label8})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDATUM_NEXT_NADZOR, Me.Label9, Me.txtPLAN_ODRZAVANJA, Me.Label7, Me.txtSASTAVNI_DJELOVI, Me.Label6, Me.neGODINA_PROIZVODNJE, Me.Label10})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnEdit, Me.btnCancel, Me.btnSave, Me.btnListUsers, Me.btnListCompPro, Me.btnDokumenti, Me.txtDetailToText})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCoppy, Me.btnListCompDob, Me.btnListLokacija, Me.btnListVrsta, Me.btnRekapNaloga, Me.btnEvidencije})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.SplitContainer1, Me.GroupBox1, Me.GroupBox2, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.pan3, Me.UltraTabPageControl2, Me.UltraTabPageControl1, Me.pan4})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 468)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_Stroj"
    End Sub

End Class

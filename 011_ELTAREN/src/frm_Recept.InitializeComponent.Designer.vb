Partial Class frm_Recept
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
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRN_HZZO_POTVRDA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRN_HZZO_POTVRDA", .Text = "RN HZZO POTVRDA", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRN_HZZO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRN_HZZO", .Text = "RN HZZO", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListIspostave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListIspostave", .Text = "ListIspostave", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuni", .Text = "Racuni", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAutoImport", .Text = "AutoImport", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRecalculate = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRecalculate", .Text = "Recalculate", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtNapomena", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDATUM_NARUDZBE_POMAGALA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_NARUDZBE_POMAGALA", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBill", .Text = "Bill", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.neIZNOS_OSNOVNO = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_OSNOVNO", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.neIZNOS_DOPUNSKO = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_DOPUNSKO", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.neIZNOS_TOTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_TOTAL", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtBROJ_DOPUNSKOG_OSIGURANJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtBROJ_DOPUNSKOG_OSIGURANJA", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.txtEU_ISKAZNICA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtEU_ISKAZNICA_BROJ", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtIDENTIFIKACIJA_OSIGURANIKA_1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtIDENTIFIKACIJA_OSIGURANIKA_1", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.txtIDENTIFIKACIJA_OSIGURANIKA_2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtIDENTIFIKACIJA_OSIGURANIKA_2", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_NAZIV = New System.Windows.Forms.Label() With {.Name = "stat_ART_NAZIV", .Text = "ART NAZIV", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMATICNI_BROJ_OSIURANIKA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMATICNI_BROJ_OSIURANIKA", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtPOTVRDA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPOTVRDA_BROJ", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.neIZNOS_DOPUNSKO_PDV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_DOPUNSKO_PDV", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.neIZNOS_OSNOVNO_PDV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_OSNOVNO_PDV", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.neIZNOS_OSIURANE_OSOBE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neIZNOS_OSIURANE_OSOBE", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.txtAKTIVNOST_DOPUNSKO = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtAKTIVNOST_DOPUNSKO", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtAKTIVNOST_OSNOVNO = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtAKTIVNOST_OSNOVNO", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.txtKATEGORIJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtKATEGORIJA", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSO", .Text = "SO", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.dtDATUM_IZDAVANJA_POMAGALA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtDATUM_IZDAVANJA_POMAGALA", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.lblIspostava = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblIspostava", .Text = "Ispostava", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.neFILE_GODINA = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neFILE_GODINA", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.neFILE_BR_DOK = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neFILE_BR_DOK", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.cbOslobodjenje = New System.Windows.Forms.CheckBox() With {.Name = "cbOslobodjenje", .Text = "Oslobodjenje", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdStavke", .Location = New System.Drawing.Point(8, 350), .Size = New System.Drawing.Size(480, 260)}
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.ContextMenuStrip1.Items.Add(Me.PonistiToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label8, Me.lblContact, Me.txtNapomena, Me.dtDATUM_NARUDZBE_POMAGALA, Me.lblTitle1, Me.lblBill, Me.Label17})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.neIZNOS_OSNOVNO, Me.Label11, Me.neIZNOS_DOPUNSKO, Me.Label7, Me.Label4, Me.neIZNOS_TOTAL, Me.Label12, Me.txtBROJ_DOPUNSKOG_OSIGURANJA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtEU_ISKAZNICA_BROJ, Me.Label3, Me.txtIDENTIFIKACIJA_OSIGURANIKA_1, Me.Label2, Me.txtIDENTIFIKACIJA_OSIGURANIKA_2, Me.stat_ART_NAZIV, Me.txtMATICNI_BROJ_OSIURANIKA, Me.Label5})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtPOTVRDA_BROJ, Me.neIZNOS_DOPUNSKO_PDV, Me.Label6, Me.neIZNOS_OSNOVNO_PDV, Me.Label9, Me.Label10, Me.neIZNOS_OSIURANE_OSOBE, Me.Label14})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtAKTIVNOST_DOPUNSKO, Me.Label13, Me.txtAKTIVNOST_OSNOVNO, Me.Label16, Me.txtKATEGORIJA, Me.Label15, Me.lblSO, Me.Label18})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtDATUM_IZDAVANJA_POMAGALA, Me.Label19, Me.lblIspostava, Me.Label21, Me.Label20, Me.neFILE_GODINA, Me.neFILE_BR_DOK, Me.cbOslobodjenje})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdStavke})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListContacts, Me.btnClose, Me.btnCancel, Me.btnEdit, Me.btnSave, Me.btnDelete, Me.btnAdd, Me.btnRN_HZZO_POTVRDA})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRN_HZZO, Me.btnListIspostave, Me.btnRacuni, Me.btnAutoImport, Me.btnRecalculate})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5, Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.UltraTabPageControl1})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer1, Me.SplitContainer2, Me.GroupBox1})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 712)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_Recept"
    End Sub

End Class

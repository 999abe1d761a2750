Partial Class frm_FIN_Article_NEW
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel6 = New System.Windows.Forms.Panel() With {.Name = "Panel6"}
        Me.panPN = New System.Windows.Forms.Panel() With {.Name = "panPN"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "KopirajToolStripMenuItem2", .Text = "Kopiraj"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.panNabava = New System.Windows.Forms.Panel() With {.Name = "panNabava"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel() With {.Name = "Panel4"}
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.Panel2 = New System.Windows.Forms.Panel() With {.Name = "Panel2"}
        Me.Panel1 = New System.Windows.Forms.Panel() With {.Name = "Panel1"}
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl() With {.Name = "UltraTabControl2"}
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage5"}
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage6"}
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage() With {.Name = "UltraTabSharedControlsPage7"}
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl7"}
        Me.pan3 = New System.Windows.Forms.Panel() With {.Name = "pan3"}
        Me.pan4 = New System.Windows.Forms.Panel() With {.Name = "pan4"}
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.Panel3 = New System.Windows.Forms.Panel() With {.Name = "Panel3"}
        Me.Panel5 = New System.Windows.Forms.Panel() With {.Name = "Panel5"}
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog()
        Me.panRedak = New System.Windows.Forms.Panel() With {.Name = "panRedak"}
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl() With {.Name = "UltraTabPageControl1"}
        Me.pan5 = New System.Windows.Forms.Panel() With {.Name = "pan5"}
        Me.panMarza = New System.Windows.Forms.Panel() With {.Name = "panMarza"}
        Me.btnListCompProiz = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompProiz", .Text = "ListCompProiz", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompUvoznik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompUvoznik", .Text = "ListCompUvoznik", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCoppy", .Text = "Coppy", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNormativs = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNormativs", .Text = "ListNormativs", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListKonto = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKonto", .Text = "ListKonto", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListValute = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListValute", .Text = "ListValute", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDokumenti", .Text = "Dokumenti", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAmbalaza = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAmbalaza", .Text = "Ambalaza", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Save", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEdit", .Text = "Edit", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGroups", .Text = "ListGroups", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompDobav = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobav", .Text = "ListCompDobav", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKarticaArtikla = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKarticaArtikla", .Text = "KarticaArtikla", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnSkladište = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSkladište", .Text = "Skladište", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageDelete", .Text = "ImageDelete", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnImageADD = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnImageADD", .Text = "ImageADD", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAkcije", .Text = "Akcije", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnLokacije = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnLokacije", .Text = "Lokacije", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListKPD = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKPD", .Text = "ListKPD", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.txtSifra = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSifra", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtBarKod = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtBarKod", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtMjera = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtMjera", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtName", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.neJamstvo = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neJamstvo", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_PAKIRANJE = New System.Windows.Forms.Label() With {.Name = "stat_ART_PAKIRANJE", .Text = "ART PAKIRANJE", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.nePakiranje = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePakiranje", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProizvodjac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProizvodjac", .Text = "Proizvodjac", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_PROIZVODJAC = New System.Windows.Forms.Label() With {.Name = "stat_ART_PROIZVODJAC", .Text = "ART PROIZVODJAC", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUvoznik = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUvoznik", .Text = "Uvoznik", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_UVOZNIK = New System.Windows.Forms.Label() With {.Name = "stat_ART_UVOZNIK", .Text = "ART UVOZNIK", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_ZEMLJA_PORJEKLA = New System.Windows.Forms.Label() With {.Name = "stat_ART_ZEMLJA_PORJEKLA", .Text = "ART ZEMLJA PORJEKLA", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbState = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbState", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNormativ = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNormativ", .Text = "Normativ", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label28 = New System.Windows.Forms.Label() With {.Name = "Label28", .Text = "", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.statKonto = New System.Windows.Forms.Label() With {.Name = "statKonto", .Text = "Konto", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblKonto = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblKonto", .Text = "Konto", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29", .Text = "", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.neSkladMin = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSkladMin", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19", .Text = "", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.neSkladOptimal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neSkladOptimal", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30", .Text = "", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblValuta = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblValuta", .Text = "Valuta", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_SASTAV = New System.Windows.Forms.Label() With {.Name = "stat_ART_SASTAV", .Text = "ART SASTAV", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSastav = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSastav", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceMPCFirst = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceMPCFirst", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.Label34 = New System.Windows.Forms.Label() With {.Name = "Label34", .Text = "", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_ASK_ADDITIONAL_DATA = New System.Windows.Forms.CheckBox() With {.Name = "cb_ASK_ADDITIONAL_DATA", .Text = "ASK ADDITIONAL DATA", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_ASK_QUANTITY = New System.Windows.Forms.CheckBox() With {.Name = "cb_ASK_QUANTITY", .Text = "ASK QUANTITY", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIsActive = New System.Windows.Forms.CheckBox() With {.Name = "cbIsActive", .Text = "IsActive", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_IS_KOMISIJA = New System.Windows.Forms.CheckBox() With {.Name = "cb_IS_KOMISIJA", .Text = "IS KOMISIJA", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_TAXES = New System.Windows.Forms.Label() With {.Name = "stat_ART_TAXES", .Text = "ART TAXES", .Location = New System.Drawing.Point(8, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTotal = New System.Windows.Forms.Label() With {.Name = "lblTotal", .Text = "Total", .Location = New System.Drawing.Point(188, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_NAZIV = New System.Windows.Forms.Label() With {.Name = "stat_ART_NAZIV", .Text = "ART NAZIV", .Location = New System.Drawing.Point(368, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_SIFRA = New System.Windows.Forms.Label() With {.Name = "stat_ART_SIFRA", .Text = "ART SIFRA", .Location = New System.Drawing.Point(548, 260), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_OPIS = New System.Windows.Forms.Label() With {.Name = "stat_ART_OPIS", .Text = "ART OPIS", .Location = New System.Drawing.Point(8, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5", .Text = "", .Location = New System.Drawing.Point(188, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_MJERA = New System.Windows.Forms.Label() With {.Name = "stat_ART_MJERA", .Text = "ART MJERA", .Location = New System.Drawing.Point(368, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_TIP = New System.Windows.Forms.Label() With {.Name = "stat_ART_TIP", .Text = "ART TIP", .Location = New System.Drawing.Point(548, 288), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceValuta = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceValuta", .Location = New System.Drawing.Point(8, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7", .Text = "", .Location = New System.Drawing.Point(188, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_GRUPA = New System.Windows.Forms.Label() With {.Name = "stat_ART_GRUPA", .Text = "ART GRUPA", .Location = New System.Drawing.Point(368, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_BAR_KOD = New System.Windows.Forms.Label() With {.Name = "stat_ART_BAR_KOD", .Text = "ART BAR KOD", .Location = New System.Drawing.Point(548, 316), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_PRICE_NABAVA_PDV = New System.Windows.Forms.Label() With {.Name = "stat_ART_PRICE_NABAVA_PDV", .Text = "ART PRICE NABAVA PDV", .Location = New System.Drawing.Point(8, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_DOBAVLJAC = New System.Windows.Forms.Label() With {.Name = "stat_ART_DOBAVLJAC", .Text = "ART DOBAVLJAC", .Location = New System.Drawing.Point(188, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_SIFRA_DOBAVLJACA = New System.Windows.Forms.Label() With {.Name = "stat_ART_SIFRA_DOBAVLJACA", .Text = "ART SIFRA DOBAVLJACA", .Location = New System.Drawing.Point(368, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(548, 344), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle3 = New System.Windows.Forms.Label() With {.Name = "lblTitle3", .Text = "Title3", .Location = New System.Drawing.Point(8, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(188, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_PRICE_NABAVA_DISCOUNT = New System.Windows.Forms.Label() With {.Name = "stat_ART_PRICE_NABAVA_DISCOUNT", .Text = "ART PRICE NABAVA DISCOUNT", .Location = New System.Drawing.Point(368, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_PRICE_NABAVA = New System.Windows.Forms.Label() With {.Name = "stat_ART_PRICE_NABAVA", .Text = "ART PRICE NABAVA", .Location = New System.Drawing.Point(548, 372), .Size = New System.Drawing.Size(174, 24)}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13", .Text = "", .Location = New System.Drawing.Point(8, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_TAXES_IZNOS = New System.Windows.Forms.Label() With {.Name = "stat_ART_TAXES_IZNOS", .Text = "ART TAXES IZNOS", .Location = New System.Drawing.Point(188, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21", .Text = "", .Location = New System.Drawing.Point(368, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20", .Text = "", .Location = New System.Drawing.Point(548, 400), .Size = New System.Drawing.Size(174, 24)}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24", .Text = "", .Location = New System.Drawing.Point(8, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23", .Text = "", .Location = New System.Drawing.Point(188, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_ART_PRICE_NABAVA_ZAVISNI = New System.Windows.Forms.Label() With {.Name = "stat_ART_PRICE_NABAVA_ZAVISNI", .Text = "ART PRICE NABAVA ZAVISNI", .Location = New System.Drawing.Point(368, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceMPC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceMPC", .Location = New System.Drawing.Point(548, 428), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceVPC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceVPC", .Location = New System.Drawing.Point(8, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.nePovratnaNaknada = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePovratnaNaknada", .Location = New System.Drawing.Point(188, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceMPC4 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceMPC4", .Location = New System.Drawing.Point(368, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.nePriceMPC2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "nePriceMPC2", .Location = New System.Drawing.Point(548, 456), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPDV = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPDV", .Text = "PDV", .Location = New System.Drawing.Point(8, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.lblMarzaIznos = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblMarzaIznos", .Text = "MarzaIznos", .Location = New System.Drawing.Point(188, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.neDobavljacZavisni = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neDobavljacZavisni", .Location = New System.Drawing.Point(368, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.neMarza = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neMarza", .Location = New System.Drawing.Point(548, 484), .Size = New System.Drawing.Size(174, 24)}
        Me.neDobavljacRabat = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neDobavljacRabat", .Location = New System.Drawing.Point(8, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(188, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.neDobavljacVPC_Start = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neDobavljacVPC_Start", .Location = New System.Drawing.Point(368, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.lblKalkulacija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblKalkulacija", .Text = "Kalkulacija", .Location = New System.Drawing.Point(548, 512), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDobavljac", .Text = "Dobavljac", .Location = New System.Drawing.Point(8, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbTAX = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbTAX", .Location = New System.Drawing.Point(188, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbArticleType = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbArticleType", .Location = New System.Drawing.Point(368, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.txtDobavljacSifra = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDobavljacSifra", .Location = New System.Drawing.Point(548, 540), .Size = New System.Drawing.Size(174, 24)}
        Me.neDobavljacVPC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neDobavljacVPC", .Location = New System.Drawing.Point(8, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.picART_IMAGE = New System.Windows.Forms.PictureBox() With {.Name = "picART_IMAGE", .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .Location = New System.Drawing.Point(188, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_DESC = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_DESC", .Location = New System.Drawing.Point(368, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.Label36 = New System.Windows.Forms.Label() With {.Name = "Label36", .Text = "", .Location = New System.Drawing.Point(548, 568), .Size = New System.Drawing.Size(174, 24)}
        Me.statART_DESC = New System.Windows.Forms.Label() With {.Name = "statART_DESC", .Text = "ART DESC", .Location = New System.Drawing.Point(8, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_CATEGORY = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_CATEGORY", .Location = New System.Drawing.Point(188, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_TEH_DESC = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_TEH_DESC", .Location = New System.Drawing.Point(368, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.Label40 = New System.Windows.Forms.Label() With {.Name = "Label40", .Text = "", .Location = New System.Drawing.Point(548, 596), .Size = New System.Drawing.Size(174, 24)}
        Me.Label39 = New System.Windows.Forms.Label() With {.Name = "Label39", .Text = "", .Location = New System.Drawing.Point(8, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_LINK = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_LINK", .Location = New System.Drawing.Point(188, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.Label38 = New System.Windows.Forms.Label() With {.Name = "Label38", .Text = "", .Location = New System.Drawing.Point(368, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_CONTRACT = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_CONTRACT", .Location = New System.Drawing.Point(548, 624), .Size = New System.Drawing.Size(174, 24)}
        Me.neAutorskiHonorar = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neAutorskiHonorar", .Location = New System.Drawing.Point(8, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "", .Location = New System.Drawing.Point(188, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIS_GIFT_CERTIFICATE = New System.Windows.Forms.CheckBox() With {.Name = "cbIS_GIFT_CERTIFICATE", .Text = "IS GIFT CERTIFICATE", .Location = New System.Drawing.Point(368, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_MANUFACTURER_CODE = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_MANUFACTURER_CODE", .Location = New System.Drawing.Point(548, 652), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(8, 680), .Size = New System.Drawing.Size(174, 24)}
        Me.cbIS_PREDUJAM = New System.Windows.Forms.CheckBox() With {.Name = "cbIS_PREDUJAM", .Text = "IS PREDUJAM", .Location = New System.Drawing.Point(188, 680), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(368, 680), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(548, 680), .Size = New System.Drawing.Size(174, 24)}
        Me.txtART_MJERA_PAKIRANJA = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtART_MJERA_PAKIRANJA", .Location = New System.Drawing.Point(8, 708), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_ASK_ADDITIONAL_DATA_NUM = New System.Windows.Forms.CheckBox() With {.Name = "cb_ASK_ADDITIONAL_DATA_NUM", .Text = "ASK ADDITIONAL DATA NUM", .Location = New System.Drawing.Point(188, 708), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 708), .Size = New System.Drawing.Size(174, 24)}
        Me.lblFISK_PACKAGING_USAGETYPES = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblFISK_PACKAGING_USAGETYPES", .Text = "FISK PACKAGING USAGETYPES", .Location = New System.Drawing.Point(548, 708), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_ART_VAGA_DODATNI_TEXT = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_ART_VAGA_DODATNI_TEXT", .Location = New System.Drawing.Point(8, 736), .Size = New System.Drawing.Size(174, 24)}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10", .Text = "", .Location = New System.Drawing.Point(188, 736), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(368, 736), .Size = New System.Drawing.Size(174, 24)}
        Me.num_ART_VAGA_ROK_DANA = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "num_ART_VAGA_ROK_DANA", .Location = New System.Drawing.Point(548, 736), .Size = New System.Drawing.Size(174, 24)}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9", .Text = "", .Location = New System.Drawing.Point(8, 764), .Size = New System.Drawing.Size(174, 24)}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12", .Text = "", .Location = New System.Drawing.Point(188, 764), .Size = New System.Drawing.Size(174, 24)}
        Me.txt_ART_VAGA_LOT = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txt_ART_VAGA_LOT", .Location = New System.Drawing.Point(368, 764), .Size = New System.Drawing.Size(174, 24)}
        Me.neART_MPC_SID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor() With {.Name = "neART_MPC_SID", .Location = New System.Drawing.Point(548, 764), .Size = New System.Drawing.Size(174, 24)}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14", .Text = "", .Location = New System.Drawing.Point(8, 792), .Size = New System.Drawing.Size(174, 24)}
        Me.statSER_DATE_DELIVERY = New System.Windows.Forms.Label() With {.Name = "statSER_DATE_DELIVERY", .Text = "SER DATE DELIVERY", .Location = New System.Drawing.Point(188, 792), .Size = New System.Drawing.Size(174, 24)}
        Me.dtART_DATUM_UNOSA = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo() With {.Name = "dtART_DATUM_UNOSA", .Location = New System.Drawing.Point(368, 792), .Size = New System.Drawing.Size(174, 24)}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15", .Text = "", .Location = New System.Drawing.Point(548, 792), .Size = New System.Drawing.Size(174, 24)}
        Me.txtSifraKPD = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSifraKPD", .Location = New System.Drawing.Point(8, 820), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppyCancel.Items.Add(Me.KopirajToolStripMenuItem2)
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 110}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtSifra, Me.txtBarKod, Me.txtMjera, Me.txtName, Me.lblGrupa, Me.neJamstvo, Me.Label11, Me.Label26})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.stat_ART_PAKIRANJE, Me.nePakiranje, Me.lblProizvodjac, Me.stat_ART_PROIZVODJAC, Me.lblUvoznik, Me.stat_ART_UVOZNIK, Me.stat_ART_ZEMLJA_PORJEKLA, Me.cmbState})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNormativ, Me.Label28, Me.statKonto, Me.lblKonto, Me.Label29, Me.neSkladMin, Me.Label19, Me.neSkladOptimal})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label30, Me.Label16, Me.lblValuta, Me.stat_ART_SASTAV, Me.txtSastav, Me.nePriceMPCFirst, Me.Label34, Me.cb_ASK_ADDITIONAL_DATA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cb_ASK_QUANTITY, Me.cbIsActive, Me.cb_IS_KOMISIJA, Me.lblTitle1, Me.stat_ART_TAXES, Me.lblTotal, Me.stat_ART_NAZIV, Me.stat_ART_SIFRA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.stat_ART_OPIS, Me.Label5, Me.stat_ART_MJERA, Me.stat_ART_TIP, Me.nePriceValuta, Me.Label7, Me.stat_ART_GRUPA, Me.stat_ART_BAR_KOD})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.stat_ART_PRICE_NABAVA_PDV, Me.stat_ART_DOBAVLJAC, Me.stat_ART_SIFRA_DOBAVLJACA, Me.lblTitle2, Me.lblTitle3, Me.Label18, Me.stat_ART_PRICE_NABAVA_DISCOUNT, Me.stat_ART_PRICE_NABAVA})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label13, Me.stat_ART_TAXES_IZNOS, Me.Label21, Me.Label20, Me.Label24, Me.Label23, Me.stat_ART_PRICE_NABAVA_ZAVISNI, Me.nePriceMPC})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.nePriceVPC, Me.nePovratnaNaknada, Me.nePriceMPC4, Me.nePriceMPC2, Me.lblPDV, Me.lblMarzaIznos, Me.neDobavljacZavisni, Me.neMarza})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.neDobavljacRabat, Me.txtDescription, Me.neDobavljacVPC_Start, Me.lblKalkulacija, Me.lblDobavljac, Me.cmbTAX, Me.cmbArticleType, Me.txtDobavljacSifra})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.neDobavljacVPC, Me.picART_IMAGE, Me.txtART_DESC, Me.Label36, Me.statART_DESC, Me.txtART_CATEGORY, Me.txtART_TEH_DESC, Me.Label40})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label39, Me.txtART_LINK, Me.Label38, Me.txtART_CONTRACT, Me.neAutorskiHonorar, Me.Label1, Me.cbIS_GIFT_CERTIFICATE, Me.txtART_MANUFACTURER_CODE})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.cbIS_PREDUJAM, Me.Label3, Me.Label4, Me.txtART_MJERA_PAKIRANJA, Me.cb_ASK_ADDITIONAL_DATA_NUM, Me.Label6, Me.lblFISK_PACKAGING_USAGETYPES})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txt_ART_VAGA_DODATNI_TEXT, Me.Label10, Me.Label8, Me.num_ART_VAGA_ROK_DANA, Me.Label9, Me.Label12, Me.txt_ART_VAGA_LOT, Me.neART_MPC_SID})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.statSER_DATE_DELIVERY, Me.dtART_DATUM_UNOSA, Me.Label15, Me.txtSifraKPD})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListCompProiz, Me.btnListCompUvoznik, Me.btnCoppy, Me.btnListNormativs, Me.btnListKonto, Me.btnListValute, Me.btnDokumenti, Me.btnAmbalaza})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnSave, Me.btnEdit, Me.btnCancel, Me.btnListGroups, Me.btnListCompDobav, Me.btnKarticaArtikla, Me.btnSkladište})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnImageDelete, Me.btnImageADD, Me.btnAkcije, Me.btnLokacije, Me.btnListKPD})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel6, Me.panPN, Me.panNabava, Me.Panel4, Me.Panel2, Me.Panel1, Me.UltraTabControl2, Me.UltraTabSharedControlsPage5})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.UltraTabSharedControlsPage6, Me.UltraTabSharedControlsPage7, Me.UltraTabPageControl7, Me.pan3, Me.pan4, Me.UltraTabPageControl2, Me.pan1, Me.pan2})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer1, Me.Panel3, Me.Panel5, Me.panRedak, Me.UltraTabPageControl1, Me.pan5, Me.panMarza})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_Article_NEW"
    End Sub

End Class

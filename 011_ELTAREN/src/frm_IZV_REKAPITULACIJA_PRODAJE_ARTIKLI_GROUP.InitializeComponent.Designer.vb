Partial Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 455, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(296, 24), .TabIndex = 4}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor", .Visible = False, .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.UltraGridExcelExporter2 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup", .Visible = False, .Location = New System.Drawing.Point(147, 296), .Size = New System.Drawing.Size(234, 24), .TabIndex = 20}
        Me.panCompanyKupac = New System.Windows.Forms.Panel() With {.Name = "panCompanyKupac", .Visible = False, .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6}
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac", .Visible = False, .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU", .Visible = False, .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser", .Visible = False, .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.panArtGroupMain = New System.Windows.Forms.Panel() With {.Name = "panArtGroupMain", .Visible = False, .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(234, 24), .TabIndex = 18}
        Me.panArtical = New System.Windows.Forms.Panel() With {.Name = "panArtical", .Visible = False, .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(147, 470), .Size = New System.Drawing.Size(90, 30), .TabIndex = 27}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(379, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 1}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filtriranje redaka", .Location = New System.Drawing.Point(223, 6), .Size = New System.Drawing.Size(150, 30), .TabIndex = 2}
        Me.btnListaNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaNU", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNadGroups", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListArtikli", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.cmbArticleType = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbArticleType", .Location = New System.Drawing.Point(147, 325), .Size = New System.Drawing.Size(200, 24), .TabIndex = 22}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "Tip artikla:", .Location = New System.Drawing.Point(8, 328), .Size = New System.Drawing.Size(135, 21), .TabIndex = 21}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "Grupa artikla", .Location = New System.Drawing.Point(8, 299), .Size = New System.Drawing.Size(135, 21), .TabIndex = 19}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Posl. prostor", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.cbCompanyKupac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyKupac", .Text = "Kupac", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(135, 21), .TabIndex = 5}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "Dobavljač", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 7}
        Me.lblOznaka_NU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_NU", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbNaplatniUredjaj = New System.Windows.Forms.CheckBox() With {.Name = "cbNaplatniUredjaj", .Text = "Naplatni uređaj", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 11}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompanyKupac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyKupac", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.cbSelectAll = New System.Windows.Forms.CheckBox() With {.Name = "cbSelectAll", .Text = "Označi sve", .Location = New System.Drawing.Point(198, 6), .Size = New System.Drawing.Size(96, 24), .TabIndex = 2}
        Me.cbKomisioniArtikli = New System.Windows.Forms.CheckBox() With {.Name = "cbKomisioniArtikli", .Text = "Komisijski artikli", .Location = New System.Drawing.Point(147, 354), .Size = New System.Drawing.Size(260, 24), .TabIndex = 23}
        Me.cbArtikalProizvodnja = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikalProizvodnja", .Text = "Artikli iz proizvodnje", .Location = New System.Drawing.Point(147, 383), .Size = New System.Drawing.Size(260, 24), .TabIndex = 24}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "Korisnik", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(135, 21), .TabIndex = 13}
        Me.rbNaruciteljMjesec = New System.Windows.Forms.RadioButton() With {.Name = "rbNaruciteljMjesec", .Text = "Naručitelj po mjesecima", .Location = New System.Drawing.Point(147, 441), .Size = New System.Drawing.Size(260, 24), .TabIndex = 26}
        Me.rbNaruciteljProjekta = New System.Windows.Forms.RadioButton() With {.Name = "rbNaruciteljProjekta", .Text = "Naručitelj projekta", .Location = New System.Drawing.Point(147, 412), .Size = New System.Drawing.Size(260, 24), .TabIndex = 25}
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFind", .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(230, 24), .TabIndex = 2}
        Me.stat_lblFIND_text = New System.Windows.Forms.Label() With {.Name = "stat_lblFIND_text", .Text = "Traži:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbGroupMain = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupMain", .Text = "Nad grupa artikla", .Location = New System.Drawing.Point(8, 270), .Size = New System.Drawing.Size(135, 21), .TabIndex = 17}
        Me.lblArtikl = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblArtikl", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbArtikal = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikal", .Text = "Artikal", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(135, 21), .TabIndex = 15}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnExportExcel, Me.btnFilter, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel, Me.cbSelectAll})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.stat_lblFIND_text, Me.txtFind, Me.cbDate, Me.panDate, Me.cbCompanyKupac, Me.panCompanyKupac, Me.cbCompanyDobavljac})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panCompanyDobavljac, Me.cbPoslovniProstor, Me.panPoslovniProstor, Me.cbNaplatniUredjaj, Me.panNU, Me.cbUser, Me.panUser, Me.cbArtikal})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panArtical, Me.cbGroupMain, Me.panArtGroupMain, Me.cbGrupaArtikala, Me.panGroup, Me.Label3, Me.cmbArticleType, Me.cbKomisioniArtikli})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbArtikalProizvodnja, Me.rbNaruciteljProjekta, Me.rbNaruciteljMjesec, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panCompanyKupac.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyKupac, Me.btnListComp})
        Me.panCompanyDobavljac.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyDobavljac, Me.btnListCompDobavljac})
        Me.panPoslovniProstor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPoslovniProstor, Me.btnListaPoslovniProstori})
        Me.panNU.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOznaka_NU, Me.btnListaNU})
        Me.panUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers})
        Me.panArtical.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblArtikl, Me.btnListArtikli})
        Me.panArtGroupMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNadGrupa, Me.btnListNadGroups})
        Me.panGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.btnListGrupe})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Rekapitulacija prodaje po artiklima"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP"
    End Sub

End Class

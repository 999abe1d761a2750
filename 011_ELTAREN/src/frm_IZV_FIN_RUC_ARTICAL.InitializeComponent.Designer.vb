Partial Class frm_IZV_FIN_RUC_ARTICAL

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 452, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(142, 64), .Size = New System.Drawing.Size(234, 24), .TabIndex = 4}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(142, 35), .Size = New System.Drawing.Size(296, 24), .TabIndex = 2}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panDocument = New System.Windows.Forms.Panel() With {.Name = "panDocument", .Visible = False, .Location = New System.Drawing.Point(142, 151), .Size = New System.Drawing.Size(298, 30), .TabIndex = 10}
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor", .Visible = False, .Location = New System.Drawing.Point(142, 186), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.panNadGrupaArtikala = New System.Windows.Forms.Panel() With {.Name = "panNadGrupaArtikala", .Visible = False, .Location = New System.Drawing.Point(142, 331), .Size = New System.Drawing.Size(234, 24), .TabIndex = 22}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup", .Visible = False, .Location = New System.Drawing.Point(142, 360), .Size = New System.Drawing.Size(234, 24), .TabIndex = 24}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU", .Visible = False, .Location = New System.Drawing.Point(142, 215), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac", .Visible = False, .Location = New System.Drawing.Point(142, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6}
        Me.panProfitniCentar = New System.Windows.Forms.Panel() With {.Name = "panProfitniCentar", .Visible = False, .Location = New System.Drawing.Point(142, 273), .Size = New System.Drawing.Size(234, 24), .TabIndex = 18}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste", .Visible = False, .Location = New System.Drawing.Point(142, 244), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.panCompanyUvoznik = New System.Windows.Forms.Panel() With {.Name = "panCompanyUvoznik", .Visible = False, .Location = New System.Drawing.Point(142, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.panNacinPlacanja = New System.Windows.Forms.Panel() With {.Name = "panNacinPlacanja", .Visible = False, .Location = New System.Drawing.Point(142, 302), .Size = New System.Drawing.Size(234, 24), .TabIndex = 20}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(142, 505), .Size = New System.Drawing.Size(90, 30), .TabIndex = 29}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(415, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 1}
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDocumentList", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnNadGrupaArtikala = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNadGrupaArtikala", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNU", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColapse", .Text = "Sažmi", .Location = New System.Drawing.Point(223, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExpand", .Text = "Proširi", .Location = New System.Drawing.Point(319, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListCompUvoznik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompUvoznik", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNacinPlacanja", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(390, 22), .TabIndex = 0}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Kupac", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(130, 21), .TabIndex = 3}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(130, 21), .TabIndex = 1}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocument", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(130, 21), .TabIndex = 9}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Posl. prostor", .Location = New System.Drawing.Point(8, 189), .Size = New System.Drawing.Size(130, 21), .TabIndex = 11}
        Me.cbgRUPU = New System.Windows.Forms.CheckBox() With {.Name = "cbgRUPU", .Text = "Grupiraj netransakcijske račune", .Location = New System.Drawing.Point(142, 389), .Size = New System.Drawing.Size(260, 24), .TabIndex = 25}
        Me.cbNadGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbNadGrupaArtikala", .Text = "Nad grupa artikla", .Location = New System.Drawing.Point(8, 334), .Size = New System.Drawing.Size(130, 21), .TabIndex = 21}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "Grupa artikla", .Location = New System.Drawing.Point(8, 363), .Size = New System.Drawing.Size(130, 21), .TabIndex = 23}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.LBLNU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "LBLNU", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbNU = New System.Windows.Forms.CheckBox() With {.Name = "cbNU", .Text = "Naplatni uređaj", .Location = New System.Drawing.Point(8, 218), .Size = New System.Drawing.Size(130, 21), .TabIndex = 13}
        Me.lblNadGrupaArtikala = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupaArtikala", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbR1 = New System.Windows.Forms.CheckBox() With {.Name = "cbR1", .Text = "R1 računi", .Location = New System.Drawing.Point(142, 418), .Size = New System.Drawing.Size(260, 24), .TabIndex = 26}
        Me.cbShowAdditionalArticalData = New System.Windows.Forms.CheckBox() With {.Name = "cbShowAdditionalArticalData", .Text = "Prikaži dodatne podatke artikla", .Location = New System.Drawing.Point(142, 476), .Size = New System.Drawing.Size(260, 24), .TabIndex = 28}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "Dobavljač", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(130, 21), .TabIndex = 5}
        Me.cbProfitniCentar = New System.Windows.Forms.CheckBox() With {.Name = "cbProfitniCentar", .Text = "Profitni centar", .Location = New System.Drawing.Point(8, 276), .Size = New System.Drawing.Size(130, 21), .TabIndex = 17}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Skladište", .Location = New System.Drawing.Point(8, 247), .Size = New System.Drawing.Size(130, 21), .TabIndex = 15}
        Me.lblCompanyUvoznik = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyUvoznik", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbCompanyUvoznik = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyUvoznik", .Text = "Uvoznik", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(130, 21), .TabIndex = 7}
        Me.cbNormativ_nabCjen = New System.Windows.Forms.CheckBox() With {.Name = "cbNormativ_nabCjen", .Text = "Nabavna cijena iz normativa", .Location = New System.Drawing.Point(142, 447), .Size = New System.Drawing.Size(260, 24), .TabIndex = 27}
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNacinPlacanja", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbNacinPlacanja", .Text = "Način plaćanja", .Location = New System.Drawing.Point(8, 305), .Size = New System.Drawing.Size(130, 21), .TabIndex = 19}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnExportExcel, Me.btnColapse, Me.btnExpand, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.cbDate, Me.panDate, Me.cbCompany, Me.panCompany, Me.cbCompanyDobavljac, Me.panCompanyDobavljac, Me.cbCompanyUvoznik})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panCompanyUvoznik, Me.cbDokument, Me.panDocument, Me.cbPoslovniProstor, Me.panPoslovniProstor, Me.cbNU, Me.panNU, Me.cbSklasiste})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panSkladiste, Me.cbProfitniCentar, Me.panProfitniCentar, Me.cbNacinPlacanja, Me.panNacinPlacanja, Me.cbNadGrupaArtikala, Me.panNadGrupaArtikala, Me.cbGrupaArtikala})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panGroup, Me.cbgRUPU, Me.cbR1, Me.cbNormativ_nabCjen, Me.cbShowAdditionalArticalData, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panCompanyDobavljac.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyDobavljac, Me.btnListCompDobavljac})
        Me.panCompanyUvoznik.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyUvoznik, Me.btnListCompUvoznik})
        Me.panDocument.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDocument, Me.btnDocumentList})
        Me.panPoslovniProstor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPoslovniProstor, Me.btnListaPoslovniProstori})
        Me.panNU.Controls.AddRange(New System.Windows.Forms.Control() {Me.LBLNU, Me.btnListNU})
        Me.panSkladiste.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSkladiste, Me.btnListaSkladista})
        Me.panProfitniCentar.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProfitniCentar, Me.btnListProfitniCentri})
        Me.panNacinPlacanja.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNacinPlacanja, Me.btnListNacinPlacanja})
        Me.panNadGrupaArtikala.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNadGrupaArtikala, Me.btnNadGrupaArtikala})
        Me.panGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.btnListGrupe})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Obračun razlika u cijeni - artikli"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_FIN_RUC_ARTICAL"
    End Sub

End Class

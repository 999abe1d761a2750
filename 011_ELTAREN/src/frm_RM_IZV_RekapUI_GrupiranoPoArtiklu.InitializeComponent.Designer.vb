Partial Class frm_RM_IZV_RekapUI_GrupiranoPoArtiklu

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 455, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste", .Visible = False, .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(234, 24), .TabIndex = 4}
        Me.panSO = New System.Windows.Forms.Panel() With {.Name = "panSO", .Visible = False, .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.panCompany2 = New System.Windows.Forms.Panel() With {.Name = "panCompany2", .Visible = False, .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.panDokument = New System.Windows.Forms.Panel() With {.Name = "panDokument", .Visible = False, .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(296, 24), .TabIndex = 2}
        Me.panArtical = New System.Windows.Forms.Panel() With {.Name = "panArtical", .Visible = False, .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup", .Visible = False, .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(234, 24), .TabIndex = 18}
        Me.panArtGroupMain = New System.Windows.Forms.Panel() With {.Name = "panArtGroupMain", .Visible = False, .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(859, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 8}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(390, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 4}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Location = New System.Drawing.Point(198, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnExportExcel2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel2", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(198, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 2}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSO", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp2", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListDokument = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListDokument", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(147, 354), .Size = New System.Drawing.Size(90, 30), .TabIndex = 21}
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListArtikli", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColapse", .Text = "Sažmi", .Location = New System.Drawing.Point(667, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 6}
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExpand", .Text = "Proširi", .Location = New System.Drawing.Point(763, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 7}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGridSettings", .Text = "Stupci"}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filtriranje redaka", .Location = New System.Drawing.Point(511, 6), .Size = New System.Drawing.Size(150, 30), .TabIndex = 5}
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNadGroups", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(294, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Skladište", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSO", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbSO = New System.Windows.Forms.CheckBox() With {.Name = "cbSO", .Text = "Prodajni nalog", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 11}
        Me.lblCompany2 = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany2", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbCompany2 = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany2", .Text = "Partner 2", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.lblDokument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDokument", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(135, 21), .TabIndex = 5}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Partner", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 7}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.lblArtikl = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblArtikl", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbArtikal = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikal", .Text = "Artikal", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(135, 21), .TabIndex = 13}
        Me.cbRacuni = New System.Windows.Forms.CheckBox() With {.Name = "cbRacuni", .Text = "Računi", .Location = New System.Drawing.Point(147, 296), .Size = New System.Drawing.Size(260, 24), .TabIndex = 19}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "Grupa artikla", .Location = New System.Drawing.Point(8, 270), .Size = New System.Drawing.Size(135, 21), .TabIndex = 17}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbGroupMain = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupMain", .Text = "Nad grupa artikla", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(135, 21), .TabIndex = 15}
        Me.cbGroupByCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupByCompany", .Text = "Grupiraj po partneru", .Location = New System.Drawing.Point(147, 325), .Size = New System.Drawing.Size(260, 24), .TabIndex = 20}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnPrint, Me.btnExportExcel, Me.btnFilter, Me.btnColapse, Me.btnExpand})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel, Me.btnExportExcel2})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.cbDate, Me.panDate, Me.cbSklasiste, Me.panSkladiste, Me.cbDokument, Me.panDokument, Me.cbCompany})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panCompany, Me.cbCompany2, Me.panCompany2, Me.cbSO, Me.panSO, Me.cbArtikal, Me.panArtical, Me.cbGroupMain})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panArtGroupMain, Me.cbGrupaArtikala, Me.panGroup, Me.cbRacuni, Me.cbGroupByCompany, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panSkladiste.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSkladiste, Me.btnListaSkladista})
        Me.panDokument.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDokument, Me.btnListDokument})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panCompany2.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany2, Me.btnListComp2})
        Me.panSO.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSO, Me.btnSO})
        Me.panArtical.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblArtikl, Me.btnListArtikli})
        Me.panArtGroupMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNadGrupa, Me.btnListNadGroups})
        Me.panGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.btnListGrupe})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Rekapitulacija ulaza / izlaza grupirano po artiklu"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_RM_IZV_RekapUI_GrupiranoPoArtiklu"
    End Sub

End Class

Partial Class frm_IZV_MP_RekapRac

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 462, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(152, 64), .Size = New System.Drawing.Size(234, 24), .TabIndex = 4}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(152, 35), .Size = New System.Drawing.Size(296, 24), .TabIndex = 2}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panDocument = New System.Windows.Forms.Panel() With {.Name = "panDocument", .Visible = False, .Location = New System.Drawing.Point(152, 93), .Size = New System.Drawing.Size(298, 30), .TabIndex = 6}
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU", .Visible = False, .Location = New System.Drawing.Point(152, 157), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(152, 302), .Size = New System.Drawing.Size(90, 30), .TabIndex = 19}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(351, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 1}
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDocumentList", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnIzvoz = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIzvoz", .Text = "Izvoz podataka", .Location = New System.Drawing.Point(223, 6), .Size = New System.Drawing.Size(122, 30), .TabIndex = 2}
        Me.btnListaNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaNU", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListGrupeNO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupeNO", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(390, 22), .TabIndex = 0}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Kupac", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(140, 21), .TabIndex = 3}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(140, 21), .TabIndex = 1}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(140, 21), .TabIndex = 5}
        Me.lblOznaka_PP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_PP", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblOznaka_NU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_NU", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocument", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.lblGrupaNO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupaNO", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Vrsta računa:", .Location = New System.Drawing.Point(8, 276), .Size = New System.Drawing.Size(140, 21), .TabIndex = 17}
        Me.cmbTip = New System.Windows.Forms.ComboBox() With {.Name = "cmbTip", .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(152, 273), .Size = New System.Drawing.Size(230, 24), .TabIndex = 18}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Poslovni prostor", .Location = New System.Drawing.Point(8, 131), .Size = New System.Drawing.Size(140, 21), .TabIndex = 7}
        Me.cbNaplatniUredjaj = New System.Windows.Forms.CheckBox() With {.Name = "cbNaplatniUredjaj", .Text = "Naplatni uređaj", .Location = New System.Drawing.Point(8, 160), .Size = New System.Drawing.Size(140, 21), .TabIndex = 9}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "Grupa artikala", .Location = New System.Drawing.Point(8, 218), .Size = New System.Drawing.Size(140, 21), .TabIndex = 13}
        Me.cbGrupaArtikalaNO = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikalaNO", .Text = "Bez grupe artikala", .Location = New System.Drawing.Point(8, 247), .Size = New System.Drawing.Size(140, 21), .TabIndex = 15}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Skladište", .Location = New System.Drawing.Point(8, 189), .Size = New System.Drawing.Size(140, 21), .TabIndex = 11}
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor", .Visible = False, .Location = New System.Drawing.Point(152, 128), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup", .Visible = False, .Location = New System.Drawing.Point(152, 215), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.panGroupNO = New System.Windows.Forms.Panel() With {.Name = "panGroupNO", .Visible = False, .Location = New System.Drawing.Point(152, 244), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste", .Visible = False, .Location = New System.Drawing.Point(152, 186), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.cmbTip.Items.AddRange(New Object() {"Svi maloprodajni računi", "R1 računi", "Maloprodajni računi bez R1 računa", "Fiskalizirani računi", "Nefiskalizirani računi", "Računi s popustom"})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnExportExcel, Me.btnIzvoz, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.cbDate, Me.panDate, Me.cbCompany, Me.panCompany, Me.cbDokument, Me.panDocument, Me.cbPoslovniProstor})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPoslovniProstor, Me.cbNaplatniUredjaj, Me.panNU, Me.cbSklasiste, Me.panSkladiste, Me.cbGrupaArtikala, Me.panGroup, Me.cbGrupaArtikalaNO})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panGroupNO, Me.Label2, Me.cmbTip, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panDocument.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDocument, Me.btnDocumentList})
        Me.panPoslovniProstor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOznaka_PP, Me.btnListaPoslovniProstori})
        Me.panNU.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOznaka_NU, Me.btnListaNU})
        Me.panSkladiste.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSkladiste, Me.btnListaSkladista})
        Me.panGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.btnListGrupe})
        Me.panGroupNO.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupaNO, Me.btnListGrupeNO})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Rekapitulacija računa"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_MP_RekapRac"
    End Sub

End Class

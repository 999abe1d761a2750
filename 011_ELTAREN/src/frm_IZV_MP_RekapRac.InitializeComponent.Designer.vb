Partial Class frm_IZV_MP_RekapRac
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany"}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panDocument = New System.Windows.Forms.Panel() With {.Name = "panDocument"}
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU"}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDocumentList", .Text = "DocumentList", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "ListaPoslovniProstori", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnIzvoz = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIzvoz", .Text = "Izvoz", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaNU", .Text = "ListaNU", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGrupeNO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupeNO", .Text = "ListGrupeNO", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "ListGrupe", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOznaka_PP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_PP", .Text = "Oznaka PP", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOznaka_NU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_NU", .Text = "Oznaka NU", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocument", .Text = "Document", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupaNO = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupaNO", .Text = "GrupaNO", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "Skladiste", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(480, 260)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Vrsta računa", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(80, 24)}
        Me.cmbTip = New System.Windows.Forms.ComboBox() With {.Name = "cmbTip", .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(450, 120), .Size = New System.Drawing.Size(272, 24)}
        Me.cmbTip.Items.AddRange(New Object() {"Svi maloprodajni računi", "R1 računi", "Maloprodajni računi bez R1 računa", "Fiskalizirani računi", "Nefiskalizirani računi", "Računi s popustom"})
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Poslovni prostor", .Location = New System.Drawing.Point(728, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNaplatniUredjaj = New System.Windows.Forms.CheckBox() With {.Name = "cbNaplatniUredjaj", .Text = "Naplatni uređaj", .Location = New System.Drawing.Point(728, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "Grupa artikala", .Location = New System.Drawing.Point(728, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGrupaArtikalaNO = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikalaNO", .Text = "Bez grupe artikala", .Location = New System.Drawing.Point(728, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Skladište", .Location = New System.Drawing.Point(728, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor"}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup"}
        Me.panGroupNO = New System.Windows.Forms.Panel() With {.Name = "panGroupNO"}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste"}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.cbCompany, Me.Label8, Me.Label6, Me.cbDate, Me.dtEnd})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtStart, Me.cbDokument, Me.lblOznaka_PP, Me.lblOznaka_NU, Me.lblDocument, Me.lblCompany, Me.lblResult, Me.lblGrupaNO})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGrupa, Me.lblSkladiste, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnOK, Me.btnCancel, Me.btnListComp, Me.btnExportExcel, Me.btnDocumentList})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListaPoslovniProstori, Me.btnIzvoz, Me.btnListaNU, Me.btnListGrupeNO, Me.btnListGrupe, Me.btnListaSkladista})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panCompany, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panDocument, Me.panNU})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.cmbTip, Me.cbPoslovniProstor, Me.cbNaplatniUredjaj, Me.cbGrupaArtikala, Me.cbGrupaArtikalaNO, Me.cbSklasiste})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPoslovniProstor, Me.panGroup, Me.panGroupNO, Me.panSkladiste})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 516)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_MP_RekapRac"
    End Sub

End Class

Partial Class frm_IZV_FIN_RUC_ARTICAL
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
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor"}
        Me.panNadGrupaArtikala = New System.Windows.Forms.Panel() With {.Name = "panNadGrupaArtikala"}
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup"}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU"}
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac"}
        Me.panProfitniCentar = New System.Windows.Forms.Panel() With {.Name = "panProfitniCentar"}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste"}
        Me.panCompanyUvoznik = New System.Windows.Forms.Panel() With {.Name = "panCompanyUvoznik"}
        Me.panNacinPlacanja = New System.Windows.Forms.Panel() With {.Name = "panNacinPlacanja"}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDocumentList", .Text = "DocumentList", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "ListaPoslovniProstori", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNadGrupaArtikala = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNadGrupaArtikala", .Text = "NadGrupaArtikala", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "ListGrupe", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNU", .Text = "ListNU", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "ListCompDobavljac", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColapse", .Text = "Colapse", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExpand", .Text = "Expand", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "ListProfitniCentri", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompUvoznik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompUvoznik", .Text = "ListCompUvoznik", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNacinPlacanja", .Text = "ListNacinPlacanja", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocument", .Text = "Document", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbgRUPU = New System.Windows.Forms.CheckBox() With {.Name = "cbgRUPU", .Text = "gRUPU", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNadGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbNadGrupaArtikala", .Text = "NadGrupaArtikala", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "GrupaArtikala", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.LBLNU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "LBLNU", .Text = "LBLNU", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNU = New System.Windows.Forms.CheckBox() With {.Name = "cbNU", .Text = "NU", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNadGrupaArtikala = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNadGrupaArtikala", .Text = "NadGrupaArtikala", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbR1 = New System.Windows.Forms.CheckBox() With {.Name = "cbR1", .Text = "R1", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbShowAdditionalArticalData = New System.Windows.Forms.CheckBox() With {.Name = "cbShowAdditionalArticalData", .Text = "ShowAdditionalArticalData", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbProfitniCentar = New System.Windows.Forms.CheckBox() With {.Name = "cbProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "Skladiste", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Sklasiste", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyUvoznik = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyUvoznik", .Text = "CompanyUvoznik", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompanyUvoznik = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyUvoznik", .Text = "CompanyUvoznik", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNormativ_nabCjen = New System.Windows.Forms.CheckBox() With {.Name = "cbNormativ_nabCjen", .Text = "Normativ nabCjen", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNacinPlacanja", .Text = "NacinPlacanja", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbNacinPlacanja", .Text = "NacinPlacanja", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 266), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 110}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.cbCompany, Me.Label8, Me.Label6, Me.cbDate, Me.dtEnd})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtStart, Me.lblDocument, Me.cbDokument, Me.lblPoslovniProstor, Me.cbPoslovniProstor, Me.cbgRUPU, Me.cbNadGrupaArtikala, Me.cbGrupaArtikala})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResult, Me.LBLNU, Me.cbNU, Me.lblNadGrupaArtikala, Me.lblGrupa, Me.lblCompany, Me.cbR1, Me.cbShowAdditionalArticalData})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompanyDobavljac, Me.cbCompanyDobavljac, Me.cbProfitniCentar, Me.lblProfitniCentar, Me.lblSkladiste, Me.cbSklasiste, Me.lblCompanyUvoznik, Me.cbCompanyUvoznik})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbNormativ_nabCjen, Me.lblNacinPlacanja, Me.cbNacinPlacanja, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnOK, Me.btnCancel, Me.btnListComp, Me.btnExportExcel, Me.btnDocumentList})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListaPoslovniProstori, Me.btnNadGrupaArtikala, Me.btnListGrupe, Me.btnListNU, Me.btnListCompDobavljac, Me.btnColapse, Me.btnExpand, Me.btnListProfitniCentri})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListaSkladista, Me.btnListCompUvoznik, Me.btnListNacinPlacanja})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panCompany, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panDocument, Me.panPoslovniProstor})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panNadGrupaArtikala, Me.panGroup, Me.panNU, Me.panCompanyDobavljac, Me.panProfitniCentar, Me.panSkladiste, Me.panCompanyUvoznik, Me.panNacinPlacanja})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 628)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_FIN_RUC_ARTICAL"
    End Sub

End Class

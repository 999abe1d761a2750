Partial Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate"}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor"}
        Me.UltraGridExcelExporter2 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.panGroup = New System.Windows.Forms.Panel() With {.Name = "panGroup"}
        Me.panCompanyKupac = New System.Windows.Forms.Panel() With {.Name = "panCompanyKupac"}
        Me.panCompanyDobavljac = New System.Windows.Forms.Panel() With {.Name = "panCompanyDobavljac"}
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU"}
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser"}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste"}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "ListaPoslovniProstori", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListGrupe", .Text = "ListGrupe", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListCompDobavljac = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListCompDobavljac", .Text = "ListCompDobavljac", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaNU", .Text = "ListaNU", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.rbGrupa = New System.Windows.Forms.RadioButton() With {.Name = "rbGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.rbBezGrupiranja = New System.Windows.Forms.RadioButton() With {.Name = "rbBezGrupiranja", .Text = "BezGrupiranja", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbArticleType = New Infragistics.Win.UltraWinEditors.UltraComboEditor() With {.Name = "cmbArticleType", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3", .Text = "", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.rbGrupaMain = New System.Windows.Forms.RadioButton() With {.Name = "rbGrupaMain", .Text = "GrupaMain", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox() With {.Name = "cbGrupaArtikala", .Text = "GrupaArtikala", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cb_POS_PRINT_TWO_ROWS = New System.Windows.Forms.CheckBox() With {.Name = "cb_POS_PRINT_TWO_ROWS", .Text = "POS PRINT TWO ROWS", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompanyKupac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyKupac", .Text = "CompanyKupac", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompanyDobavljac = New System.Windows.Forms.CheckBox() With {.Name = "cbCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOznaka_NU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_NU", .Text = "Oznaka NU", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNaplatniUredjaj = New System.Windows.Forms.CheckBox() With {.Name = "cbNaplatniUredjaj", .Text = "NaplatniUredjaj", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyDobavljac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyDobavljac", .Text = "CompanyDobavljac", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompanyKupac = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompanyKupac", .Text = "CompanyKupac", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblGrupa", .Text = "Grupa", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSelectAll = New System.Windows.Forms.CheckBox() With {.Name = "cbSelectAll", .Text = "SelectAll", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbKomisioniArtikli = New System.Windows.Forms.CheckBox() With {.Name = "cbKomisioniArtikli", .Text = "KomisioniArtikli", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbArtikalProizvodnja = New System.Windows.Forms.CheckBox() With {.Name = "cbArtikalProizvodnja", .Text = "ArtikalProizvodnja", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "User", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "Skladiste", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Sklasiste", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me.cbGroupArtikli = New System.Windows.Forms.CheckBox() With {.Name = "cbGroupArtikli", .Text = "GroupArtikli", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 266), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.Label8, Me.Label6, Me.cbDate, Me.dtEnd, Me.dtStart})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.rbGrupa, Me.rbBezGrupiranja, Me.cmbArticleType, Me.Label3, Me.lblPoslovniProstor, Me.rbGrupaMain, Me.cbGrupaArtikala, Me.cbPoslovniProstor})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cb_POS_PRINT_TWO_ROWS, Me.cbCompanyKupac, Me.cbCompanyDobavljac, Me.lblOznaka_NU, Me.cbNaplatniUredjaj, Me.lblCompanyDobavljac, Me.lblCompanyKupac, Me.lblGrupa})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResult, Me.cbSelectAll, Me.cbKomisioniArtikli, Me.cbArtikalProizvodnja, Me.lblUserAssign, Me.cbUser, Me.lblSkladiste, Me.cbSklasiste})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbGroupArtikli, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnOK, Me.btnCancel, Me.btnPrint_POS, Me.btnListaPoslovniProstori, Me.btnExportExcel})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListGrupe, Me.btnListComp, Me.btnListCompDobavljac, Me.btnFilter, Me.btnListaNU, Me.btnListUsers, Me.btnListaSkladista})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panPoslovniProstor, Me.panGroup, Me.panCompanyKupac})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panCompanyDobavljac, Me.panNU, Me.panUser, Me.panSkladiste})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 628)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP"
    End Sub

End Class

Partial Class frm_FIN_BillList_Administration
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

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
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser"}
        Me.panNacinPlacanja = New System.Windows.Forms.Panel() With {.Name = "panNacinPlacanja"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU"}
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor"}
        Me.bwPrint_A4 = New System.ComponentModel.BackgroundWorker()
        Me.panCLANSKA_ISKAZNICA = New System.Windows.Forms.Panel() With {.Name = "panCLANSKA_ISKAZNICA"}
        Me.panDocument = New System.Windows.Forms.Panel() With {.Name = "panDocument"}
        Me.panBillSpecificarion = New System.Windows.Forms.Panel() With {.Name = "panBillSpecificarion"}
        Me.panKontakt = New System.Windows.Forms.Panel() With {.Name = "panKontakt"}
        Me.panProfitniCentar = New System.Windows.Forms.Panel() With {.Name = "panProfitniCentar"}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste"}
        Me.bwMulty = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNacinPlacanja", .Text = "ListNacinPlacanja", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNU", .Text = "ListNU", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "ListaPoslovniProstori", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbClanskaIskaznica = New System.Windows.Forms.CheckBox() With {.Name = "cbClanskaIskaznica", .Text = "ClanskaIskaznica", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "User", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cmbPlacanja = New System.Windows.Forms.ComboBox() With {.Name = "cmbPlacanja", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbPlacanja", .Text = "Placanja", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbNacinPlacanja", .Text = "NacinPlacanja", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.stat_lblFIND_text = New System.Windows.Forms.Label() With {.Name = "stat_lblFIND_text", .Text = "lblFIND text", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFiskalizacijaDetail = New System.Windows.Forms.CheckBox() With {.Name = "cbFiskalizacijaDetail", .Text = "FiskalizacijaDetail", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.LBLNU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "LBLNU", .Text = "LBLNU", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNU = New System.Windows.Forms.CheckBox() With {.Name = "cbNU", .Text = "NU", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFind", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbBillSpecificarion = New System.Windows.Forms.CheckBox() With {.Name = "cbBillSpecificarion", .Text = "BillSpecificarion", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbKontakt = New System.Windows.Forms.CheckBox() With {.Name = "cbKontakt", .Text = "Kontakt", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbProfitniCentar = New System.Windows.Forms.CheckBox() With {.Name = "cbProfitniCentar", .Text = "ProfitniCentar", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Sklasiste", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 210), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.cbClanskaIskaznica, Me.cbCompany, Me.Label8, Me.Label6, Me.cbDate})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtEnd, Me.dtStart, Me.cbUser, Me.cmbPlacanja, Me.cbPlacanja, Me.cbNacinPlacanja, Me.stat_lblFIND_text, Me.cbFiskalizacijaDetail})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.LBLNU, Me.cbNU, Me.lblPoslovniProstor, Me.cbPoslovniProstor, Me.lblResult, Me.cbDokument, Me.txtFind, Me.cbBillSpecificarion})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbKontakt, Me.cbProfitniCentar, Me.cbSklasiste, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnDelete, Me.btnDetail, Me.btnAdd, Me.btnOK, Me.btnCancel})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListUsers, Me.btnListComp, Me.btnListNacinPlacanja, Me.btnExportExcel, Me.btnListNU, Me.btnListaPoslovniProstori})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panCompany, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panUser, Me.panNacinPlacanja})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panNU, Me.panPoslovniProstor, Me.panCLANSKA_ISKAZNICA, Me.panDocument, Me.panBillSpecificarion, Me.panKontakt, Me.panProfitniCentar, Me.panSkladiste})
        InitializeComponentPart2()
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 572)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_BillList_Administration"
    End Sub

End Class

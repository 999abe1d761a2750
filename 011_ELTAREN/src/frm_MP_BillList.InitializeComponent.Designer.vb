Partial Class frm_MP_BillList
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
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser"}
        Me.panNacinPlacanja = New System.Windows.Forms.Panel() With {.Name = "panNacinPlacanja"}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor"}
        Me.panContact = New System.Windows.Forms.Panel() With {.Name = "panContact"}
        Me.bwPrint = New System.ComponentModel.BackgroundWorker()
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU"}
        Me.bwPrint_A4 = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Find", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Print", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Cancel", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "ListUsers", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "ListComp", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNacinPlacanja", .Text = "ListNacinPlacanja", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "ExportExcel", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "ListaPoslovniProstori", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "Print POS", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaNU", .Text = "ListaNU", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnFiskalCheck = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFiskalCheck", .Text = "FiskalCheck", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.cb_POS_PRINT_TWO_ROWS = New System.Windows.Forms.CheckBox() With {.Name = "cb_POS_PRINT_TWO_ROWS", .Text = "POS PRINT TWO ROWS", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "Title1", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "Title2", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Company", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Date", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "User", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbNacinPlacanja", .Text = "NacinPlacanja", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "PoslovniProstor", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOznaka_PP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_PP", .Text = "Oznaka PP", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNacinPlacanja", .Text = "NacinPlacanja", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "Company", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "UserAssign", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "Result", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbFiskalizacijaDetail = New System.Windows.Forms.CheckBox() With {.Name = "cbFiskalizacijaDetail", .Text = "FiskalizacijaDetail", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNaknadnoDostavljeni = New System.Windows.Forms.CheckBox() With {.Name = "cbNaknadnoDostavljeni", .Text = "NaknadnoDostavljeni", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me.cbR1 = New System.Windows.Forms.CheckBox() With {.Name = "cbR1", .Text = "R1", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbContact = New System.Windows.Forms.CheckBox() With {.Name = "cbContact", .Text = "Contact", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "Contact", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOznaka_NU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_NU", .Text = "Oznaka NU", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me.cbNU = New System.Windows.Forms.CheckBox() With {.Name = "cbNU", .Text = "NU", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 210), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cb_POS_PRINT_TWO_ROWS, Me.lblTitle, Me.lblTitle1, Me.lblTitle2, Me.cbCompany, Me.Label8, Me.Label6, Me.cbDate})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtEnd, Me.dtStart, Me.cbUser, Me.cbNacinPlacanja, Me.cbPoslovniProstor, Me.lblOznaka_PP, Me.lblNacinPlacanja, Me.lblCompany})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.lblResult, Me.cbFiskalizacijaDetail, Me.cbNaknadnoDostavljeni, Me.cbR1, Me.cbContact, Me.lblContact, Me.lblOznaka_NU})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbNU, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnClose, Me.btnOK, Me.btnCancel, Me.btnListUsers, Me.btnListComp, Me.btnListNacinPlacanja})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExportExcel, Me.btnListaPoslovniProstori, Me.btnPrint_POS, Me.btnRekapitulacija, Me.btnListContacts, Me.btnAdd, Me.btnDetail, Me.btnDelete})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListaNU, Me.btnFiskalCheck})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.panCompany, Me.panDate, Me.SplitContainer1, Me.panSelect, Me.panUser, Me.panNacinPlacanja})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPoslovniProstor, Me.panContact, Me.panNU})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 572)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_MP_BillList"
    End Sub

End Class

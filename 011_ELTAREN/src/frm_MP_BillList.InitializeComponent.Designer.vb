Partial Class frm_MP_BillList

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 455, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(234, 24), .TabIndex = 4}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(296, 24), .TabIndex = 2}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser", .Visible = False, .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.panNacinPlacanja = New System.Windows.Forms.Panel() With {.Name = "panNacinPlacanja", .Visible = False, .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor", .Visible = False, .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.panContact = New System.Windows.Forms.Panel() With {.Name = "panContact", .Visible = False, .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6}
        Me.bwPrint = New System.ComponentModel.BackgroundWorker()
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU", .Visible = False, .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.bwPrint_A4 = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(147, 354), .Size = New System.Drawing.Size(90, 30), .TabIndex = 19}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(294, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(735, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 7}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNacinPlacanja", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(486, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 5}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint_POS", .Text = "&Ispis POS", .Location = New System.Drawing.Point(390, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 4}
        Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacija", .Text = "Rekapitulacija", .Location = New System.Drawing.Point(607, 6), .Size = New System.Drawing.Size(122, 30), .TabIndex = 6}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Location = New System.Drawing.Point(198, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnListaNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaNU", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnFiskalCheck = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFiskalCheck", .Text = "Provjera fiskalizacije", .Location = New System.Drawing.Point(831, 6), .Size = New System.Drawing.Size(178, 30), .TabIndex = 8}
        Me.cb_POS_PRINT_TWO_ROWS = New System.Windows.Forms.CheckBox() With {.Name = "cb_POS_PRINT_TWO_ROWS", .Text = "POS ispis u dva retka", .Location = New System.Drawing.Point(147, 325), .Size = New System.Drawing.Size(260, 24), .TabIndex = 18}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Kupac", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Datum računa", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "Korisnik", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 7}
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbNacinPlacanja", .Text = "Način plaćanja", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Posl. prostor", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 11}
        Me.lblOznaka_PP = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_PP", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNacinPlacanja", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.cbFiskalizacijaDetail = New System.Windows.Forms.CheckBox() With {.Name = "cbFiskalizacijaDetail", .Text = "Prikaži podatke fiskalizacije", .Location = New System.Drawing.Point(147, 296), .Size = New System.Drawing.Size(260, 24), .TabIndex = 17}
        Me.cbNaknadnoDostavljeni = New System.Windows.Forms.CheckBox() With {.Name = "cbNaknadnoDostavljeni", .Text = "Naknadno dostavljeni računi", .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(260, 24), .TabIndex = 16}
        Me.cbR1 = New System.Windows.Forms.CheckBox() With {.Name = "cbR1", .Text = "R1 računi", .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(260, 24), .TabIndex = 15}
        Me.cbContact = New System.Windows.Forms.CheckBox() With {.Name = "cbContact", .Text = "Kontakt", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(135, 21), .TabIndex = 5}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblOznaka_NU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOznaka_NU", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbNU = New System.Windows.Forms.CheckBox() With {.Name = "cbNU", .Text = "Naplatni uređaj", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(135, 21), .TabIndex = 13}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnPrint, Me.btnPrint_POS, Me.btnExportExcel, Me.btnRekapitulacija, Me.btnClose})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFiskalCheck})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.cbDate, Me.panDate, Me.cbCompany, Me.panCompany, Me.cbContact, Me.panContact, Me.cbUser})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panUser, Me.cbNacinPlacanja, Me.panNacinPlacanja, Me.cbPoslovniProstor, Me.panPoslovniProstor, Me.cbNU, Me.panNU, Me.cbR1})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbNaknadnoDostavljeni, Me.cbFiskalizacijaDetail, Me.cb_POS_PRINT_TWO_ROWS, Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panContact.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.btnListContacts})
        Me.panUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers})
        Me.panNacinPlacanja.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNacinPlacanja, Me.btnListNacinPlacanja})
        Me.panPoslovniProstor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOznaka_PP, Me.btnListaPoslovniProstori})
        Me.panNU.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOznaka_NU, Me.btnListaNU})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Lista maloprodajnih računa"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_MP_BillList"
    End Sub

End Class

Partial Class frm_FIN_BillList_Administration
    Private components As System.ComponentModel.IContainer

    ' The bill list: its title above; in SplitContainer1 the search settings on the left (pan1: each
    ' filter's check box beside its panel of value and list button, which the box shows) with the result
    ' under them, the bills and their buttons on the right; below, panSelect (accept, cancel) for a
    ' chooser or pan2 (close) for the list (the code shows one).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSize = New System.Drawing.Size(1180, 760)
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1180, 44)}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(340, 680), .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Location = New System.Drawing.Point(134, 59), .Size = New System.Drawing.Size(192, 27)}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Location = New System.Drawing.Point(134, 121), .Size = New System.Drawing.Size(192, 52)}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(1180, 680), .FixedPanel = System.Windows.Forms.FixedPanel.Panel1, .SplitterDistance = 340}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(1180, 44)}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser", .Location = New System.Drawing.Point(134, 177), .Size = New System.Drawing.Size(192, 27)}
        Me.panNacinPlacanja = New System.Windows.Forms.Panel() With {.Name = "panNacinPlacanja", .Location = New System.Drawing.Point(134, 236), .Size = New System.Drawing.Size(192, 27)}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panNU = New System.Windows.Forms.Panel() With {.Name = "panNU", .Location = New System.Drawing.Point(134, 298), .Size = New System.Drawing.Size(192, 27)}
        Me.panPoslovniProstor = New System.Windows.Forms.Panel() With {.Name = "panPoslovniProstor", .Location = New System.Drawing.Point(134, 267), .Size = New System.Drawing.Size(192, 27)}
        Me.bwPrint_A4 = New System.ComponentModel.BackgroundWorker()
        Me.panCLANSKA_ISKAZNICA = New System.Windows.Forms.Panel() With {.Name = "panCLANSKA_ISKAZNICA", .Location = New System.Drawing.Point(134, 453), .Size = New System.Drawing.Size(192, 27)}
        Me.panDocument = New System.Windows.Forms.Panel() With {.Name = "panDocument", .Location = New System.Drawing.Point(134, 360), .Size = New System.Drawing.Size(192, 27)}
        Me.panBillSpecificarion = New System.Windows.Forms.Panel() With {.Name = "panBillSpecificarion", .Location = New System.Drawing.Point(134, 329), .Size = New System.Drawing.Size(192, 27)}
        Me.panKontakt = New System.Windows.Forms.Panel() With {.Name = "panKontakt", .Location = New System.Drawing.Point(134, 90), .Size = New System.Drawing.Size(192, 27)}
        Me.panProfitniCentar = New System.Windows.Forms.Panel() With {.Name = "panProfitniCentar", .Location = New System.Drawing.Point(134, 391), .Size = New System.Drawing.Size(192, 27)}
        Me.panSkladiste = New System.Windows.Forms.Panel() With {.Name = "panSkladiste", .Location = New System.Drawing.Point(134, 422), .Size = New System.Drawing.Size(192, 27)}
        Me.bwMulty = New System.ComponentModel.BackgroundWorker()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(6, 510), .Size = New System.Drawing.Size(100, 30), .TabIndex = 43}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "&Ispis", .Location = New System.Drawing.Point(680, 140), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 49}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(1078, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 57}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Location = New System.Drawing.Point(680, 106), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 48}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Location = New System.Drawing.Point(680, 72), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 47}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Novi račun", .Location = New System.Drawing.Point(680, 4), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 45}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Prihvati", .Location = New System.Drawing.Point(978, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 55}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Odustani", .Location = New System.Drawing.Point(1078, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 56}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 15}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 4}
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNacinPlacanja", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 20}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(680, 208), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 51}
        Me.btnListNU = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNU", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 26}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 23}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "", .Dock = System.Windows.Forms.DockStyle.Top, .Size = New System.Drawing.Size(1180, 36), .Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Location = New System.Drawing.Point(6, 550), .Size = New System.Drawing.Size(324, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(324, 20), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
        Me.cbClanskaIskaznica = New System.Windows.Forms.CheckBox() With {.Name = "cbClanskaIskaznica", .Text = "Član. kartica", .Location = New System.Drawing.Point(6, 453), .Size = New System.Drawing.Size(124, 22), .TabIndex = 39}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Firma", .Location = New System.Drawing.Point(6, 59), .Size = New System.Drawing.Size(124, 22), .TabIndex = 2}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(0, 28), .Size = New System.Drawing.Size(30, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 11}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(30, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 9}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Datum", .Location = New System.Drawing.Point(6, 121), .Size = New System.Drawing.Size(124, 22), .TabIndex = 8}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(32, 27), .Size = New System.Drawing.Size(156, 21), .TabIndex = 12}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(32, 1), .Size = New System.Drawing.Size(156, 21), .TabIndex = 10}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "Korisnik", .Location = New System.Drawing.Point(6, 177), .Size = New System.Drawing.Size(124, 22), .TabIndex = 13}
        Me.cmbPlacanja = New System.Windows.Forms.ComboBox() With {.Name = "cmbPlacanja", .Location = New System.Drawing.Point(134, 208), .Size = New System.Drawing.Size(192, 21), .TabIndex = 17}
        Me.cbPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbPlacanja", .Text = "Plaćanje", .Location = New System.Drawing.Point(6, 208), .Size = New System.Drawing.Size(124, 22), .TabIndex = 16}
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox() With {.Name = "cbNacinPlacanja", .Text = "Način plaćanja", .Location = New System.Drawing.Point(6, 236), .Size = New System.Drawing.Size(124, 22), .TabIndex = 18}
        Me.stat_lblFIND_text = New System.Windows.Forms.Label() With {.Name = "stat_lblFIND_text", .Text = "Traži:", .Location = New System.Drawing.Point(6, 32), .Size = New System.Drawing.Size(124, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 0}
        Me.cbFiskalizacijaDetail = New System.Windows.Forms.CheckBox() With {.Name = "cbFiskalizacijaDetail", .Text = "Prikaz podataka fiskalizacije", .Location = New System.Drawing.Point(6, 484), .Size = New System.Drawing.Size(290, 22), .TabIndex = 42}
        Me.LBLNU = New Infragistics.Win.Misc.UltraLabel() With {.Name = "LBLNU", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 25}
        Me.cbNU = New System.Windows.Forms.CheckBox() With {.Name = "cbNU", .Text = "Napl. uređaj", .Location = New System.Drawing.Point(6, 298), .Size = New System.Drawing.Size(124, 22), .TabIndex = 24}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 22}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Posl. prostor", .Location = New System.Drawing.Point(6, 267), .Size = New System.Drawing.Size(124, 22), .TabIndex = 21}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Text = "", .Location = New System.Drawing.Point(6, 574), .Size = New System.Drawing.Size(324, 60), .TextAlign = System.Drawing.ContentAlignment.TopLeft}
        Me.cbDokument = New System.Windows.Forms.CheckBox() With {.Name = "cbDokument", .Text = "Dokument", .Location = New System.Drawing.Point(6, 360), .Size = New System.Drawing.Size(124, 22), .TabIndex = 30}
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFind", .Location = New System.Drawing.Point(134, 32), .Size = New System.Drawing.Size(190, 21), .TabIndex = 1}
        Me.cbBillSpecificarion = New System.Windows.Forms.CheckBox() With {.Name = "cbBillSpecificarion", .Text = "Vrsta računa", .Location = New System.Drawing.Point(6, 329), .Size = New System.Drawing.Size(124, 22), .TabIndex = 27}
        Me.cbKontakt = New System.Windows.Forms.CheckBox() With {.Name = "cbKontakt", .Text = "Kontakt", .Location = New System.Drawing.Point(6, 90), .Size = New System.Drawing.Size(124, 22), .TabIndex = 5}
        Me.cbProfitniCentar = New System.Windows.Forms.CheckBox() With {.Name = "cbProfitniCentar", .Text = "Profitni centar", .Location = New System.Drawing.Point(6, 391), .Size = New System.Drawing.Size(124, 22), .TabIndex = 33}
        Me.cbSklasiste = New System.Windows.Forms.CheckBox() With {.Name = "cbSklasiste", .Text = "Skladište", .Location = New System.Drawing.Point(6, 422), .Size = New System.Drawing.Size(124, 22), .TabIndex = 36}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(4, 4), .Size = New System.Drawing.Size(670, 672), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 44}
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnList_CLANSKA_ISKAZNICA", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 41}
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDocumentList", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 32}
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocument", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 31}
        Me.lblCLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCLANSKA_ISKAZNICA", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 40}
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNacinPlacanja", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 19}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 3}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 14}
        Me.btnListBillSpecificarion = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListBillSpecificarion", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 29}
        Me.lblBillSpecificarion = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBillSpecificarion", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 28}
        Me.btnFiskalCheck = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFiskalCheck", .Text = "Provjera fiskalizacije", .Location = New System.Drawing.Point(680, 310), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 54}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 6}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 7}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(680, 242), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 52}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 34}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 35}
        Me.btnAlati = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAlati", .Text = "Statusi eRačuna", .Location = New System.Drawing.Point(680, 276), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 53}
        Me.btnAddVrsta = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddVrsta", .Text = "Novi račun po vrsti", .Location = New System.Drawing.Point(680, 38), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 46}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "", .Location = New System.Drawing.Point(0, 2), .Size = New System.Drawing.Size(160, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 37}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "...", .Location = New System.Drawing.Point(164, 1), .Size = New System.Drawing.Size(26, 23), .TabIndex = 38}
        Me.btnPrintHUB3 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintHUB3", .Text = "Ispis HUB-3A", .Location = New System.Drawing.Point(680, 174), .Size = New System.Drawing.Size(150, 30), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 50}
        Me.cmbPlacanja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlacanja.Items.AddRange(New Object() {"Svi", "Neplaćeni", "Plaćeni"})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.SplitContainer1.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.stat_lblFIND_text, Me.txtFind, Me.cbCompany, Me.panCompany, Me.cbKontakt, Me.panKontakt, Me.cbDate})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panDate, Me.cbUser, Me.panUser, Me.cbPlacanja, Me.cmbPlacanja, Me.cbNacinPlacanja, Me.panNacinPlacanja, Me.cbPoslovniProstor})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panPoslovniProstor, Me.cbNU, Me.panNU, Me.cbBillSpecificarion, Me.panBillSpecificarion, Me.cbDokument, Me.panDocument, Me.cbProfitniCentar})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panProfitniCentar, Me.cbSklasiste, Me.panSkladiste, Me.cbClanskaIskaznica, Me.panCLANSKA_ISKAZNICA, Me.cbFiskalizacijaDetail, Me.btnFind, Me.lblTitle1})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResult})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panKontakt.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.btnListContacts})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers})
        Me.panNacinPlacanja.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNacinPlacanja, Me.btnListNacinPlacanja})
        Me.panPoslovniProstor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPoslovniProstor, Me.btnListaPoslovniProstori})
        Me.panNU.Controls.AddRange(New System.Windows.Forms.Control() {Me.LBLNU, Me.btnListNU})
        Me.panBillSpecificarion.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBillSpecificarion, Me.btnListBillSpecificarion})
        Me.panDocument.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDocument, Me.btnDocumentList})
        Me.panProfitniCentar.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProfitniCentar, Me.btnListProfitniCentri})
        Me.panSkladiste.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSkladiste, Me.btnListaSkladista})
        Me.panCLANSKA_ISKAZNICA.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCLANSKA_ISKAZNICA, Me.btnList_CLANSKA_ISKAZNICA})
        Me.SplitContainer1.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.btnAdd, Me.btnAddVrsta, Me.btnDetail, Me.btnDelete, Me.btnPrint, Me.btnPrintHUB3, Me.btnExportExcel})
        Me.SplitContainer1.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFilter, Me.btnAlati, Me.btnFiskalCheck})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose})
        Me.Text = "Knjiga izlaznih računa"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_FIN_BillList_Administration"
    End Sub

End Class

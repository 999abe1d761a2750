Partial Class frm_SER_OperacijeList_view2

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 1}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Width = 459, .Dock = System.Windows.Forms.DockStyle.Left, .TabIndex = 3, .AutoScroll = True}
        Me.panCompany = New System.Windows.Forms.Panel() With {.Name = "panCompany", .Visible = False, .Location = New System.Drawing.Point(147, 122), .Size = New System.Drawing.Size(234, 24), .TabIndex = 8}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Visible = False, .Location = New System.Drawing.Point(147, 64), .Size = New System.Drawing.Size(296, 24), .TabIndex = 4}
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Height = 42, .Dock = System.Windows.Forms.DockStyle.Bottom, .TabIndex = 2}
        Me.panUser = New System.Windows.Forms.Panel() With {.Name = "panUser", .Visible = False, .Location = New System.Drawing.Point(147, 209), .Size = New System.Drawing.Size(234, 24), .TabIndex = 14}
        Me.panStatus = New System.Windows.Forms.Panel() With {.Name = "panStatus", .Visible = False, .Location = New System.Drawing.Point(147, 238), .Size = New System.Drawing.Size(234, 24), .TabIndex = 16}
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.panVrsta = New System.Windows.Forms.Panel() With {.Name = "panVrsta", .Visible = False, .Location = New System.Drawing.Point(147, 267), .Size = New System.Drawing.Size(234, 24), .TabIndex = 18}
        Me.panKontakt = New System.Windows.Forms.Panel() With {.Name = "panKontakt", .Visible = False, .Location = New System.Drawing.Point(147, 151), .Size = New System.Drawing.Size(234, 24), .TabIndex = 10}
        Me.panVozilo = New System.Windows.Forms.Panel() With {.Name = "panVozilo", .Visible = False, .Location = New System.Drawing.Point(147, 180), .Size = New System.Drawing.Size(234, 24), .TabIndex = 12}
        Me.bwPrint = New System.ComponentModel.BackgroundWorker()
        Me.panTehnologija = New System.Windows.Forms.Panel() With {.Name = "panTehnologija", .Visible = False, .Location = New System.Drawing.Point(147, 296), .Size = New System.Drawing.Size(234, 24), .TabIndex = 20}
        Me.panNalog = New System.Windows.Forms.Panel() With {.Name = "panNalog", .Visible = False, .Location = New System.Drawing.Point(147, 93), .Size = New System.Drawing.Size(234, 24), .TabIndex = 6}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "&Traži", .Location = New System.Drawing.Point(147, 383), .Size = New System.Drawing.Size(90, 30), .TabIndex = 24}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(319, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 3}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "&Odustani", .Location = New System.Drawing.Point(102, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListStatusi = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListStatusi", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Izvoz u excel", .Location = New System.Drawing.Point(6, 6), .Size = New System.Drawing.Size(115, 30), .TabIndex = 0}
        Me.btnListVrste = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListVrste", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListVozila = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListVozila", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListTehnologija = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListTehnologija", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnListNalog = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListNalog", .Text = "...", .Location = New System.Drawing.Point(204, 0), .Size = New System.Drawing.Size(26, 24), .TabIndex = 1}
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnColapse", .Text = "Sažmi", .Location = New System.Drawing.Point(127, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExpand", .Text = "Proširi", .Location = New System.Drawing.Point(223, 6), .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.lblTitle1 = New System.Windows.Forms.Label() With {.Name = "lblTitle1", .Text = "REZULTATI", .Height = 24, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 4}
        Me.lblTitle2 = New System.Windows.Forms.Label() With {.Name = "lblTitle2", .Text = "POSTAVKE PRETRAGE", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(400, 22), .TabIndex = 0}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Partner", .Location = New System.Drawing.Point(8, 125), .Size = New System.Drawing.Size(135, 21), .TabIndex = 7}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8", .Text = "Do:", .Location = New System.Drawing.Point(148, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 2}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "Od:", .Location = New System.Drawing.Point(0, 3), .Size = New System.Drawing.Size(30, 21), .TabIndex = 0}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 67), .Size = New System.Drawing.Size(135, 21), .TabIndex = 3}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(182, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 3}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(34, 0), .Size = New System.Drawing.Size(110, 24), .TabIndex = 1}
        Me.cbUser = New System.Windows.Forms.CheckBox() With {.Name = "cbUser", .Text = "Izvršitelj", .Location = New System.Drawing.Point(8, 212), .Size = New System.Drawing.Size(135, 21), .TabIndex = 13}
        Me.cbStatus = New System.Windows.Forms.CheckBox() With {.Name = "cbStatus", .Text = "Status", .Location = New System.Drawing.Point(8, 241), .Size = New System.Drawing.Size(135, 21), .TabIndex = 15}
        Me.cbVrsta = New System.Windows.Forms.CheckBox() With {.Name = "cbVrsta", .Text = "Vrsta", .Location = New System.Drawing.Point(8, 270), .Size = New System.Drawing.Size(135, 21), .TabIndex = 17}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1", .Text = "Aktivnost:", .Location = New System.Drawing.Point(8, 328), .Size = New System.Drawing.Size(135, 21), .TabIndex = 21}
        Me.cmbComplete = New System.Windows.Forms.ComboBox() With {.Name = "cmbComplete", .Location = New System.Drawing.Point(147, 325), .Size = New System.Drawing.Size(150, 24), .TabIndex = 22}
        Me.cbKontakt = New System.Windows.Forms.CheckBox() With {.Name = "cbKontakt", .Text = "Kontakt", .Location = New System.Drawing.Point(8, 154), .Size = New System.Drawing.Size(135, 21), .TabIndex = 9}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "Traži:", .Location = New System.Drawing.Point(8, 38), .Size = New System.Drawing.Size(135, 21), .TabIndex = 1}
        Me.cbVozilo = New System.Windows.Forms.CheckBox() With {.Name = "cbVozilo", .Text = "Predmet", .Location = New System.Drawing.Point(8, 183), .Size = New System.Drawing.Size(135, 21), .TabIndex = 11}
        Me.lblVozilo = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblVozilo", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblVrsta = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblVrsta", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblStatus", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Height = 40, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 5}
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtPartner", .Location = New System.Drawing.Point(147, 35), .Size = New System.Drawing.Size(230, 24), .TabIndex = 2}
        Me.lblTehnologija = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblTehnologija", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbTehnologija = New System.Windows.Forms.CheckBox() With {.Name = "cbTehnologija", .Text = "Tehnologija", .Location = New System.Drawing.Point(8, 299), .Size = New System.Drawing.Size(135, 21), .TabIndex = 19}
        Me.cbNalog = New System.Windows.Forms.CheckBox() With {.Name = "cbNalog", .Text = "Radni nalog", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(135, 21), .TabIndex = 5}
        Me.lblNalog = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNalog", .BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid, .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(200, 24), .TabIndex = 0}
        Me.cbColumnFitWindow = New System.Windows.Forms.CheckBox() With {.Name = "cbColumnFitWindow", .Text = "Stupci po širini prozora", .Location = New System.Drawing.Point(147, 354), .Size = New System.Drawing.Size(300, 24), .TabIndex = 23}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 6}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExportExcel, Me.btnColapse, Me.btnExpand, Me.btnClose})
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle2, Me.Label2, Me.txtPartner, Me.cbDate, Me.panDate, Me.cbNalog, Me.panNalog, Me.cbCompany})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panCompany, Me.cbKontakt, Me.panKontakt, Me.cbVozilo, Me.panVozilo, Me.cbUser, Me.panUser, Me.cbStatus})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panStatus, Me.cbVrsta, Me.panVrsta, Me.cbTehnologija, Me.panTehnologija, Me.Label1, Me.cmbComplete, Me.cbColumnFitWindow})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind})
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.dtStart, Me.Label8, Me.dtEnd})
        Me.panNalog.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNalog, Me.btnListNalog})
        Me.panCompany.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCompany, Me.btnListComp})
        Me.panKontakt.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblContact, Me.btnListContacts})
        Me.panVozilo.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblVozilo, Me.btnListVozila})
        Me.panUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserAssign, Me.btnListUsers})
        Me.panStatus.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblStatus, Me.btnListStatusi})
        Me.panVrsta.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblVrsta, Me.btnListVrste})
        Me.panTehnologija.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTehnologija, Me.btnListTehnologija})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.lblResult, Me.lblTitle1, Me.pan1, Me.panSelect, Me.pan2, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Text = "Lista operacija"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_SER_OperacijeList_view2"
    End Sub

End Class

Partial Class frm_FIN_BillList_Administration

    ' The filter fields and buttons declared in the form's own file (frm_FIN_BillList_Administration.vb), which
    ' InitializeComponent did not create: created here in the same plain grid, fields in the main area, buttons in the
    ' bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnList_CLANSKA_ISKAZNICA", .Text = "List_CLANSKA_ISKAZNICA", .Location = New System.Drawing.Point(6, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDocumentList", .Text = "DocumentList", .Location = New System.Drawing.Point(96, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDocument", .Text = "", .Location = New System.Drawing.Point(8, 480), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCLANSKA_ISKAZNICA", .Text = "", .Location = New System.Drawing.Point(188, 480), .Size = New System.Drawing.Size(174, 24)}
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblNacinPlacanja", .Text = "", .Location = New System.Drawing.Point(368, 480), .Size = New System.Drawing.Size(174, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Text = "", .Location = New System.Drawing.Point(548, 480), .Size = New System.Drawing.Size(174, 24)}
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblUserAssign", .Text = "", .Location = New System.Drawing.Point(728, 480), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListBillSpecificarion = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListBillSpecificarion", .Text = "ListBillSpecificarion", .Location = New System.Drawing.Point(186, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.lblBillSpecificarion = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblBillSpecificarion", .Text = "", .Location = New System.Drawing.Point(8, 508), .Size = New System.Drawing.Size(174, 24)}
        Me.btnFiskalCheck = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFiskalCheck", .Text = "FiskalCheck", .Location = New System.Drawing.Point(276, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblContact", .Text = "", .Location = New System.Drawing.Point(188, 508), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListContacts", .Text = "ListContacts", .Location = New System.Drawing.Point(366, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFilter", .Text = "Filter", .Location = New System.Drawing.Point(456, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblProfitniCentar", .Text = "", .Location = New System.Drawing.Point(368, 508), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListProfitniCentri", .Text = "ListProfitniCentri", .Location = New System.Drawing.Point(546, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.btnAlati = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAlati", .Text = "Alati", .Location = New System.Drawing.Point(636, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.btnAddVrsta = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAddVrsta", .Text = "AddVrsta", .Location = New System.Drawing.Point(726, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblSkladiste", .Text = "", .Location = New System.Drawing.Point(548, 508), .Size = New System.Drawing.Size(174, 24)}
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaSkladista", .Text = "ListaSkladista", .Location = New System.Drawing.Point(816, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.btnPrintHUB3 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintHUB3", .Text = "PrintHUB3", .Location = New System.Drawing.Point(906, 68), .Size = New System.Drawing.Size(86, 26)}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDocument, Me.lblCLANSKA_ISKAZNICA, Me.lblNacinPlacanja, Me.lblCompany, Me.lblUserAssign, Me.lblBillSpecificarion, Me.lblContact, Me.lblProfitniCentar})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSkladiste})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnList_CLANSKA_ISKAZNICA, Me.btnDocumentList, Me.btnListBillSpecificarion, Me.btnFiskalCheck, Me.btnListContacts, Me.btnFilter, Me.btnListProfitniCentri, Me.btnAlati})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAddVrsta, Me.btnListaSkladista, Me.btnPrintHUB3})
        Me.panButtonArea.Height = 104
        Me.cmbPlacanja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlacanja.Items.AddRange(New Object() {"Svi", "Neplaćeni", "Plaćeni"})
    End Sub

End Class

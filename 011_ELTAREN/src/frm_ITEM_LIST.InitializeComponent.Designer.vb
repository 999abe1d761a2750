Partial Class frm_ITEM_LIST
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 3, .FixedPanel = System.Windows.Forms.FixedPanel.Panel2}
        Me.panFind = New System.Windows.Forms.Panel() With {.Name = "panFind", .Height = 39, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 1}
        Me.btnClear = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClear", .Text = "Očisti", .Location = New System.Drawing.Point(312, 6), .Size = New System.Drawing.Size(70, 24), .TabIndex = 1}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Briši", .Location = New System.Drawing.Point(4, 72), .Size = New System.Drawing.Size(100, 30), .TabIndex = 2}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detalji", .Location = New System.Drawing.Point(4, 38), .Size = New System.Drawing.Size(100, 30), .TabIndex = 1}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Dodaj", .Location = New System.Drawing.Point(4, 4), .Size = New System.Drawing.Size(100, 30), .TabIndex = 0}
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRefresh", .Text = "Osvježi", .Location = New System.Drawing.Point(4, 106), .Size = New System.Drawing.Size(100, 30), .TabIndex = 3}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 2}
        Me.btnChose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnChose", .Text = "Odaberi", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCANCEL", .Text = "Odustani", .Size = New System.Drawing.Size(90, 30), .TabIndex = 1}
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFind", .Location = New System.Drawing.Point(48, 6), .Size = New System.Drawing.Size(260, 24), .TabIndex = 0}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Height = 34, .Dock = System.Windows.Forms.DockStyle.Top, .TabIndex = 0}
        Me.cbDetail = New System.Windows.Forms.CheckBox() With {.Name = "cbDetail", .Text = "Detalji", .Location = New System.Drawing.Point(386, 6), .Size = New System.Drawing.Size(90, 24), .TabIndex = 2}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 0}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 2}
        Me.grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.panFind.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFind, Me.btnClear, Me.cbDetail})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnChose, Me.btnCANCEL, Me.btnClose})
        Me.SplitContainer1.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems})
        Me.SplitContainer1.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd, Me.btnDetail, Me.btnDelete, Me.btnRefresh})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SplitContainer1, Me.panButtonArea, Me.panFind, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(520, 500)
        Me.SplitContainer1.SplitterDistance = Me.SplitContainer1.Width - 112
        Me.Text = "Lista"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_ITEM_LIST"
    End Sub

End Class

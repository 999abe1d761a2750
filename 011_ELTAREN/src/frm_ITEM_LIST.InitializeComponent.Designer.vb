Partial Class frm_ITEM_LIST
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() With {.Name = "SplitContainer1"}
        Me.panFind = New System.Windows.Forms.Panel() With {.Name = "panFind"}
        Me.btnClear = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClear", .Text = "Clear", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDelete", .Text = "Delete", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDetail", .Text = "Detail", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAdd", .Text = "Add", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRefresh", .Text = "Refresh", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnChose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnChose", .Text = "Chose", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCANCEL", .Text = "CANCEL", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFind", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Title", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbDetail = New System.Windows.Forms.CheckBox() With {.Name = "cbDetail", .Text = "Detail", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Location = New System.Drawing.Point(8, 42), .Size = New System.Drawing.Size(480, 260)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFind, Me.lblTitle, Me.cbDetail, Me.grdItems})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClear, Me.btnDelete, Me.btnDetail, Me.btnAdd, Me.btnRefresh, Me.btnClose, Me.btnChose, Me.btnCANCEL})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan2, Me.pan1, Me.SplitContainer1, Me.panFind})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 404)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_ITEM_LIST"
    End Sub

End Class

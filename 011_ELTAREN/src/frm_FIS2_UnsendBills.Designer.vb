<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIS2_UnsendBills
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblFind = New System.Windows.Forms.Label()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.pan1 = New System.Windows.Forms.Panel()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Location = New System.Drawing.Point(6, 9)
        Me.lblFind.Size = New System.Drawing.Size(45, 22)
        Me.lblFind.Text = "Traži:"
        Me.panTop.Controls.Add(Me.lblFind)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Location = New System.Drawing.Point(57, 6)
        Me.txtFind.Size = New System.Drawing.Size(260, 22)
        Me.panTop.Controls.Add(Me.txtFind)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.pan1.Controls.Add(Me.grdItems)
        Me.panBottom.Size = New System.Drawing.Size(760, 44)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Text = "Zatvori"
        Me.btnCANCEL.Location = New System.Drawing.Point(654, 8)
        Me.btnCANCEL.Size = New System.Drawing.Size(100, 28)
        Me.btnCANCEL.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnCANCEL)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = "Pošalji"
        Me.btnOK.Location = New System.Drawing.Point(548, 8)
        Me.btnOK.Size = New System.Drawing.Size(100, 28)
        Me.btnOK.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnOK)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Text = "Detalji"
        Me.btnDetail.Location = New System.Drawing.Point(442, 8)
        Me.btnDetail.Size = New System.Drawing.Size(100, 28)
        Me.btnDetail.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnDetail)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Size = New System.Drawing.Size(760, 36)
        Me.panTop.Name = "panTop"
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.Name = "pan1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 440)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_FIS2_UnsendBills"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neposlani eRačuni"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
End Class

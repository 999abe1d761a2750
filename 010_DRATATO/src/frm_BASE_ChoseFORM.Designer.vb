<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BASE_ChoseFORM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.panFILL = New System.Windows.Forms.Panel()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFILL.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(321, 178)
        Me.grdItems.TabIndex = 9
        Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panFILL
        '
        Me.panFILL.AutoScroll = True
        Me.panFILL.Controls.Add(Me.grdItems)
        Me.panFILL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panFILL.Location = New System.Drawing.Point(0, 0)
        Me.panFILL.Name = "panFILL"
        Me.panFILL.Size = New System.Drawing.Size(321, 178)
        Me.panFILL.TabIndex = 10
        '
        'frm_BASE_ChoseFORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(321, 178)
        Me.Controls.Add(Me.panFILL)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_ChoseFORM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFILL.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents panFILL As System.Windows.Forms.Panel
End Class

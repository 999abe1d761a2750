<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_History
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 = New Infragistics.Win.Appearance
        Dim Appearance21 = New Infragistics.Win.Appearance
        Dim Appearance22 = New Infragistics.Win.Appearance
        Dim Appearance23 = New Infragistics.Win.Appearance
        Dim Appearance12 = New Infragistics.Win.Appearance
        Dim Appearance19 = New Infragistics.Win.Appearance
        Dim Appearance25 = New Infragistics.Win.Appearance
        Dim Appearance31 = New Infragistics.Win.Appearance
        Dim Appearance39 = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance13 = New Infragistics.Win.Appearance
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grdImputs = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdImputs)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1057, 465)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'grdImputs
        '
        Me.grdImputs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdImputs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdImputs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdImputs.DisplayLayout.InterBandSpacing = 18
        Me.grdImputs.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        Me.grdImputs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdImputs.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdImputs.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdImputs.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdImputs.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdImputs.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdImputs.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdImputs.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdImputs.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.grdImputs.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdImputs.Location = New System.Drawing.Point(0, 8)
        Me.grdImputs.Name = "grdImputs"
        Me.grdImputs.Size = New System.Drawing.Size(1057, 457)
        Me.grdImputs.TabIndex = 4
        Me.grdImputs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_MEM_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1057, 465)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_MEM_History"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Povijest"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdImputs As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIN_ArticleList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.lblFind = New System.Windows.Forms.Label()
        Me.cmbSearchField = New System.Windows.Forms.ComboBox()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cbHideZeros = New System.Windows.Forms.CheckBox()
        Me.cbShowInactive = New System.Windows.Forms.CheckBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFind.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdItems.Name = "grdItems"
        Me.grdItems.TabIndex = 1
        '
        'lblFind
        '
        Me.lblFind.AutoSize = True
        Me.lblFind.Location = New System.Drawing.Point(6, 11)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Text = "Traži:"
        '
        'cmbSearchField
        '
        Me.cmbSearchField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchField.Items.AddRange(New Object() {"Šifra", "Naziv", "Sve (šifra, naziv, bar kod)"})
        Me.cmbSearchField.Location = New System.Drawing.Point(50, 7)
        Me.cmbSearchField.Name = "cmbSearchField"
        Me.cmbSearchField.Size = New System.Drawing.Size(170, 22)
        Me.cmbSearchField.TabIndex = 1
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(226, 7)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(300, 22)
        Me.txtFind.TabIndex = 0
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(536, 11)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Text = "Količina:"
        '
        'neCount
        '
        Me.neCount.Location = New System.Drawing.Point(600, 7)
        Me.neCount.Name = "neCount"
        Me.neCount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.neCount.Size = New System.Drawing.Size(80, 22)
        Me.neCount.TabIndex = 2
        '
        'cbHideZeros
        '
        Me.cbHideZeros.AutoSize = True
        Me.cbHideZeros.Location = New System.Drawing.Point(690, 9)
        Me.cbHideZeros.Name = "cbHideZeros"
        Me.cbHideZeros.Text = "Bez nultog stanja"
        Me.cbHideZeros.TabIndex = 3
        '
        'cbShowInactive
        '
        Me.cbShowInactive.AutoSize = True
        Me.cbShowInactive.Location = New System.Drawing.Point(820, 9)
        Me.cbShowInactive.Name = "cbShowInactive"
        Me.cbShowInactive.Text = "Neaktivni"
        Me.cbShowInactive.TabIndex = 4
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.lblFind)
        Me.panFind.Controls.Add(Me.cmbSearchField)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.lblCount)
        Me.panFind.Controls.Add(Me.neCount)
        Me.panFind.Controls.Add(Me.cbHideZeros)
        Me.panFind.Controls.Add(Me.cbShowInactive)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(920, 36)
        Me.panFind.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(6, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(94, 28)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Novi artikl"
        '
        'btnDetail
        '
        Me.btnDetail.Location = New System.Drawing.Point(104, 8)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(94, 28)
        Me.btnDetail.TabIndex = 4
        Me.btnDetail.Text = "Detalji"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(202, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(94, 28)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Osvježi"
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Location = New System.Drawing.Point(306, 14)
        Me.lblResult.Name = "lblResult"
        '
        'btnChose
        '
        Me.btnChose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChose.Location = New System.Drawing.Point(720, 8)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(94, 28)
        Me.btnChose.TabIndex = 1
        Me.btnChose.Text = "Odaberi"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(820, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnAdd)
        Me.pan2.Controls.Add(Me.btnDetail)
        Me.pan2.Controls.Add(Me.btnRefresh)
        Me.pan2.Controls.Add(Me.lblResult)
        Me.pan2.Controls.Add(Me.btnChose)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(920, 44)
        Me.pan2.TabIndex = 2
        '
        'frm_FIN_ArticleList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(920, 560)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_ArticleList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Artikli"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.pan2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents cmbSearchField As System.Windows.Forms.ComboBox
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents neCount As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cbHideZeros As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowInactive As System.Windows.Forms.CheckBox
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
End Class

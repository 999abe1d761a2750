<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_REZ_FIND_FREE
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
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker() With {.Format = System.Windows.Forms.DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm"}
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker() With {.Format = System.Windows.Forms.DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm"}
        Me.cmbTip = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.panFind = New System.Windows.Forms.Panel()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.panFind.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdItems.Name = "grdItems"
        Me.grdItems.TabIndex = 1
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(6, 10)
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Text = "Od:"
        Me.lblFrom.TabIndex = 0
        '
        'dtFrom
        '
        Me.dtFrom.Location = New System.Drawing.Point(42, 6)
        Me.dtFrom.Size = New System.Drawing.Size(140, 22)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.TabIndex = 1
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(188, 10)
        Me.lblTo.AutoSize = True
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Text = "Do:"
        Me.lblTo.TabIndex = 2
        '
        'dtTo
        '
        Me.dtTo.Location = New System.Drawing.Point(224, 6)
        Me.dtTo.Size = New System.Drawing.Size(140, 22)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.TabIndex = 3
        '
        'cmbTip
        '
        Me.cmbTip.Location = New System.Drawing.Point(370, 6)
        Me.cmbTip.Size = New System.Drawing.Size(160, 22)
        Me.cmbTip.Name = "cmbTip"
        Me.cmbTip.TabIndex = 4
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(536, 6)
        Me.btnFind.Size = New System.Drawing.Size(80, 28)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Text = "Traži"
        Me.btnFind.TabIndex = 5
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.lblFrom)
        Me.panFind.Controls.Add(Me.dtFrom)
        Me.panFind.Controls.Add(Me.lblTo)
        Me.panFind.Controls.Add(Me.dtTo)
        Me.panFind.Controls.Add(Me.cmbTip)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(622, 34)
        Me.panFind.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(450, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.Text = "Rezerviraj"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(550, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Odustani"
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.grdItems)
        Me.pan1.Controls.Add(Me.panFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.TabIndex = 0
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(660, 44)
        Me.pan2.TabIndex = 2
        '
        'frm_REZ_FIND_FREE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(670, 450)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_REZ_FIND_FREE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Slobodni resursi"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbTip As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents panFind As System.Windows.Forms.Panel
End Class

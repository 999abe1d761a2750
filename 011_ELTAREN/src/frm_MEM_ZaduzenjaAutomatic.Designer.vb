<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_MEM_ZaduzenjaAutomatic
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
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.dtMonth = New System.Windows.Forms.DateTimePicker() With {.Format = System.Windows.Forms.DateTimePickerFormat.Custom, .CustomFormat = "MM.yyyy", .ShowUpDown = True}
        Me.lblValuta = New System.Windows.Forms.Label()
        Me.dtValuta = New System.Windows.Forms.DateTimePicker() With {.Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.btnListaClanarinaTip = New Infragistics.Win.Misc.UltraButton()
        Me.lblClanarinaTip = New System.Windows.Forms.Label()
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
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(6, 10)
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Text = "Mjesec:"
        Me.lblMonth.TabIndex = 0
        '
        'dtMonth
        '
        Me.dtMonth.Location = New System.Drawing.Point(67, 6)
        Me.dtMonth.Size = New System.Drawing.Size(100, 22)
        Me.dtMonth.Name = "dtMonth"
        Me.dtMonth.TabIndex = 1
        '
        'lblValuta
        '
        Me.lblValuta.Location = New System.Drawing.Point(173, 10)
        Me.lblValuta.AutoSize = True
        Me.lblValuta.Name = "lblValuta"
        Me.lblValuta.Text = "Valuta:"
        Me.lblValuta.TabIndex = 2
        '
        'dtValuta
        '
        Me.dtValuta.Location = New System.Drawing.Point(229, 6)
        Me.dtValuta.Size = New System.Drawing.Size(110, 22)
        Me.dtValuta.Name = "dtValuta"
        Me.dtValuta.TabIndex = 3
        '
        'btnListaClanarinaTip
        '
        Me.btnListaClanarinaTip.Location = New System.Drawing.Point(345, 6)
        Me.btnListaClanarinaTip.Size = New System.Drawing.Size(80, 28)
        Me.btnListaClanarinaTip.Name = "btnListaClanarinaTip"
        Me.btnListaClanarinaTip.Text = "Vrsta..."
        Me.btnListaClanarinaTip.TabIndex = 4
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Location = New System.Drawing.Point(431, 10)
        Me.lblClanarinaTip.AutoSize = True
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Text = "(sve vrste)"
        Me.lblClanarinaTip.TabIndex = 5
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(587, 6)
        Me.btnFind.Size = New System.Drawing.Size(80, 28)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Text = "Prikaži"
        Me.btnFind.TabIndex = 6
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.lblMonth)
        Me.panFind.Controls.Add(Me.dtMonth)
        Me.panFind.Controls.Add(Me.lblValuta)
        Me.panFind.Controls.Add(Me.dtValuta)
        Me.panFind.Controls.Add(Me.btnListaClanarinaTip)
        Me.panFind.Controls.Add(Me.lblClanarinaTip)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(673, 34)
        Me.panFind.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(490, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.Text = "Kreiraj"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(590, 8)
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
        Me.pan2.Size = New System.Drawing.Size(700, 44)
        Me.pan2.TabIndex = 2
        '
        'frm_MEM_ZaduzenjaAutomatic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(710, 450)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_MEM_ZaduzenjaAutomatic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Automatska zaduženja članarina"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents dtMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblValuta As System.Windows.Forms.Label
    Friend WithEvents dtValuta As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnListaClanarinaTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblClanarinaTip As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents panFind As System.Windows.Forms.Panel
End Class

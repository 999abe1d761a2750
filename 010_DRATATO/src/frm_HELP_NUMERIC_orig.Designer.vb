<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_HELP_NUMERIC_orig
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.numValue = New System.Windows.Forms.NumericUpDown()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(12, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(300, 20)
        '
        'numValue
        '
        Me.numValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.numValue.Location = New System.Drawing.Point(12, 32)
        Me.numValue.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numValue.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.numValue.Name = "numValue"
        Me.numValue.Size = New System.Drawing.Size(300, 29)
        Me.numValue.TabIndex = 0
        Me.numValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnChose
        '
        Me.btnChose.Location = New System.Drawing.Point(126, 72)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(90, 28)
        Me.btnChose.TabIndex = 1
        Me.btnChose.Text = "U redu"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(222, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Odustani"
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.numValue)
        Me.Controls.Add(Me.btnChose)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frm_HELP_NUMERIC_orig
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 110)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_HELP_NUMERIC_orig"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents numValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class

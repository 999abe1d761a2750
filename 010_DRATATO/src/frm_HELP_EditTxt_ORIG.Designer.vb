<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_HELP_EditTxt_ORIG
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
        Me.txtIMPUT = New System.Windows.Forms.TextBox()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(12, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(420, 20)
        '
        'txtIMPUT
        '
        Me.txtIMPUT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIMPUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtIMPUT.Location = New System.Drawing.Point(12, 32)
        Me.txtIMPUT.MaxLength = 500
        Me.txtIMPUT.Name = "txtIMPUT"
        Me.txtIMPUT.Size = New System.Drawing.Size(420, 26)
        Me.txtIMPUT.TabIndex = 0
        '
        'btnChose
        '
        Me.btnChose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChose.Location = New System.Drawing.Point(246, 70)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(90, 28)
        Me.btnChose.TabIndex = 1
        Me.btnChose.Text = "U redu"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(342, 70)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Odustani"
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.txtIMPUT)
        Me.Controls.Add(Me.btnChose)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        '
        'frm_HELP_EditTxt_ORIG
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 108)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_HELP_EditTxt_ORIG"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Public WithEvents txtIMPUT As System.Windows.Forms.TextBox
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class

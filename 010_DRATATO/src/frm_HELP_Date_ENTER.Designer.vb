<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_HELP_Date_ENTER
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
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(12, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(300, 34)
        '
        'dtDate
        '
        Me.dtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDate.Location = New System.Drawing.Point(12, 46)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(300, 29)
        Me.dtDate.TabIndex = 0
        '
        'btnChose
        '
        Me.btnChose.Location = New System.Drawing.Point(126, 86)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(90, 28)
        Me.btnChose.TabIndex = 1
        Me.btnChose.Text = "U redu"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(222, 86)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Odustani"
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.btnChose)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        '
        'frm_HELP_Date_ENTER
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 124)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_HELP_Date_ENTER"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class

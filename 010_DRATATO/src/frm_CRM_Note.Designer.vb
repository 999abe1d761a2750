<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CRM_Note
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblParent As System.Windows.Forms.Label
    Friend WithEvents txtSubject As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents dtNoteDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "BILJEŠKA", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 28}
        Me.lblParent = New System.Windows.Forms.Label() With {.Name = "lblParent", .Location = New System.Drawing.Point(10, 36), .Size = New System.Drawing.Size(560, 20)}
        Me.txtSubject = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtSubject", .Location = New System.Drawing.Point(10, 60), .Size = New System.Drawing.Size(400, 24), .MaxLength = 255}
        Me.dtNoteDate = New System.Windows.Forms.DateTimePicker() With {.Name = "dtNoteDate", .Location = New System.Drawing.Point(420, 60), .Size = New System.Drawing.Size(150, 24)}
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtDescription", .Location = New System.Drawing.Point(10, 90), .Size = New System.Drawing.Size(560, 200), .Multiline = True}
        Me.cbPrivate = New System.Windows.Forms.CheckBox() With {.Name = "cbPrivate", .Text = "Privatno", .Location = New System.Drawing.Point(10, 298), .Size = New System.Drawing.Size(120, 22)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnSave", .Text = "Spremi", .Location = New System.Drawing.Point(370, 296), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(474, 296), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblParent, Me.txtSubject, Me.dtNoteDate, Me.txtDescription, Me.cbPrivate, Me.btnSave, Me.btnClose, Me.lblTitle})
        Me.ClientSize = New System.Drawing.Size(580, 334)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frm_CRM_Note"
        Me.Text = "CRM"
    End Sub

End Class

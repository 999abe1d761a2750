<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_HELP_Print_SavePath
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
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.lblCopies = New System.Windows.Forms.Label()
        Me.neCopies = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cbSave = New System.Windows.Forms.CheckBox()
        Me.txtPath = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnPath = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCopies
        '
        Me.lblCopies.AutoSize = True
        Me.lblCopies.Location = New System.Drawing.Point(12, 18)
        Me.lblCopies.Text = "Broj ispisa svakog dokumenta (0 = bez ispisa):"
        '
        'neCopies
        '
        Me.neCopies.Location = New System.Drawing.Point(300, 14)
        Me.neCopies.MinValue = 0
        Me.neCopies.Name = "neCopies"
        Me.neCopies.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.neCopies.Size = New System.Drawing.Size(60, 22)
        Me.neCopies.TabIndex = 0
        '
        'cbSave
        '
        Me.cbSave.AutoSize = True
        Me.cbSave.Location = New System.Drawing.Point(12, 50)
        Me.cbSave.Name = "cbSave"
        Me.cbSave.TabIndex = 1
        Me.cbSave.Text = "Spremi dokumente (PDF) u mapu:"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(12, 76)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(310, 22)
        Me.txtPath.TabIndex = 2
        '
        'btnPath
        '
        Me.btnPath.Location = New System.Drawing.Point(326, 74)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Size = New System.Drawing.Size(34, 24)
        Me.btnPath.TabIndex = 3
        Me.btnPath.Text = "..."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(168, 114)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "Potvrdi"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(266, 114)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 5
        Me.btnCANCEL.Text = "Odustani"
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lblCopies)
        Me.pan1.Controls.Add(Me.neCopies)
        Me.pan1.Controls.Add(Me.cbSave)
        Me.pan1.Controls.Add(Me.txtPath)
        Me.pan1.Controls.Add(Me.btnPath)
        Me.pan1.Controls.Add(Me.btnOK)
        Me.pan1.Controls.Add(Me.btnCANCEL)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        '
        'frm_HELP_Print_SavePath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(372, 152)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_HELP_Print_SavePath"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ispis dokumenata"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblCopies As System.Windows.Forms.Label
    Friend WithEvents neCopies As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cbSave As System.Windows.Forms.CheckBox
    Friend WithEvents txtPath As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnPath As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
End Class

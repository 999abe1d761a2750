<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_EVIDENCIJE_VRSTE
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaziv = New System.Windows.Forms.Label()
        Me.txtPeriod = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtPeriod = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtNaziv.AutoSize = True
        Me.lbltxtNaziv.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtNaziv.Name = "lbltxtNaziv"
        Me.lbltxtNaziv.Text = "Naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(170, 10)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtPeriod.AutoSize = True
        Me.lbltxtPeriod.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtPeriod.Name = "lbltxtPeriod"
        Me.lbltxtPeriod.Text = "Period (dana)"
        Me.txtPeriod.Location = New System.Drawing.Point(170, 38)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(300, 22)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Size = New System.Drawing.Size(500, 70)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtNaziv)
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.lbltxtPeriod)
        Me.pan1.Controls.Add(Me.txtPeriod)
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(300, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.Text = "Snimi"
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(400, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Zatvori"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(500, 44)
        Me.pan2.Name = "pan2"
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(500, 114)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_EVIDENCIJE_VRSTE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vrsta evidencije"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaziv As System.Windows.Forms.Label
    Friend WithEvents txtPeriod As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtPeriod As System.Windows.Forms.Label
End Class

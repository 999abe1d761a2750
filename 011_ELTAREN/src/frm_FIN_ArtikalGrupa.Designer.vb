<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIN_ArtikalGrupa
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListNadGrupa = New Infragistics.Win.Misc.UltraButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSifraPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Text = "Naziv grupe:"
        '
        'txtNaziv
        '
        Me.txtNaziv.Location = New System.Drawing.Point(110, 12)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(260, 22)
        Me.txtNaziv.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Text = "Nadgrupa:"
        '
        'lblNadGrupa
        '
        Me.lblNadGrupa.Location = New System.Drawing.Point(110, 46)
        Me.lblNadGrupa.Name = "lblNadGrupa"
        Me.lblNadGrupa.Size = New System.Drawing.Size(220, 22)
        '
        'btnListNadGrupa
        '
        Me.btnListNadGrupa.Location = New System.Drawing.Point(336, 44)
        Me.btnListNadGrupa.Name = "btnListNadGrupa"
        Me.btnListNadGrupa.Size = New System.Drawing.Size(34, 24)
        Me.btnListNadGrupa.TabIndex = 1
        Me.btnListNadGrupa.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 82)
        Me.Label3.Text = "Prefiks šifre:"
        '
        'txtSifraPrefix
        '
        Me.txtSifraPrefix.Location = New System.Drawing.Point(110, 78)
        Me.txtSifraPrefix.Name = "txtSifraPrefix"
        Me.txtSifraPrefix.Size = New System.Drawing.Size(120, 22)
        Me.txtSifraPrefix.TabIndex = 2
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblNadGrupa)
        Me.pan1.Controls.Add(Me.btnListNadGrupa)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.txtSifraPrefix)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(180, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Spremi"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(280, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(384, 44)
        Me.pan2.TabIndex = 1
        '
        'frm_FIN_ArtikalGrupa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(384, 160)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_ArtikalGrupa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grupa artikala"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNadGrupa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSifraPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

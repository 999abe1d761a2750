<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ALATI_ChoseOption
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnFirme = New System.Windows.Forms.Button()
        Me.btnKontakti = New System.Windows.Forms.Button()
        Me.btnKampanje = New System.Windows.Forms.Button()
        Me.btnGrupe = New System.Windows.Forms.Button()
        Me.btnIzlaz = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(260, 40)
        Me.lblTitle.Text = "Odaberite primatelje"
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(21, 29, 41)
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.lblTitle)
        '
        'btnFirme
        '
        Me.btnFirme.Name = "btnFirme"
        Me.btnFirme.Location = New System.Drawing.Point(20, 52)
        Me.btnFirme.Size = New System.Drawing.Size(220, 32)
        Me.btnFirme.Text = "Firme"
        Me.Controls.Add(Me.btnFirme)
        '
        'btnKontakti
        '
        Me.btnKontakti.Name = "btnKontakti"
        Me.btnKontakti.Location = New System.Drawing.Point(20, 90)
        Me.btnKontakti.Size = New System.Drawing.Size(220, 32)
        Me.btnKontakti.Text = "Kontakti"
        Me.Controls.Add(Me.btnKontakti)
        '
        'btnKampanje
        '
        Me.btnKampanje.Name = "btnKampanje"
        Me.btnKampanje.Location = New System.Drawing.Point(20, 128)
        Me.btnKampanje.Size = New System.Drawing.Size(220, 32)
        Me.btnKampanje.Text = "Kampanje"
        Me.Controls.Add(Me.btnKampanje)
        '
        'btnGrupe
        '
        Me.btnGrupe.Name = "btnGrupe"
        Me.btnGrupe.Location = New System.Drawing.Point(20, 166)
        Me.btnGrupe.Size = New System.Drawing.Size(220, 32)
        Me.btnGrupe.Text = "Grupe"
        Me.Controls.Add(Me.btnGrupe)
        '
        'btnIzlaz
        '
        Me.btnIzlaz.Name = "btnIzlaz"
        Me.btnIzlaz.Location = New System.Drawing.Point(20, 214)
        Me.btnIzlaz.Size = New System.Drawing.Size(220, 32)
        Me.btnIzlaz.Text = "Izlaz"
        Me.Controls.Add(Me.btnIzlaz)
        '
        'frm_ALATI_ChoseOption
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 262)
        Me.KeyPreview = True
        Me.Name = "frm_ALATI_ChoseOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Odabir"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnFirme As System.Windows.Forms.Button
    Friend WithEvents btnKontakti As System.Windows.Forms.Button
    Friend WithEvents btnKampanje As System.Windows.Forms.Button
    Friend WithEvents btnGrupe As System.Windows.Forms.Button
    Friend WithEvents btnIzlaz As System.Windows.Forms.Button
End Class

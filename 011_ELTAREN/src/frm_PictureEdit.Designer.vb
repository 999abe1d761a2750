<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_PictureEdit
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnOpen = New Infragistics.Win.Misc.UltraButton()
        Me.btnPaste = New Infragistics.Win.Misc.UltraButton()
        Me.btnClear = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        Me.pbImage.BackColor = System.Drawing.Color.White
        Me.pbImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbImage.Name = "pbImage"
        Me.pbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan1.Height = 44
        Me.btnOpen.Location = New System.Drawing.Point(8, 7)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(90, 30)
        Me.btnOpen.Text = "Otvori"
        Me.btnPaste.Location = New System.Drawing.Point(104, 7)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(90, 30)
        Me.btnPaste.Text = "Zalijepi"
        Me.btnClear.Location = New System.Drawing.Point(200, 7)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 30)
        Me.btnClear.Text = "Obriši"
        Me.btnSave.Location = New System.Drawing.Point(320, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.Text = "Spremi"
        Me.btnCancel.Location = New System.Drawing.Point(416, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.Text = "Odustani"
        Me.pan1.Controls.Add(Me.btnOpen)
        Me.pan1.Controls.Add(Me.btnPaste)
        Me.pan1.Controls.Add(Me.btnClear)
        Me.pan1.Controls.Add(Me.btnSave)
        Me.pan1.Controls.Add(Me.btnCancel)
        Me.ClientSize = New System.Drawing.Size(640, 520)
        Me.Controls.Add(Me.pbImage)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.Name = "frm_PictureEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Slika"
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPaste As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class

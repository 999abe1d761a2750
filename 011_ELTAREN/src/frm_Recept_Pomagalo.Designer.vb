<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_Recept_Pomagalo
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
        Me.txtSifra = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtSifra = New System.Windows.Forms.Label()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaziv = New System.Windows.Forms.Label()
        Me.txtVPC = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtVPC = New System.Windows.Forms.Label()
        Me.txtMPC = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtMPC = New System.Windows.Forms.Label()
        Me.cmbPorez = New System.Windows.Forms.ComboBox()
        Me.lblcmbPorez = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.lblchkActive = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtSifra.AutoSize = True
        Me.lbltxtSifra.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtSifra.Name = "lbltxtSifra"
        Me.lbltxtSifra.Text = "Šifra"
        Me.txtSifra.Location = New System.Drawing.Point(170, 10)
        Me.txtSifra.Name = "txtSifra"
        Me.txtSifra.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtNaziv.AutoSize = True
        Me.lbltxtNaziv.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtNaziv.Name = "lbltxtNaziv"
        Me.lbltxtNaziv.Text = "Naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(170, 38)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtVPC.AutoSize = True
        Me.lbltxtVPC.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtVPC.Name = "lbltxtVPC"
        Me.lbltxtVPC.Text = "Cijena VPC"
        Me.txtVPC.Location = New System.Drawing.Point(170, 66)
        Me.txtVPC.Name = "txtVPC"
        Me.txtVPC.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtMPC.AutoSize = True
        Me.lbltxtMPC.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtMPC.Name = "lbltxtMPC"
        Me.lbltxtMPC.Text = "Cijena MPC"
        Me.txtMPC.Location = New System.Drawing.Point(170, 94)
        Me.txtMPC.Name = "txtMPC"
        Me.txtMPC.Size = New System.Drawing.Size(300, 22)
        Me.lblcmbPorez.AutoSize = True
        Me.lblcmbPorez.Location = New System.Drawing.Point(10, 125)
        Me.lblcmbPorez.Name = "lblcmbPorez"
        Me.lblcmbPorez.Text = "Porez"
        Me.cmbPorez.Location = New System.Drawing.Point(170, 122)
        Me.cmbPorez.Name = "cmbPorez"
        Me.cmbPorez.Size = New System.Drawing.Size(300, 22)
        Me.cmbPorez.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblchkActive.AutoSize = True
        Me.lblchkActive.Location = New System.Drawing.Point(10, 153)
        Me.lblchkActive.Name = "lblchkActive"
        Me.lblchkActive.Text = "Aktivno"
        Me.chkActive.Location = New System.Drawing.Point(170, 150)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(300, 22)
        Me.chkActive.Text = ""
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Size = New System.Drawing.Size(500, 182)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtSifra)
        Me.pan1.Controls.Add(Me.txtSifra)
        Me.pan1.Controls.Add(Me.lbltxtNaziv)
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.lbltxtVPC)
        Me.pan1.Controls.Add(Me.txtVPC)
        Me.pan1.Controls.Add(Me.lbltxtMPC)
        Me.pan1.Controls.Add(Me.txtMPC)
        Me.pan1.Controls.Add(Me.lblcmbPorez)
        Me.pan1.Controls.Add(Me.cmbPorez)
        Me.pan1.Controls.Add(Me.lblchkActive)
        Me.pan1.Controls.Add(Me.chkActive)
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
        Me.ClientSize = New System.Drawing.Size(500, 226)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_Recept_Pomagalo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pomagalo"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtSifra As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtSifra As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaziv As System.Windows.Forms.Label
    Friend WithEvents txtVPC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtVPC As System.Windows.Forms.Label
    Friend WithEvents txtMPC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtMPC As System.Windows.Forms.Label
    Friend WithEvents cmbPorez As System.Windows.Forms.ComboBox
    Friend WithEvents lblcmbPorez As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblchkActive As System.Windows.Forms.Label
End Class

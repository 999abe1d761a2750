<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_BillSpecification
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNaziv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIspis = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMultiOpis = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkURA = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkIRA = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkTax0 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbNU = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbTax = New System.Windows.Forms.ComboBox()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtNaziv, Me.Label2, Me.txtIspis, Me.Label3, Me.txtMultiOpis, Me.Label4, Me.chkURA, Me.Label5, Me.chkIRA, Me.Label6, Me.chkActive, Me.Label7, Me.chkTax0, Me.Label8, Me.cmbNU, Me.Label9, Me.cmbTax})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.Label1.Location = New System.Drawing.Point(10, 13) : Me.Label1.Size = New System.Drawing.Size(130, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Naziv:"
        Me.txtNaziv.Location = New System.Drawing.Point(146, 10) : Me.txtNaziv.Size = New System.Drawing.Size(260, 20) : Me.txtNaziv.Name = "txtNaziv"
        Me.Label2.Location = New System.Drawing.Point(10, 39) : Me.Label2.Size = New System.Drawing.Size(130, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Ispis:"
        Me.txtIspis.Location = New System.Drawing.Point(146, 36) : Me.txtIspis.Size = New System.Drawing.Size(260, 20) : Me.txtIspis.Name = "txtIspis"
        Me.Label3.Location = New System.Drawing.Point(10, 65) : Me.Label3.Size = New System.Drawing.Size(130, 18) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Zadani opis:"
        Me.txtMultiOpis.Multiline = True
        Me.txtMultiOpis.Location = New System.Drawing.Point(146, 62) : Me.txtMultiOpis.Size = New System.Drawing.Size(260, 60) : Me.txtMultiOpis.Name = "txtMultiOpis"
        Me.Label4.Location = New System.Drawing.Point(10, 131) : Me.Label4.Size = New System.Drawing.Size(130, 18) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Ulazni računi:"
        Me.chkURA.Location = New System.Drawing.Point(146, 128) : Me.chkURA.Size = New System.Drawing.Size(60, 20) : Me.chkURA.Name = "chkURA" : Me.chkURA.Text = ""
        Me.Label5.Location = New System.Drawing.Point(10, 157) : Me.Label5.Size = New System.Drawing.Size(130, 18) : Me.Label5.Name = "Label5" : Me.Label5.Text = "Izlazni računi:"
        Me.chkIRA.Location = New System.Drawing.Point(146, 154) : Me.chkIRA.Size = New System.Drawing.Size(60, 20) : Me.chkIRA.Name = "chkIRA" : Me.chkIRA.Text = ""
        Me.Label6.Location = New System.Drawing.Point(10, 183) : Me.Label6.Size = New System.Drawing.Size(130, 18) : Me.Label6.Name = "Label6" : Me.Label6.Text = "Aktivna:"
        Me.chkActive.Location = New System.Drawing.Point(146, 180) : Me.chkActive.Size = New System.Drawing.Size(60, 20) : Me.chkActive.Name = "chkActive" : Me.chkActive.Text = ""
        Me.Label7.Location = New System.Drawing.Point(10, 209) : Me.Label7.Size = New System.Drawing.Size(130, 18) : Me.Label7.Name = "Label7" : Me.Label7.Text = "Provjera poreza 0:"
        Me.chkTax0.Location = New System.Drawing.Point(146, 206) : Me.chkTax0.Size = New System.Drawing.Size(60, 20) : Me.chkTax0.Name = "chkTax0" : Me.chkTax0.Text = ""
        Me.Label8.Location = New System.Drawing.Point(10, 235) : Me.Label8.Size = New System.Drawing.Size(130, 18) : Me.Label8.Name = "Label8" : Me.Label8.Text = "Naplatni uređaj:"
        Me.cmbNU.Location = New System.Drawing.Point(146, 232) : Me.cmbNU.Size = New System.Drawing.Size(200, 20) : Me.cmbNU.Name = "cmbNU"
        Me.Label9.Location = New System.Drawing.Point(10, 261) : Me.Label9.Size = New System.Drawing.Size(130, 18) : Me.Label9.Name = "Label9" : Me.Label9.Text = "Porez:"
        Me.cmbTax.Location = New System.Drawing.Point(146, 258) : Me.cmbTax.Size = New System.Drawing.Size(200, 20) : Me.cmbTax.Name = "cmbTax"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(440, 44) : Me.pan2.Name = "pan2"
        Me.btnSave.Location = New System.Drawing.Point(242, 8) : Me.btnSave.Size = New System.Drawing.Size(88, 28) : Me.btnSave.Name = "btnSave" : Me.btnSave.Text = "Spremi"
        Me.btnClose.Location = New System.Drawing.Point(336, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(440, 344)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_BillSpecification"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Specifikacija računa"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIspis As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMultiOpis As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkURA As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkIRA As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkTax0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbNU As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbTax As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

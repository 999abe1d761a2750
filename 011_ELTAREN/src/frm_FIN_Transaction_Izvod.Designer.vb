<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_Transaction_Izvod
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
        Me.lblIzvod = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkUplata = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNaziv = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRacun = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIznos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtValuta = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtModelZad = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtModelOdob = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.grdZatvaranja = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIzvod, Me.lblCompany, Me.Label1, Me.chkUplata, Me.Label2, Me.txtNaziv, Me.Label3, Me.txtRacun, Me.Label4, Me.txtIznos, Me.Label5, Me.dtValuta, Me.Label6, Me.txtModelZad, Me.Label7, Me.txtModelOdob, Me.Label8, Me.txtOpis})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top : Me.pan1.Size = New System.Drawing.Size(590, 265)
        Me.pan1.Name = "pan1"
        Me.lblIzvod.Location = New System.Drawing.Point(10, 8) : Me.lblIzvod.Size = New System.Drawing.Size(560, 18) : Me.lblIzvod.Name = "lblIzvod"
        Me.lblCompany.Location = New System.Drawing.Point(10, 28) : Me.lblCompany.Size = New System.Drawing.Size(560, 18) : Me.lblCompany.Name = "lblCompany"
        Me.Label1.Location = New System.Drawing.Point(10, 55) : Me.Label1.Size = New System.Drawing.Size(130, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Uplata:"
        Me.chkUplata.Location = New System.Drawing.Point(146, 52) : Me.chkUplata.Size = New System.Drawing.Size(140, 20) : Me.chkUplata.Name = "chkUplata" : Me.chkUplata.Text = ""
        Me.Label2.Location = New System.Drawing.Point(10, 81) : Me.Label2.Size = New System.Drawing.Size(130, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Naziv platitelja:"
        Me.txtNaziv.Location = New System.Drawing.Point(146, 78) : Me.txtNaziv.Size = New System.Drawing.Size(300, 20) : Me.txtNaziv.Name = "txtNaziv"
        Me.Label3.Location = New System.Drawing.Point(10, 107) : Me.Label3.Size = New System.Drawing.Size(130, 18) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Račun platitelja:"
        Me.txtRacun.Location = New System.Drawing.Point(146, 104) : Me.txtRacun.Size = New System.Drawing.Size(300, 20) : Me.txtRacun.Name = "txtRacun"
        Me.Label4.Location = New System.Drawing.Point(10, 133) : Me.Label4.Size = New System.Drawing.Size(130, 18) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Iznos:"
        Me.txtIznos.Location = New System.Drawing.Point(146, 130) : Me.txtIznos.Size = New System.Drawing.Size(140, 20) : Me.txtIznos.Name = "txtIznos"
        Me.Label5.Location = New System.Drawing.Point(10, 159) : Me.Label5.Size = New System.Drawing.Size(130, 18) : Me.Label5.Name = "Label5" : Me.Label5.Text = "Datum valute:"
        Me.dtValuta.Location = New System.Drawing.Point(146, 156) : Me.dtValuta.Size = New System.Drawing.Size(140, 20) : Me.dtValuta.Name = "dtValuta"
        Me.dtValuta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label6.Location = New System.Drawing.Point(10, 185) : Me.Label6.Size = New System.Drawing.Size(130, 18) : Me.Label6.Name = "Label6" : Me.Label6.Text = "Model zaduženja:"
        Me.txtModelZad.Location = New System.Drawing.Point(146, 182) : Me.txtModelZad.Size = New System.Drawing.Size(300, 20) : Me.txtModelZad.Name = "txtModelZad"
        Me.Label7.Location = New System.Drawing.Point(10, 211) : Me.Label7.Size = New System.Drawing.Size(130, 18) : Me.Label7.Name = "Label7" : Me.Label7.Text = "Model odobrenja:"
        Me.txtModelOdob.Location = New System.Drawing.Point(146, 208) : Me.txtModelOdob.Size = New System.Drawing.Size(300, 20) : Me.txtModelOdob.Name = "txtModelOdob"
        Me.Label8.Location = New System.Drawing.Point(10, 237) : Me.Label8.Size = New System.Drawing.Size(130, 18) : Me.Label8.Name = "Label8" : Me.Label8.Text = "Opis:"
        Me.txtOpis.Location = New System.Drawing.Point(146, 234) : Me.txtOpis.Size = New System.Drawing.Size(300, 20) : Me.txtOpis.Name = "txtOpis"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnDelete, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(590, 44) : Me.pan2.Name = "pan2"
        Me.btnSave.Location = New System.Drawing.Point(300, 8) : Me.btnSave.Size = New System.Drawing.Size(88, 28) : Me.btnSave.Name = "btnSave" : Me.btnSave.Text = "Spremi"
        Me.btnDelete.Location = New System.Drawing.Point(394, 8) : Me.btnDelete.Size = New System.Drawing.Size(88, 28) : Me.btnDelete.Name = "btnDelete" : Me.btnDelete.Text = "Briši"
        Me.btnClose.Location = New System.Drawing.Point(488, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.grdZatvaranja.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdZatvaranja.Name = "grdZatvaranja"
        Me.ClientSize = New System.Drawing.Size(590, 460)
        Me.Controls.Add(Me.grdZatvaranja)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_Transaction_Izvod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transakcija (izvod)"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblIzvod As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUplata As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRacun As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtIznos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtValuta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtModelZad As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtModelOdob As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdZatvaranja As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

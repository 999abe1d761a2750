<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_UlazniRacinStavka_ITEM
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
        Me.lblArtikal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTaxUskl = New System.Windows.Forms.TextBox()
        Me.btnArtikal = New Infragistics.Win.Misc.UltraButton()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblArtikal, Me.Label2, Me.txtOpis, Me.Label3, Me.txtCount, Me.Label4, Me.txtPrice, Me.Label5, Me.txtDiscount, Me.Label6, Me.txtTax, Me.Label7, Me.txtTaxUskl, Me.btnArtikal, Me.lblTotal})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.Label1.Location = New System.Drawing.Point(10, 13) : Me.Label1.Size = New System.Drawing.Size(120, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Artikal:"
        Me.lblArtikal.Location = New System.Drawing.Point(136, 10) : Me.lblArtikal.Size = New System.Drawing.Size(250, 20) : Me.lblArtikal.Name = "lblArtikal"
        Me.Label2.Location = New System.Drawing.Point(10, 39) : Me.Label2.Size = New System.Drawing.Size(120, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Opis:"
        Me.txtOpis.Location = New System.Drawing.Point(136, 36) : Me.txtOpis.Size = New System.Drawing.Size(250, 20) : Me.txtOpis.Name = "txtOpis"
        Me.Label3.Location = New System.Drawing.Point(10, 65) : Me.Label3.Size = New System.Drawing.Size(120, 18) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Količina:"
        Me.txtCount.Location = New System.Drawing.Point(136, 62) : Me.txtCount.Size = New System.Drawing.Size(110, 20) : Me.txtCount.Name = "txtCount"
        Me.Label4.Location = New System.Drawing.Point(10, 91) : Me.Label4.Size = New System.Drawing.Size(120, 18) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Cijena:"
        Me.txtPrice.Location = New System.Drawing.Point(136, 88) : Me.txtPrice.Size = New System.Drawing.Size(110, 20) : Me.txtPrice.Name = "txtPrice"
        Me.Label5.Location = New System.Drawing.Point(10, 117) : Me.Label5.Size = New System.Drawing.Size(120, 18) : Me.Label5.Name = "Label5" : Me.Label5.Text = "Rabat %:"
        Me.txtDiscount.Location = New System.Drawing.Point(136, 114) : Me.txtDiscount.Size = New System.Drawing.Size(110, 20) : Me.txtDiscount.Name = "txtDiscount"
        Me.Label6.Location = New System.Drawing.Point(10, 143) : Me.Label6.Size = New System.Drawing.Size(120, 18) : Me.Label6.Name = "Label6" : Me.Label6.Text = "Porez %:"
        Me.txtTax.Location = New System.Drawing.Point(136, 140) : Me.txtTax.Size = New System.Drawing.Size(110, 20) : Me.txtTax.Name = "txtTax"
        Me.Label7.Location = New System.Drawing.Point(10, 169) : Me.Label7.Size = New System.Drawing.Size(120, 18) : Me.Label7.Name = "Label7" : Me.Label7.Text = "Usklađenje poreza:"
        Me.txtTaxUskl.Location = New System.Drawing.Point(136, 166) : Me.txtTaxUskl.Size = New System.Drawing.Size(110, 20) : Me.txtTaxUskl.Name = "txtTaxUskl"
        Me.btnArtikal.Location = New System.Drawing.Point(392, 8) : Me.btnArtikal.Size = New System.Drawing.Size(34, 24) : Me.btnArtikal.Name = "btnArtikal" : Me.btnArtikal.Text = "..."
        Me.lblTotal.Location = New System.Drawing.Point(10, 196) : Me.lblTotal.Size = New System.Drawing.Size(380, 18) : Me.lblTotal.Name = "lblTotal"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(440, 44) : Me.pan2.Name = "pan2"
        Me.btnSave.Location = New System.Drawing.Point(240, 8) : Me.btnSave.Size = New System.Drawing.Size(88, 28) : Me.btnSave.Name = "btnSave" : Me.btnSave.Text = "Spremi"
        Me.btnClose.Location = New System.Drawing.Point(334, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(440, 270)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_UlazniRacinStavka_ITEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stavka ulaznog računa"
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
    Friend WithEvents lblArtikal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTaxUskl As System.Windows.Forms.TextBox
    Friend WithEvents btnArtikal As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_MJESTO_TROSKA
    Inherits frm_ITEM_NAZIV

    Private Sub InitializeComponentMT()
        Me.lblSifra = New System.Windows.Forms.Label()
        Me.txtSifra = New System.Windows.Forms.TextBox()
        Me.txtOznaka = New System.Windows.Forms.TextBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.chkProfitni = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.lblSifra.Location = New System.Drawing.Point(10, 50)
        Me.lblSifra.Name = "lblSifra"
        Me.lblSifra.Size = New System.Drawing.Size(100, 22)
        Me.lblSifra.Text = "Šifra:"
        Me.txtSifra.Location = New System.Drawing.Point(115, 47)
        Me.txtSifra.Name = "txtSifra"
        Me.txtSifra.Size = New System.Drawing.Size(140, 24)
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Oznaka PP:", .Location = New System.Drawing.Point(10, 82), .Size = New System.Drawing.Size(100, 22)})
        Me.txtOznaka.Location = New System.Drawing.Point(115, 79)
        Me.txtOznaka.Name = "txtOznaka"
        Me.txtOznaka.Size = New System.Drawing.Size(140, 24)
        Me.chkActive.Location = New System.Drawing.Point(115, 110)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(200, 22)
        Me.chkActive.Text = "Aktivno"
        Me.chkProfitni.Location = New System.Drawing.Point(115, 134)
        Me.chkProfitni.Name = "chkProfitni"
        Me.chkProfitni.Size = New System.Drawing.Size(200, 22)
        Me.chkProfitni.Text = "Profitni centar"
        Me.ClientSize = New System.Drawing.Size(442, 204)
        ' The card's buttons go below its fields, as their bottom anchor would put them (Mono leaves them where the name card had them).
        Me.btnSave.Top = 164
        Me.btnClose.Top = 164
        Me.Controls.Add(Me.lblSifra)
        Me.Controls.Add(Me.txtSifra)
        Me.Controls.Add(Me.txtOznaka)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.chkProfitni)
        Me.Name = "frm_MJESTO_TROSKA"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblSifra As System.Windows.Forms.Label
    Friend WithEvents txtSifra As System.Windows.Forms.TextBox
    Friend WithEvents txtOznaka As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkProfitni As System.Windows.Forms.CheckBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ITEM_NAZIV_OPIS
    Inherits frm_ITEM_NAZIV

    Private Sub InitializeComponentOpis()
        Me.lblOpis = New System.Windows.Forms.Label()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.lblOpis.Location = New System.Drawing.Point(10, 50)
        Me.lblOpis.Name = "lblOpis"
        Me.lblOpis.Size = New System.Drawing.Size(100, 22)
        Me.lblOpis.Text = "Opis:"
        Me.txtOpis.Location = New System.Drawing.Point(115, 47)
        Me.txtOpis.Multiline = True
        Me.txtOpis.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(315, 150)
        Me.ClientSize = New System.Drawing.Size(442, 250)
        Me.Controls.Add(Me.lblOpis)
        Me.Controls.Add(Me.txtOpis)
        Me.Name = "frm_ITEM_NAZIV_OPIS"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
End Class

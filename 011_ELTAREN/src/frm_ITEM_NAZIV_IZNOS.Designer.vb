<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ITEM_NAZIV_IZNOS
    Inherits frm_ITEM_NAZIV

    Private Sub InitializeComponentIznos()
        Me.lblIznos = New System.Windows.Forms.Label()
        Me.neIznos = New System.Windows.Forms.NumericUpDown()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.lblIznos.Location = New System.Drawing.Point(10, 50)
        Me.lblIznos.Name = "lblIznos"
        Me.lblIznos.Size = New System.Drawing.Size(100, 22)
        Me.lblIznos.Text = "Iznos:"
        Me.neIznos.DecimalPlaces = 2
        Me.neIznos.Maximum = 100000000
        Me.neIznos.Location = New System.Drawing.Point(115, 47)
        Me.neIznos.Name = "neIznos"
        Me.neIznos.Size = New System.Drawing.Size(140, 24)
        Me.chkActive.Location = New System.Drawing.Point(115, 78)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(200, 22)
        Me.chkActive.Text = "Aktivno"
        Me.ClientSize = New System.Drawing.Size(442, 148)
        Me.Controls.Add(Me.lblIznos)
        Me.Controls.Add(Me.neIznos)
        Me.Controls.Add(Me.chkActive)
        Me.Name = "frm_ITEM_NAZIV_IZNOS"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblIznos As System.Windows.Forms.Label
    Friend WithEvents neIznos As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class

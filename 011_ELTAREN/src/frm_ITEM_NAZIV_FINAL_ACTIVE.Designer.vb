<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ITEM_NAZIV_FINAL_ACTIVE
    Inherits frm_ITEM_NAZIV

    Private Sub InitializeComponentFinal()
        Me.chkFinal = New System.Windows.Forms.CheckBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.chkFinal.Location = New System.Drawing.Point(115, 46)
        Me.chkFinal.Name = "chkFinal"
        Me.chkFinal.Size = New System.Drawing.Size(200, 22)
        Me.chkFinal.Text = "Završno"
        Me.chkActive.Location = New System.Drawing.Point(115, 72)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(200, 22)
        Me.chkActive.Text = "Aktivno"
        Me.ClientSize = New System.Drawing.Size(442, 142)
        Me.Controls.Add(Me.chkFinal)
        Me.Controls.Add(Me.chkActive)
        Me.Name = "frm_ITEM_NAZIV_FINAL_ACTIVE"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents chkFinal As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class

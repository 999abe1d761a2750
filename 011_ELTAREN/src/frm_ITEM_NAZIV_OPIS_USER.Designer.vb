<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ITEM_NAZIV_OPIS_USER
    Inherits frm_ITEM_NAZIV_OPIS

    Private Sub InitializeComponentUser()
        Me.chkUser = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.chkUser.Location = New System.Drawing.Point(115, 203)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.Size = New System.Drawing.Size(315, 22)
        Me.chkUser.Text = "Samo za mene"
        Me.ClientSize = New System.Drawing.Size(442, 272)
        Me.Controls.Add(Me.chkUser)
        Me.Name = "frm_ITEM_NAZIV_OPIS_USER"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents chkUser As System.Windows.Forms.CheckBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ALATI_Group_MPC_CHNGE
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
        Me.lblGrupa = New System.Windows.Forms.Label()
        Me.btnGrupa = New System.Windows.Forms.Button()
        Me.nePercent = New System.Windows.Forms.NumericUpDown()
        Me.neDecimals = New System.Windows.Forms.NumericUpDown()
        Me.btnChange = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Grupa artikala:", .Location = New System.Drawing.Point(10, 15), .Size = New System.Drawing.Size(130, 22)})
        Me.lblGrupa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGrupa.Location = New System.Drawing.Point(145, 12)
        Me.lblGrupa.Name = "lblGrupa"
        Me.lblGrupa.Size = New System.Drawing.Size(245, 24)
        Me.btnGrupa.Location = New System.Drawing.Point(396, 11)
        Me.btnGrupa.Name = "btnGrupa"
        Me.btnGrupa.Size = New System.Drawing.Size(34, 26)
        Me.btnGrupa.Text = "..."
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Promjena MPC (%):", .Location = New System.Drawing.Point(10, 50), .Size = New System.Drawing.Size(130, 22)})
        Me.nePercent.DecimalPlaces = 2
        Me.nePercent.Minimum = -99
        Me.nePercent.Maximum = 1000
        Me.nePercent.Location = New System.Drawing.Point(145, 47)
        Me.nePercent.Name = "nePercent"
        Me.nePercent.Size = New System.Drawing.Size(110, 24)
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Decimale:", .Location = New System.Drawing.Point(10, 82), .Size = New System.Drawing.Size(130, 22)})
        Me.neDecimals.Maximum = 4
        Me.neDecimals.Value = 2
        Me.neDecimals.Location = New System.Drawing.Point(145, 79)
        Me.neDecimals.Name = "neDecimals"
        Me.neDecimals.Size = New System.Drawing.Size(60, 24)
        Me.btnChange.Location = New System.Drawing.Point(230, 118)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(96, 30)
        Me.btnChange.Text = "Promijeni"
        Me.btnClose.Location = New System.Drawing.Point(334, 118)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(442, 160)
        Me.Controls.Add(Me.lblGrupa)
        Me.Controls.Add(Me.btnGrupa)
        Me.Controls.Add(Me.nePercent)
        Me.Controls.Add(Me.neDecimals)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ALATI_Group_MPC_CHNGE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grupna promjena MPC"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblGrupa As System.Windows.Forms.Label
    Friend WithEvents btnGrupa As System.Windows.Forms.Button
    Friend WithEvents nePercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents neDecimals As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnChange As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

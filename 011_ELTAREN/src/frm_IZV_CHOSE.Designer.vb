Partial Class frm_IZV_CHOSE
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnVeleprodaja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMaloprodaja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.btnVeleprodaja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnVeleprodaja", .Text = "Izvještaji - veleprodaja", .Location = New System.Drawing.Point(20, 20), .Size = New System.Drawing.Size(260, 40), .TabIndex = 0}
        Me.btnMaloprodaja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMaloprodaja", .Text = "Izvještaji - maloprodaja", .Location = New System.Drawing.Point(20, 70), .Size = New System.Drawing.Size(260, 40), .TabIndex = 1}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(20, 130), .Size = New System.Drawing.Size(260, 34), .TabIndex = 2}
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnVeleprodaja, Me.btnMaloprodaja, Me.btnClose})
        Me.Controls.Add(Me.pan1)
        Me.ClientSize = New System.Drawing.Size(300, 184)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izvještaji"
        Me.Name = "frm_IZV_CHOSE"
    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_MEM_CLANSKE_NALJEPNICE
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblText = New System.Windows.Forms.Label With {.Name = "lblText", .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .BackColor = System.Drawing.Color.White, .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(380, 110)}
        Me.lblCopies = New System.Windows.Forms.Label With {.Name = "lblCopies", .Text = "Broj naljepnica:", .Location = New System.Drawing.Point(10, 133), .Size = New System.Drawing.Size(110, 22)}
        Me.neCopies = New System.Windows.Forms.NumericUpDown With {.Name = "neCopies", .Minimum = 1D, .Maximum = 24D, .Value = 1D, .Location = New System.Drawing.Point(122, 130), .Size = New System.Drawing.Size(60, 24)}
        Me.lblSkip = New System.Windows.Forms.Label With {.Name = "lblSkip", .Text = "Preskoči:", .Location = New System.Drawing.Point(200, 133), .Size = New System.Drawing.Size(70, 22)}
        Me.neSkip = New System.Windows.Forms.NumericUpDown With {.Name = "neSkip", .Maximum = 23D, .Location = New System.Drawing.Point(272, 130), .Size = New System.Drawing.Size(60, 24)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton With {.Name = "btnPrint", .Text = "Ispis", .Location = New System.Drawing.Point(190, 170), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(294, 170), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblText, Me.lblCopies, Me.neCopies, Me.lblSkip, Me.neSkip, Me.btnPrint, Me.btnClose})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 212)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_MEM_CLANSKE_NALJEPNICE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ispis članske naljepnice"
    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblCopies As System.Windows.Forms.Label
    Friend WithEvents neCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSkip As System.Windows.Forms.Label
    Friend WithEvents neSkip As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

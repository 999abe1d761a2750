<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_PP_BILL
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
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label() With {.Text = "Osnovica:", .Location = New System.Drawing.Point(12, 14), .Size = New System.Drawing.Size(90, 20)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Text = "Postotak (%):", .Location = New System.Drawing.Point(12, 44), .Size = New System.Drawing.Size(90, 20)}
        Me.Label3 = New System.Windows.Forms.Label() With {.Text = "Iznos:", .Location = New System.Drawing.Point(12, 74), .Size = New System.Drawing.Size(90, 20)}
        Me.neOsnovica = New System.Windows.Forms.NumericUpDown() With {.Name = "neOsnovica", .Location = New System.Drawing.Point(110, 12), .Size = New System.Drawing.Size(130, 20), .DecimalPlaces = 2, .Maximum = 999999999D}
        Me.nePostotak = New System.Windows.Forms.NumericUpDown() With {.Name = "nePostotak", .Location = New System.Drawing.Point(110, 42), .Size = New System.Drawing.Size(130, 20), .DecimalPlaces = 2, .Maximum = 1000D}
        Me.lblIznos = New System.Windows.Forms.Label() With {.Name = "lblIznos", .Location = New System.Drawing.Point(110, 74), .Size = New System.Drawing.Size(130, 20)}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "U redu", .Location = New System.Drawing.Point(90, 110), .Size = New System.Drawing.Size(75, 26)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Odustani", .Location = New System.Drawing.Point(170, 110), .Size = New System.Drawing.Size(75, 26)}
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.neOsnovica, Me.nePostotak, Me.lblIznos, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(260, 150)
        Me.Controls.Add(Me.pan1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frm_FIN_PP_BILL"
        Me.Text = "Posebni porez"
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents neOsnovica As System.Windows.Forms.NumericUpDown
    Friend WithEvents nePostotak As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIznos As System.Windows.Forms.Label
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_BillList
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
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 40}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Računi", .Location = New System.Drawing.Point(10, 8), .Size = New System.Drawing.Size(300, 24)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(520, 7), .Size = New System.Drawing.Size(75, 26)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.btnClose})
        Me.ClientSize = New System.Drawing.Size(600, 350)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Name = "frm_FIN_BillList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Računi"
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_OfferList_Administration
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
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 44}
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Text = "Ponude", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(160, 24)}
        Me.txtSearch = New System.Windows.Forms.TextBox() With {.Name = "txtSearch", .Location = New System.Drawing.Point(180, 12), .Size = New System.Drawing.Size(220, 20)}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Traži", .Location = New System.Drawing.Point(406, 9), .Size = New System.Drawing.Size(75, 26)}
        Me.lblResult = New System.Windows.Forms.Label() With {.Name = "lblResult", .Location = New System.Drawing.Point(490, 14), .Size = New System.Drawing.Size(80, 20)}
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 40}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(10, 7), .Size = New System.Drawing.Size(80, 26)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(96, 7), .Size = New System.Drawing.Size(80, 26)}
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.txtSearch, Me.btnFind, Me.lblResult})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnClose})
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.Name = "frm_FIN_OfferList_Administration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ponude"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

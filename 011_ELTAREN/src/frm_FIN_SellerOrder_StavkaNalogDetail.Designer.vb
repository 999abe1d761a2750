<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_SellerOrder_StavkaNalogDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnOpen = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top : Me.pan1.Size = New System.Drawing.Size(700, 36)
        Me.pan1.Name = "pan1"
        Me.lblTitle.Location = New System.Drawing.Point(10, 8) : Me.lblTitle.Size = New System.Drawing.Size(670, 18) : Me.lblTitle.Name = "lblTitle"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOpen, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(700, 44) : Me.pan2.Name = "pan2"
        Me.btnOpen.Location = New System.Drawing.Point(10, 8) : Me.btnOpen.Size = New System.Drawing.Size(96, 28) : Me.btnOpen.Name = "btnOpen" : Me.btnOpen.Text = "Otvori"
        Me.btnClose.Location = New System.Drawing.Point(112, 8) : Me.btnClose.Size = New System.Drawing.Size(96, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdItems.Name = "grdItems"
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_SellerOrder_StavkaNalogDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stavka naloga - servisni nalozi"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

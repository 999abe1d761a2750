<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_CRM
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabBills = New System.Windows.Forms.TabPage()
        Me.tabOffers = New System.Windows.Forms.TabPage()
        Me.tabOrders = New System.Windows.Forms.TabPage()
        Me.grdBills = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.grdOffers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.grdOrders = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.Label1, Me.txtYear, Me.btnRefresh, Me.btnClose, Me.lblTotal})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top : Me.pan1.Size = New System.Drawing.Size(800, 64) : Me.pan1.Name = "pan1"
        Me.lblTitle.Location = New System.Drawing.Point(10, 8) : Me.lblTitle.Size = New System.Drawing.Size(440, 20) : Me.lblTitle.Name = "lblTitle"
        Me.Label1.Location = New System.Drawing.Point(460, 10) : Me.Label1.Size = New System.Drawing.Size(60, 18) : Me.Label1.Text = "Godina:"
        Me.txtYear.Location = New System.Drawing.Point(522, 6) : Me.txtYear.Size = New System.Drawing.Size(60, 20) : Me.txtYear.Name = "txtYear"
        Me.btnRefresh.Location = New System.Drawing.Point(590, 4) : Me.btnRefresh.Size = New System.Drawing.Size(94, 26) : Me.btnRefresh.Name = "btnRefresh" : Me.btnRefresh.Text = "Osvježi"
        Me.btnClose.Location = New System.Drawing.Point(690, 4) : Me.btnClose.Size = New System.Drawing.Size(94, 26) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.lblTotal.Location = New System.Drawing.Point(10, 38) : Me.lblTotal.Size = New System.Drawing.Size(770, 18) : Me.lblTotal.Name = "lblTotal"
        Me.tabMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabBills, Me.tabOffers, Me.tabOrders})
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill : Me.tabMain.Name = "tabMain"
        Me.tabBills.Text = "Računi" : Me.tabBills.Controls.Add(Me.grdBills)
        Me.tabOffers.Text = "Ponude" : Me.tabOffers.Controls.Add(Me.grdOffers)
        Me.tabOrders.Text = "Narudžbe" : Me.tabOrders.Controls.Add(Me.grdOrders)
        Me.grdBills.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdBills.Name = "grdBills"
        Me.grdOffers.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdOffers.Name = "grdOffers"
        Me.grdOrders.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdOrders.Name = "grdOrders"
        Me.ClientSize = New System.Drawing.Size(800, 520)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.pan1)
        Me.Name = "frm_FIN_CRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CRM"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabBills As System.Windows.Forms.TabPage
    Friend WithEvents tabOffers As System.Windows.Forms.TabPage
    Friend WithEvents tabOrders As System.Windows.Forms.TabPage
    Friend WithEvents grdBills As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents grdOffers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents grdOrders As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ITEM_GRID_UVOZ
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnOpen = New Infragistics.Win.Misc.UltraButton()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Height = 30
        Me.lblInfo.Name = "lblInfo"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan1.Height = 44
        Me.pan1.Controls.Add(Me.btnOpen)
        Me.pan1.Controls.Add(Me.btnOK)
        Me.pan1.Controls.Add(Me.btnCancel)
        Me.btnOpen.Location = New System.Drawing.Point(8, 7)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(110, 30)
        Me.btnOpen.Text = "Otvori Excel"
        Me.btnOK.Location = New System.Drawing.Point(126, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 30)
        Me.btnOK.Text = "Uvezi"
        Me.btnCancel.Location = New System.Drawing.Point(230, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 30)
        Me.btnCancel.Text = "Odustani"
        Me.ClientSize = New System.Drawing.Size(820, 480)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.Name = "frm_ITEM_GRID_UVOZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Uvoz iz Excela"
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_EXPORT_RACUNI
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
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnExport = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFilter.Height = 28
        Me.lblFilter.Name = "lblFilter"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan1.Height = 44
        Me.pan1.Controls.Add(Me.btnExport)
        Me.pan1.Controls.Add(Me.btnClose)
        Me.btnExport.Location = New System.Drawing.Point(8, 7)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(130, 30)
        Me.btnExport.Text = "Izvoz u Excel"
        Me.btnClose.Location = New System.Drawing.Point(146, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.Name = "frm_EXPORT_RACUNI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Izvoz računa"
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RESULT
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
        Me.components = New System.ComponentModel.Container()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnCSV = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblCount = New System.Windows.Forms.Label()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.btnCSV.Text = "Spremi CSV"
        Me.btnCSV.SetBounds(8, 6, 100, 28)
        Me.btnCSV.Name = "btnCSV"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.SetBounds(116, 6, 100, 28)
        Me.btnClose.Name = "btnClose"
        Me.lblCount.SetBounds(228, 12, 300, 20)
        Me.lblCount.Name = "lblCount"
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCSV, Me.btnClose, Me.lblCount})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan1.Height = 40
        Me.pan1.Name = "pan1"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 520)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.Name = "frm_RESULT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rezultat"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCSV As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCount As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA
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
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbTable = New System.Windows.Forms.ComboBox()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFilter, Me.Label1, Me.cmbTable})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top : Me.pan1.Size = New System.Drawing.Size(800, 64)
        Me.pan1.Name = "pan1"
        Me.lblFilter.Location = New System.Drawing.Point(10, 8) : Me.lblFilter.Size = New System.Drawing.Size(760, 18) : Me.lblFilter.Name = "lblFilter"
        Me.Label1.Location = New System.Drawing.Point(10, 36) : Me.Label1.Size = New System.Drawing.Size(80, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Prikaz:"
        Me.cmbTable.Location = New System.Drawing.Point(96, 32) : Me.cmbTable.Size = New System.Drawing.Size(200, 21) : Me.cmbTable.Name = "cmbTable"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrint, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(800, 44) : Me.pan2.Name = "pan2"
        Me.btnPrint.Location = New System.Drawing.Point(10, 8) : Me.btnPrint.Size = New System.Drawing.Size(96, 28) : Me.btnPrint.Name = "btnPrint" : Me.btnPrint.Text = "Ispis"
        Me.btnClose.Location = New System.Drawing.Point(112, 8) : Me.btnClose.Size = New System.Drawing.Size(96, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdItems.Name = "grdItems"
        Me.ClientSize = New System.Drawing.Size(800, 520)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rekapitulacija utrška"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTable As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

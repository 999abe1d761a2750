<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SQL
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
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnRun = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblConn = New System.Windows.Forms.Label()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblConn.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblConn.Height = 20
        Me.lblConn.Name = "lblConn"
        Me.txtSQL.Multiline = True
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSQL.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.txtSQL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSQL.Height = 180
        Me.txtSQL.Name = "txtSQL"
        Me.btnRun.Text = "Izvrši (F5)"
        Me.btnRun.SetBounds(8, 6, 100, 28)
        Me.btnRun.Name = "btnRun"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.SetBounds(116, 6, 100, 28)
        Me.btnClose.Name = "btnClose"
        Me.lblStatus.SetBounds(228, 12, 560, 20)
        Me.lblStatus.Name = "lblStatus"
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRun, Me.btnClose, Me.lblStatus})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Height = 40
        Me.pan1.Name = "pan1"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.lblConn)
        Me.KeyPreview = True
        Me.Name = "frm_SQL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SQL"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnRun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblConn As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BASE_GrupaLista
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdImputs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdImputs
        '
        Me.grdImputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdImputs.Name = "grdImputs"
        Me.grdImputs.TabIndex = 0
        '
        'pan3
        '
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Right
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(108, 360)
        Me.btnChose.Location = New System.Drawing.Point(4, 8)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(100, 28)
        Me.btnChose.Text = "Odaberi"
        Me.pan3.Controls.Add(Me.btnChose)
        Me.btnAdd.Location = New System.Drawing.Point(4, 42)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 28)
        Me.btnAdd.Text = "Novo"
        Me.pan3.Controls.Add(Me.btnAdd)
        Me.btnDetail.Location = New System.Drawing.Point(4, 76)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(100, 28)
        Me.btnDetail.Text = "Izmijeni"
        Me.pan3.Controls.Add(Me.btnDetail)
        Me.btnDelete.Location = New System.Drawing.Point(4, 110)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 28)
        Me.btnDelete.Text = "Izbriši"
        Me.pan3.Controls.Add(Me.btnDelete)
        Me.btnClose.Location = New System.Drawing.Point(4, 144)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.Text = "Zatvori"
        Me.pan3.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grdImputs)
        Me.Controls.Add(Me.pan3)
        Me.Text = "Grupe"
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        '
        'frm_BASE_GrupaLista
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 360)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_GrupaLista"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents grdImputs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

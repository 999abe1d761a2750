<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_ArtikalAmbalaza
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAmbalaza = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.btnAmbalaza = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblAmbalaza, Me.Label2, Me.txtCount, Me.btnAmbalaza})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.Label1.Location = New System.Drawing.Point(10, 13) : Me.Label1.Size = New System.Drawing.Size(130, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Ambalaža:"
        Me.lblAmbalaza.Location = New System.Drawing.Point(146, 10) : Me.lblAmbalaza.Size = New System.Drawing.Size(220, 20) : Me.lblAmbalaza.Name = "lblAmbalaza"
        Me.Label2.Location = New System.Drawing.Point(10, 39) : Me.Label2.Size = New System.Drawing.Size(130, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Količina u ambalaži:"
        Me.txtCount.Location = New System.Drawing.Point(146, 36) : Me.txtCount.Size = New System.Drawing.Size(100, 20) : Me.txtCount.Name = "txtCount"
        Me.btnAmbalaza.Location = New System.Drawing.Point(372, 8) : Me.btnAmbalaza.Size = New System.Drawing.Size(34, 24) : Me.btnAmbalaza.Name = "btnAmbalaza" : Me.btnAmbalaza.Text = "..."
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(440, 44) : Me.pan2.Name = "pan2"
        Me.btnSave.Location = New System.Drawing.Point(242, 8) : Me.btnSave.Size = New System.Drawing.Size(88, 28) : Me.btnSave.Name = "btnSave" : Me.btnSave.Text = "Spremi"
        Me.btnClose.Location = New System.Drawing.Point(336, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(440, 122)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_ArtikalAmbalaza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ambalaža artikla"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAmbalaza As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents btnAmbalaza As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

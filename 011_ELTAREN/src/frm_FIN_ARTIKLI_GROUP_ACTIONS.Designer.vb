<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_ARTIKLI_GROUP_ACTIONS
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
        Me.lblGrupa = New System.Windows.Forms.Label()
        Me.btnGrupa = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAction = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNovaGrupa = New System.Windows.Forms.Label()
        Me.btnNovaGrupa = New Infragistics.Win.Misc.UltraButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTax = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnRun = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblGrupa, Me.btnGrupa, Me.Label2, Me.cmbAction, Me.Label3, Me.lblNovaGrupa, Me.btnNovaGrupa, Me.Label4, Me.cmbTax, Me.lblInfo})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.Label1.Location = New System.Drawing.Point(10, 13) : Me.Label1.Size = New System.Drawing.Size(130, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Grupa artikala:"
        Me.lblGrupa.Location = New System.Drawing.Point(146, 10) : Me.lblGrupa.Size = New System.Drawing.Size(220, 20) : Me.lblGrupa.Name = "lblGrupa"
        Me.btnGrupa.Location = New System.Drawing.Point(372, 8) : Me.btnGrupa.Size = New System.Drawing.Size(34, 24) : Me.btnGrupa.Name = "btnGrupa" : Me.btnGrupa.Text = "..."
        Me.Label2.Location = New System.Drawing.Point(10, 43) : Me.Label2.Size = New System.Drawing.Size(130, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Akcija:"
        Me.cmbAction.Location = New System.Drawing.Point(146, 40) : Me.cmbAction.Size = New System.Drawing.Size(260, 21) : Me.cmbAction.Name = "cmbAction"
        Me.Label3.Location = New System.Drawing.Point(10, 73) : Me.Label3.Size = New System.Drawing.Size(130, 18) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Nova grupa:"
        Me.lblNovaGrupa.Location = New System.Drawing.Point(146, 70) : Me.lblNovaGrupa.Size = New System.Drawing.Size(220, 20) : Me.lblNovaGrupa.Name = "lblNovaGrupa"
        Me.btnNovaGrupa.Location = New System.Drawing.Point(372, 68) : Me.btnNovaGrupa.Size = New System.Drawing.Size(34, 24) : Me.btnNovaGrupa.Name = "btnNovaGrupa" : Me.btnNovaGrupa.Text = "..."
        Me.Label4.Location = New System.Drawing.Point(10, 103) : Me.Label4.Size = New System.Drawing.Size(130, 18) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Porez:"
        Me.cmbTax.Location = New System.Drawing.Point(146, 100) : Me.cmbTax.Size = New System.Drawing.Size(260, 21) : Me.cmbTax.Name = "cmbTax"
        Me.lblInfo.Location = New System.Drawing.Point(10, 132) : Me.lblInfo.Size = New System.Drawing.Size(400, 18) : Me.lblInfo.Name = "lblInfo"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRun, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(420, 44) : Me.pan2.Name = "pan2"
        Me.btnRun.Location = New System.Drawing.Point(222, 8) : Me.btnRun.Size = New System.Drawing.Size(88, 28) : Me.btnRun.Name = "btnRun" : Me.btnRun.Text = "Izvrši"
        Me.btnClose.Location = New System.Drawing.Point(316, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_ARTIKLI_GROUP_ACTIONS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grupne akcije nad artiklima"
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
    Friend WithEvents lblGrupa As System.Windows.Forms.Label
    Friend WithEvents btnGrupa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbAction As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNovaGrupa As System.Windows.Forms.Label
    Friend WithEvents btnNovaGrupa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnRun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

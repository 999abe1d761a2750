<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_ArticalTouchGroupItem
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
        Me.lblArtikal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblGrupa = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtOrder = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.btnColor = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblArtikal, Me.Label2, Me.lblGrupa, Me.Label3, Me.txtOrder, Me.Label4, Me.lblColor, Me.btnColor})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.Label1.Location = New System.Drawing.Point(10, 13) : Me.Label1.Size = New System.Drawing.Size(130, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Artikal:"
        Me.lblArtikal.Location = New System.Drawing.Point(146, 10) : Me.lblArtikal.Size = New System.Drawing.Size(260, 20) : Me.lblArtikal.Name = "lblArtikal"
        Me.Label2.Location = New System.Drawing.Point(10, 39) : Me.Label2.Size = New System.Drawing.Size(130, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Touch grupa:"
        Me.lblGrupa.Location = New System.Drawing.Point(146, 36) : Me.lblGrupa.Size = New System.Drawing.Size(260, 20) : Me.lblGrupa.Name = "lblGrupa"
        Me.Label3.Location = New System.Drawing.Point(10, 65) : Me.Label3.Size = New System.Drawing.Size(130, 18) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Redoslijed:"
        Me.txtOrder.Location = New System.Drawing.Point(146, 62) : Me.txtOrder.Size = New System.Drawing.Size(80, 20) : Me.txtOrder.Name = "txtOrder"
        Me.Label4.Location = New System.Drawing.Point(10, 91) : Me.Label4.Size = New System.Drawing.Size(130, 18) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Boja:"
        Me.lblColor.Location = New System.Drawing.Point(146, 88) : Me.lblColor.Size = New System.Drawing.Size(80, 20) : Me.lblColor.Name = "lblColor"
        Me.btnColor.Location = New System.Drawing.Point(232, 84) : Me.btnColor.Size = New System.Drawing.Size(34, 24) : Me.btnColor.Name = "btnColor" : Me.btnColor.Text = "..."
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(440, 44) : Me.pan2.Name = "pan2"
        Me.btnSave.Location = New System.Drawing.Point(242, 8) : Me.btnSave.Size = New System.Drawing.Size(88, 28) : Me.btnSave.Name = "btnSave" : Me.btnSave.Text = "Spremi"
        Me.btnClose.Location = New System.Drawing.Point(336, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(440, 174)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_ArticalTouchGroupItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Artikal u touch grupi"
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
    Friend WithEvents lblArtikal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblGrupa As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents btnColor As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

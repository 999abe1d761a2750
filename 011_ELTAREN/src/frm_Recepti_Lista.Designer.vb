<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_Recepti_Lista
    Inherits frm_RECEPTI_BASE_Lista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtFind = New System.Windows.Forms.Label()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.lbltxtFind.AutoSize = True
        Me.lbltxtFind.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtFind.Name = "lbltxtFind"
        Me.lbltxtFind.Text = "Traži"
        Me.txtFind.Location = New System.Drawing.Point(170, 66)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(300, 22)
        Me.btnDetail.Location = New System.Drawing.Point(126, 8)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(110, 28)
        Me.btnDetail.Text = "Detalji"
        Me.pan1.Controls.Add(Me.lbltxtFind)
        Me.pan1.Controls.Add(Me.txtFind)
        Me.pan2.Controls.Add(Me.btnDetail)
        Me.pan2.Controls.SetChildIndex(Me.btnDetail, 1)
        Me.btnDetail.TabIndex = 1
        Me.btnSave.TabIndex = 2
        Me.btnCANCEL.TabIndex = 3
        Me.btnSave.Text = "Odaberi"
        Me.Text = "Recepti"
    End Sub
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtFind As System.Windows.Forms.Label
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
End Class

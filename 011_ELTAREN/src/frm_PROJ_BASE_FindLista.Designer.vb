<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_BASE_FindLista
    Inherits frm_PROJ_BASE_Lista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFind = New System.Windows.Forms.Label()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.panFind.SuspendLayout()
        '
        'lblFind
        '
        Me.lblFind.Location = New System.Drawing.Point(6, 10)
        Me.lblFind.AutoSize = True
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Text = "Traži:"
        Me.lblFind.TabIndex = 0
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(62, 6)
        Me.txtFind.Size = New System.Drawing.Size(200, 22)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.TabIndex = 1
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(268, 10)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.TabIndex = 2
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.lblFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.lblTotal)
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()

    End Sub
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTotal As System.Windows.Forms.Label
End Class

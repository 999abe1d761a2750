<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_TaskUserLista
    Inherits frm_PROJ_BASE_Lista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.neHours = New System.Windows.Forms.NumericUpDown() With {.Maximum = 10000}
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.panFind.SuspendLayout()
        '
        'lblHours
        '
        Me.lblHours.Location = New System.Drawing.Point(6, 10)
        Me.lblHours.AutoSize = True
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Text = "Planirano sati:"
        Me.lblHours.TabIndex = 0
        '
        'neHours
        '
        Me.neHours.Location = New System.Drawing.Point(107, 6)
        Me.neHours.Size = New System.Drawing.Size(70, 22)
        Me.neHours.Name = "neHours"
        Me.neHours.TabIndex = 1
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.lblHours)
        Me.panFind.Controls.Add(Me.neHours)
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(6, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(94, 28)
        Me.btnAdd.Text = "Dodaj"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(106, 8)
        '
        'pan2
        '
        AddButtons(Me.btnAdd)
        '
        'frm_PROJ_TaskUserLista
        '
        Me.ClientSize = New System.Drawing.Size(530, 450)
        Me.Text = "Korisnici zadatka"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()

    End Sub
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents neHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
End Class

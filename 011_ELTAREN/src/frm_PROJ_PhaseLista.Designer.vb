<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_PhaseLista
    Inherits frm_PROJ_BASE_Lista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnRename = New Infragistics.Win.Misc.UltraButton()
        Me.panFind.SuspendLayout()
        '
        'lblNaziv
        '
        Me.lblNaziv.Location = New System.Drawing.Point(6, 10)
        Me.lblNaziv.AutoSize = True
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Text = "Naziv faze:"
        Me.lblNaziv.TabIndex = 0
        '
        'txtNaziv
        '
        Me.txtNaziv.Location = New System.Drawing.Point(87, 6)
        Me.txtNaziv.Size = New System.Drawing.Size(230, 22)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.TabIndex = 1
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.lblNaziv)
        Me.panFind.Controls.Add(Me.txtNaziv)
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(6, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(94, 28)
        Me.btnAdd.Text = "Dodaj"
        '
        'btnRename
        '
        Me.btnRename.Location = New System.Drawing.Point(106, 8)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(94, 28)
        Me.btnRename.Text = "Preimenuj"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(206, 8)
        '
        'pan2
        '
        AddButtons(Me.btnAdd, Me.btnRename)
        '
        'frm_PROJ_PhaseLista
        '
        Me.ClientSize = New System.Drawing.Size(530, 450)
        Me.Text = "Faze projekta"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()

    End Sub
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRename As Infragistics.Win.Misc.UltraButton
End Class

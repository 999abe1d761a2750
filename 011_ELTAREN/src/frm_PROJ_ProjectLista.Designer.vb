<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_ProjectLista
    Inherits frm_PROJ_BASE_FindLista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        '
        'btnDetail
        '
        Me.btnDetail.Location = New System.Drawing.Point(6, 8)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(94, 28)
        Me.btnDetail.Text = "Otvori"
        '
        'btnDelete
        '
        Me.btnDelete.Visible = False
        '
        'pan2
        '
        AddButtons(Me.btnDetail)
        '
        'frm_PROJ_ProjectLista
        '
        Me.Text = "Projekti"

    End Sub
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
End Class

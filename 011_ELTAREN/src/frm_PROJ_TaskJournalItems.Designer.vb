<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_TaskJournalItems
    Inherits frm_PROJ_BASE_FindLista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(6, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(94, 28)
        Me.btnAdd.Text = "Dodaj"
        '
        'btnDetail
        '
        Me.btnDetail.Location = New System.Drawing.Point(106, 8)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(94, 28)
        Me.btnDetail.Text = "Detalji"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(206, 8)
        '
        'pan2
        '
        AddButtons(Me.btnAdd, Me.btnDetail)
        '
        'frm_PROJ_TaskJournalItems
        '
        Me.Text = "Aktivnosti zadatka"

    End Sub
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_ZatvaranjaLista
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPlaceno = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblOstatak = New System.Windows.Forms.Label()
        Me.dtDatum = New System.Windows.Forms.DateTimePicker()
        Me.txtIznos = New System.Windows.Forms.TextBox()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lblTitle)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Size = New System.Drawing.Size(640, 40)
        Me.pan1.Name = "pan1"
        Me.lblTitle.Location = New System.Drawing.Point(10, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "Plaćanja / zatvaranja"
        '
        'grdItems
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        '
        'pan2
        '
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblTotal, Me.Label2, Me.lblPlaceno, Me.Label3, Me.lblOstatak, Me.dtDatum, Me.txtIznos, Me.txtOpis, Me.btnAdd, Me.btnDelete, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(640, 80)
        Me.pan2.Name = "pan2"
        Me.Label1.Location = New System.Drawing.Point(10, 8) : Me.Label1.Size = New System.Drawing.Size(60, 18) : Me.Label1.Text = "Ukupno:"
        Me.lblTotal.Location = New System.Drawing.Point(72, 8) : Me.lblTotal.Size = New System.Drawing.Size(100, 18) : Me.lblTotal.Name = "lblTotal"
        Me.Label2.Location = New System.Drawing.Point(180, 8) : Me.Label2.Size = New System.Drawing.Size(60, 18) : Me.Label2.Text = "Plaćeno:"
        Me.lblPlaceno.Location = New System.Drawing.Point(242, 8) : Me.lblPlaceno.Size = New System.Drawing.Size(100, 18) : Me.lblPlaceno.Name = "lblPlaceno"
        Me.Label3.Location = New System.Drawing.Point(350, 8) : Me.Label3.Size = New System.Drawing.Size(60, 18) : Me.Label3.Text = "Ostatak:"
        Me.lblOstatak.Location = New System.Drawing.Point(412, 8) : Me.lblOstatak.Size = New System.Drawing.Size(100, 18) : Me.lblOstatak.Name = "lblOstatak"
        Me.dtDatum.Location = New System.Drawing.Point(10, 40) : Me.dtDatum.Size = New System.Drawing.Size(120, 20) : Me.dtDatum.Name = "dtDatum"
        Me.dtDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtIznos.Location = New System.Drawing.Point(136, 40) : Me.txtIznos.Size = New System.Drawing.Size(90, 20) : Me.txtIznos.Name = "txtIznos"
        Me.txtOpis.Location = New System.Drawing.Point(232, 40) : Me.txtOpis.Size = New System.Drawing.Size(170, 20) : Me.txtOpis.Name = "txtOpis"
        Me.btnAdd.Location = New System.Drawing.Point(408, 38) : Me.btnAdd.Size = New System.Drawing.Size(70, 26) : Me.btnAdd.Name = "btnAdd" : Me.btnAdd.Text = "Dodaj"
        Me.btnDelete.Location = New System.Drawing.Point(484, 38) : Me.btnDelete.Size = New System.Drawing.Size(70, 26) : Me.btnDelete.Name = "btnDelete" : Me.btnDelete.Text = "Briši"
        Me.btnClose.Location = New System.Drawing.Point(560, 38) : Me.btnClose.Size = New System.Drawing.Size(70, 26) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        '
        'frm_FIN_ZatvaranjaLista
        '
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.Name = "frm_FIN_ZatvaranjaLista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zatvaranja"
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.pan2.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPlaceno As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblOstatak As System.Windows.Forms.Label
    Friend WithEvents dtDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtIznos As System.Windows.Forms.TextBox
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_ZATVARANJE_BASE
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
        Me.lblDoc1 = New System.Windows.Forms.Label()
        Me.lblDoc2 = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDatum = New System.Windows.Forms.DateTimePicker()
        Me.txtIznos = New System.Windows.Forms.TextBox()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan1
        '
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDoc1, Me.lblDoc2, Me.lblUser, Me.Label1, Me.dtDatum, Me.Label2, Me.txtIznos, Me.Label3, Me.txtOpis})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.lblDoc1.Location = New System.Drawing.Point(10, 10) : Me.lblDoc1.Size = New System.Drawing.Size(380, 18) : Me.lblDoc1.Name = "lblDoc1"
        Me.lblDoc2.Location = New System.Drawing.Point(10, 32) : Me.lblDoc2.Size = New System.Drawing.Size(380, 18) : Me.lblDoc2.Name = "lblDoc2"
        Me.lblUser.Location = New System.Drawing.Point(10, 54) : Me.lblUser.Size = New System.Drawing.Size(380, 18) : Me.lblUser.Name = "lblUser"
        Me.Label1.Location = New System.Drawing.Point(10, 84) : Me.Label1.Size = New System.Drawing.Size(80, 18) : Me.Label1.Text = "Datum:"
        Me.dtDatum.Location = New System.Drawing.Point(96, 80) : Me.dtDatum.Size = New System.Drawing.Size(130, 20) : Me.dtDatum.Name = "dtDatum"
        Me.dtDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label2.Location = New System.Drawing.Point(10, 112) : Me.Label2.Size = New System.Drawing.Size(80, 18) : Me.Label2.Text = "Iznos:"
        Me.txtIznos.Location = New System.Drawing.Point(96, 108) : Me.txtIznos.Size = New System.Drawing.Size(130, 20) : Me.txtIznos.Name = "txtIznos"
        Me.Label3.Location = New System.Drawing.Point(10, 140) : Me.Label3.Size = New System.Drawing.Size(80, 18) : Me.Label3.Text = "Opis:"
        Me.txtOpis.Location = New System.Drawing.Point(96, 136) : Me.txtOpis.Size = New System.Drawing.Size(294, 20) : Me.txtOpis.Name = "txtOpis"
        '
        'pan2
        '
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnDelete, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(400, 44)
        Me.pan2.Name = "pan2"
        Me.btnSave.Location = New System.Drawing.Point(116, 8) : Me.btnSave.Size = New System.Drawing.Size(88, 28) : Me.btnSave.Name = "btnSave" : Me.btnSave.Text = "Spremi"
        Me.btnDelete.Location = New System.Drawing.Point(210, 8) : Me.btnDelete.Size = New System.Drawing.Size(88, 28) : Me.btnDelete.Name = "btnDelete" : Me.btnDelete.Text = "Briši"
        Me.btnClose.Location = New System.Drawing.Point(304, 8) : Me.btnClose.Size = New System.Drawing.Size(88, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        '
        'frm_FIN_ZATVARANJE_BASE
        '
        Me.ClientSize = New System.Drawing.Size(400, 214)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_ZATVARANJE_BASE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zatvaranje"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblDoc1 As System.Windows.Forms.Label
    Friend WithEvents lblDoc2 As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtIznos As System.Windows.Forms.TextBox
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_RECEPTI_IZVOZ_HZZO
    Inherits frm_RECEPTI_BASE_Lista

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkSamoNeizvezeni = New System.Windows.Forms.CheckBox()
        Me.lblchkSamoNeizvezeni = New System.Windows.Forms.Label()
        Me.lblchkSamoNeizvezeni.AutoSize = True
        Me.lblchkSamoNeizvezeni.Location = New System.Drawing.Point(10, 69)
        Me.lblchkSamoNeizvezeni.Name = "lblchkSamoNeizvezeni"
        Me.lblchkSamoNeizvezeni.Text = "Samo neizvezeni"
        Me.chkSamoNeizvezeni.Location = New System.Drawing.Point(170, 66)
        Me.chkSamoNeizvezeni.Name = "chkSamoNeizvezeni"
        Me.chkSamoNeizvezeni.Size = New System.Drawing.Size(300, 22)
        Me.chkSamoNeizvezeni.Text = ""
        Me.pan1.Controls.Add(Me.lblchkSamoNeizvezeni)
        Me.pan1.Controls.Add(Me.chkSamoNeizvezeni)
        Me.btnSave.Text = "Izvezi"
        Me.Text = "Izvoz recepata za HZZO"
    End Sub
    Friend WithEvents chkSamoNeizvezeni As System.Windows.Forms.CheckBox
    Friend WithEvents lblchkSamoNeizvezeni As System.Windows.Forms.Label
End Class

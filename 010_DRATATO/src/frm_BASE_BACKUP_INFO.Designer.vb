<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BASE_BACKUP_INFO
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWarning = New System.Windows.Forms.Label With {.Name = "lblWarning", .Location = New System.Drawing.Point(12, 8), .Size = New System.Drawing.Size(456, 22), .ForeColor = System.Drawing.Color.DarkRed}
        Me.lblFool = New System.Windows.Forms.Label With {.Name = "lblFool"}
        Me.lblDiff = New System.Windows.Forms.Label With {.Name = "lblDiff"}
        Me.lblLocal = New System.Windows.Forms.Label With {.Name = "lblLocal"}
        Me.lblNetwork = New System.Windows.Forms.Label With {.Name = "lblNetwork"}
        Me.lblPath = New System.Windows.Forms.Label With {.Name = "lblPath"}
        Me.lblDropbox = New System.Windows.Forms.Label With {.Name = "lblDropbox"}
        Dim aValues() As System.Windows.Forms.Label = {lblFool, lblDiff, lblLocal, lblNetwork, lblPath, lblDropbox}
        Dim aCaptions() As String = {"Puna kopija (server):", "Diferencijalna kopija:", "Lokalna kopija:", "Mrežna kopija (Dropbox/FTP):", "Mapa lokalnih kopija:", "Mapa Dropbox:"}
        For i As Integer = 0 To aValues.Length - 1
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = aCaptions(i), .Location = New System.Drawing.Point(12, 38 + i * 26), .Size = New System.Drawing.Size(180, 22)})
            aValues(i).Location = New System.Drawing.Point(196, 38 + i * 26)
            aValues(i).Size = New System.Drawing.Size(272, 22)
            Me.Controls.Add(aValues(i))
        Next
        Me.cbSkipInfo = New System.Windows.Forms.CheckBox With {.Name = "cbSkipInfo", .Text = "Ne prikazuj upozorenje o sigurnosnoj kopiji", .Location = New System.Drawing.Point(12, 198), .Size = New System.Drawing.Size(456, 24)}
        Me.btnBackup = New Infragistics.Win.Misc.UltraButton With {.Name = "btnBackup", .Text = "Napravi kopiju", .Location = New System.Drawing.Point(236, 232), .Size = New System.Drawing.Size(112, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(356, 232), .Size = New System.Drawing.Size(112, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblWarning, Me.cbSkipInfo, Me.btnBackup, Me.btnClose})
        Me.ClientSize = New System.Drawing.Size(480, 272)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_BACKUP_INFO"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sigurnosne kopije baze"
    End Sub
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblFool As System.Windows.Forms.Label
    Friend WithEvents lblDiff As System.Windows.Forms.Label
    Friend WithEvents lblLocal As System.Windows.Forms.Label
    Friend WithEvents lblNetwork As System.Windows.Forms.Label
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblDropbox As System.Windows.Forms.Label
    Friend WithEvents cbSkipInfo As System.Windows.Forms.CheckBox
    Friend WithEvents btnBackup As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

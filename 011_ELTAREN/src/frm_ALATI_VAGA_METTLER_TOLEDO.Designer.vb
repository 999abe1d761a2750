<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ALATI_VAGA_METTLER_TOLEDO
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.lblSettings = New System.Windows.Forms.Label()
        Me.lblWeight = New System.Windows.Forms.Label()
        Me.btnRead = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        Me.lblSettings.Location = New System.Drawing.Point(10, 10)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(420, 40)
        Me.lblWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblWeight.Location = New System.Drawing.Point(10, 56)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(420, 50)
        Me.lblWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRead.Location = New System.Drawing.Point(230, 116)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(96, 30)
        Me.btnRead.Text = "Očitaj"
        Me.btnClose.Location = New System.Drawing.Point(334, 116)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(442, 156)
        Me.Controls.Add(Me.lblSettings)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ALATI_VAGA_METTLER_TOLEDO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vaga Mettler Toledo"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblSettings As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents btnRead As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

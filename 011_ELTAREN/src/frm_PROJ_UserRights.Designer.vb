<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_UserRights
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblUserCaption = New System.Windows.Forms.Label With {.Name = "lblUserCaption", .Text = "Korisnik:", .Location = New System.Drawing.Point(10, 13), .Size = New System.Drawing.Size(90, 22)}
        Me.lblUser = New System.Windows.Forms.Label With {.Name = "lblUser", .Location = New System.Drawing.Point(102, 13), .Size = New System.Drawing.Size(230, 22)}
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton With {.Name = "btnListUsers", .Text = "...", .Location = New System.Drawing.Point(338, 9), .Size = New System.Drawing.Size(32, 26)}
        Me.cbAdministrate = New System.Windows.Forms.CheckBox With {.Name = "cbAdministrate", .Text = "Može administrirati projekt", .Location = New System.Drawing.Point(102, 45), .Size = New System.Drawing.Size(268, 24)}
        Me.cbApprove = New System.Windows.Forms.CheckBox With {.Name = "cbApprove", .Text = "Može odobravati troškove i prihode", .Location = New System.Drawing.Point(102, 75), .Size = New System.Drawing.Size(268, 24)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New System.Drawing.Point(170, 114), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(274, 114), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserCaption, Me.lblUser, Me.btnListUsers, Me.cbAdministrate, Me.cbApprove, Me.btnSave, Me.btnClose})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 156)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PROJ_UserRights"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Prava korisnika na projektu"
    End Sub
    Friend WithEvents lblUserCaption As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbAdministrate As System.Windows.Forms.CheckBox
    Friend WithEvents cbApprove As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

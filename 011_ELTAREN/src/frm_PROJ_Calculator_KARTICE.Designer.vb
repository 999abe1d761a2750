<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_Calculator_KARTICE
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
        Me.txtText = New System.Windows.Forms.TextBox With {.Name = "txtText", .Multiline = True, .ScrollBars = System.Windows.Forms.ScrollBars.Vertical, .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.pan2 = New System.Windows.Forms.Panel With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(600, 44)}
        Me.lblResult = New System.Windows.Forms.Label With {.Name = "lblResult", .Location = New System.Drawing.Point(8, 14), .Size = New System.Drawing.Size(480, 22)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, .Location = New System.Drawing.Point(494, 8), .Size = New System.Drawing.Size(96, 28)}
        Me.pan2.Controls.Add(Me.lblResult)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.pan2)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_PROJ_Calculator_KARTICE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kalkulator kartica"
    End Sub
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

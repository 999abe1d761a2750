<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_ProjectGant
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
        Me.panChart = New System.Windows.Forms.Panel With {.Name = "panChart", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True, .BackColor = System.Drawing.Color.White}
        Me.pan2 = New System.Windows.Forms.Panel With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 44}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, .Location = New System.Drawing.Point(690, 8), .Size = New System.Drawing.Size(96, 28)}
        Me.pan2.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.panChart)
        Me.Controls.Add(Me.pan2)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_PROJ_ProjectGant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gantogram"
    End Sub
    Friend WithEvents panChart As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

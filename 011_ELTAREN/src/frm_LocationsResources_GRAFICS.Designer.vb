<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_LocationsResources_GRAFICS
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
        Me.panLokacije = New System.Windows.Forms.Panel With {.Name = "panLokacije", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 40}
        Me.panResursi = New System.Windows.Forms.Panel With {.Name = "panResursi", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.pan2 = New System.Windows.Forms.Panel With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 44}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi raspored", .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, .Location = New System.Drawing.Point(566, 8), .Size = New System.Drawing.Size(120, 28)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, .Location = New System.Drawing.Point(694, 8), .Size = New System.Drawing.Size(96, 28)}
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.panResursi)
        Me.Controls.Add(Me.panLokacije)
        Me.Controls.Add(Me.pan2)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_LocationsResources_GRAFICS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Raspored resursa po lokacijama"
    End Sub
    Friend WithEvents panLokacije As System.Windows.Forms.Panel
    Friend WithEvents panResursi As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

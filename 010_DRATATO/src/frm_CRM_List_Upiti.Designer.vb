<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CRM_List_Upiti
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
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.panTop = New System.Windows.Forms.Panel With {.Name = "panTop", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 38}
        Me.txtFind = New System.Windows.Forms.TextBox With {.Name = "txtFind", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(240, 24)}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton With {.Name = "btnFind", .Text = "Traži", .Location = New System.Drawing.Point(256, 4), .Size = New System.Drawing.Size(96, 30)}
        Me.panTop.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFind, Me.btnFind})
        Me.panBottom = New System.Windows.Forms.Panel With {.Name = "panBottom", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 40}
        Me.btnChose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnChose", .Text = "Odaberi", .Location = New System.Drawing.Point(8, 5), .Size = New System.Drawing.Size(96, 30)}
        Me.btnNew = New Infragistics.Win.Misc.UltraButton With {.Name = "btnNew", .Text = "Novi upit", .Location = New System.Drawing.Point(112, 5), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(216, 5), .Size = New System.Drawing.Size(96, 30)}
        Me.panBottom.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnChose, Me.btnNew, Me.btnClose})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.panTop, Me.panBottom})
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.KeyPreview = True
        Me.Name = "frm_CRM_List_Upiti"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CRM - upiti"
    End Sub
    Public WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

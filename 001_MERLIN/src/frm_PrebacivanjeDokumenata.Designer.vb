<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PrebacivanjeDokumenata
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
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtDoDatuma = New System.Windows.Forms.DateTimePicker()
        Me.btnLoad = New Infragistics.Win.Misc.UltraButton()
        Me.btnTransfer = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Text = "Avansi do datuma"
        Me.Label1.SetBounds(8, 12, 110, 20)
        Me.dtDoDatuma.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDoDatuma.SetBounds(120, 9, 110, 20)
        Me.dtDoDatuma.Name = "dtDoDatuma"
        Me.btnLoad.Text = "Prikaži"
        Me.btnLoad.SetBounds(238, 6, 90, 28)
        Me.btnLoad.Name = "btnLoad"
        Me.btnTransfer.Text = "Prebaci u odredišnu bazu"
        Me.btnTransfer.SetBounds(334, 6, 170, 28)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.SetBounds(510, 6, 90, 28)
        Me.btnClose.Name = "btnClose"
        Me.lblInfo.SetBounds(8, 40, 700, 20)
        Me.lblInfo.Name = "lblInfo"
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dtDoDatuma, Me.btnLoad, Me.btnTransfer, Me.btnClose, Me.lblInfo})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Height = 64
        Me.pan1.Name = "pan1"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.Name = "frm_PrebacivanjeDokumenata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Prebacivanje dokumenata"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDoDatuma As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLoad As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnTransfer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class

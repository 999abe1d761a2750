<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_MONRY_CONNECTOR
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblIznosTxt = New System.Windows.Forms.Label()
        Me.lblIznos = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.btnStatus = New Infragistics.Win.Misc.UltraButton()
        Me.btnStart = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        Me.lblIznosTxt.Name = "lblIznosTxt"
        Me.lblIznosTxt.Location = New System.Drawing.Point(6, 9)
        Me.lblIznosTxt.Size = New System.Drawing.Size(60, 22)
        Me.lblIznosTxt.Text = "Iznos:"
        Me.panTop.Controls.Add(Me.lblIznosTxt)
        Me.lblIznos.Name = "lblIznos"
        Me.lblIznos.Location = New System.Drawing.Point(72, 9)
        Me.lblIznos.Size = New System.Drawing.Size(200, 28)
        Me.panTop.Controls.Add(Me.lblIznos)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Location = New System.Drawing.Point(6, 39)
        Me.lblStatus.Size = New System.Drawing.Size(500, 40)
        Me.panTop.Controls.Add(Me.lblStatus)
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Location = New System.Drawing.Point(6, 82)
        Me.txtLog.Size = New System.Drawing.Size(500, 180)
        Me.txtLog.Multiline = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.panTop.Controls.Add(Me.txtLog)
        Me.panBottom.Size = New System.Drawing.Size(520, 44)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.Location = New System.Drawing.Point(414, 8)
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnClose)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Text = "Naplati"
        Me.btnStart.Location = New System.Drawing.Point(308, 8)
        Me.btnStart.Size = New System.Drawing.Size(100, 28)
        Me.btnStart.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnStart)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Text = "Provjera veze"
        Me.btnStatus.Location = New System.Drawing.Point(192, 8)
        Me.btnStatus.Size = New System.Drawing.Size(110, 28)
        Me.btnStatus.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnStatus)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Size = New System.Drawing.Size(520, 268)
        Me.panTop.Name = "panTop"
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.Name = "pan1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 360)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_MONRY_CONNECTOR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kartično plaćanje (MONRI)"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblIznosTxt As System.Windows.Forms.Label
    Friend WithEvents lblIznos As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents btnStatus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
End Class

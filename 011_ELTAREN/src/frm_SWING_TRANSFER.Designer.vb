<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_SWING_TRANSFER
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
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.cbOnlyNotTransfered = New System.Windows.Forms.CheckBox()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnTransfer = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Height = 64
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtStart.Location = New System.Drawing.Point(8, 8)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(120, 24)
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEnd.Location = New System.Drawing.Point(136, 8)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(120, 24)
        Me.cbOnlyNotTransfered.Checked = True
        Me.cbOnlyNotTransfered.Location = New System.Drawing.Point(266, 9)
        Me.cbOnlyNotTransfered.Name = "cbOnlyNotTransfered"
        Me.cbOnlyNotTransfered.Size = New System.Drawing.Size(190, 22)
        Me.cbOnlyNotTransfered.Text = "Samo neprenesene"
        Me.btnFind.Location = New System.Drawing.Point(462, 5)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(96, 30)
        Me.btnFind.Text = "Traži"
        Me.lblFilter.Location = New System.Drawing.Point(8, 38)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(700, 22)
        Me.pan1.Controls.Add(Me.dtStart)
        Me.pan1.Controls.Add(Me.dtEnd)
        Me.pan1.Controls.Add(Me.cbOnlyNotTransfered)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Controls.Add(Me.lblFilter)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Height = 44
        Me.btnTransfer.Location = New System.Drawing.Point(8, 7)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(150, 30)
        Me.btnTransfer.Text = "Prenesi označene"
        Me.btnClose.Location = New System.Drawing.Point(166, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.Text = "Zatvori"
        Me.pan2.Controls.Add(Me.btnTransfer)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.Name = "frm_SWING_TRANSFER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Prijenos skladišnih dokumenata"
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbOnlyNotTransfered As System.Windows.Forms.CheckBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnTransfer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

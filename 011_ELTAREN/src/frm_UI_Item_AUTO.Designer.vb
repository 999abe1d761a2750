<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_UI_Item_AUTO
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
        Me.lblClan = New System.Windows.Forms.Label()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.lblStop = New System.Windows.Forms.Label()
        Me.dtStop = New System.Windows.Forms.DateTimePicker()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Član:", .Location = New System.Drawing.Point(10, 15), .Size = New System.Drawing.Size(100, 22)})
        Me.lblClan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClan.Location = New System.Drawing.Point(115, 12)
        Me.lblClan.Name = "lblClan"
        Me.lblClan.Size = New System.Drawing.Size(315, 24)
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Ulaz:", .Location = New System.Drawing.Point(10, 48), .Size = New System.Drawing.Size(100, 22)})
        Me.dtStart.CustomFormat = "dd.MM.yyyy. HH:mm"
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStart.Location = New System.Drawing.Point(115, 45)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(180, 24)
        Me.lblStop.Location = New System.Drawing.Point(10, 80)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(100, 22)
        Me.lblStop.Text = "Izlaz:"
        Me.dtStop.CustomFormat = "dd.MM.yyyy. HH:mm"
        Me.dtStop.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStop.Location = New System.Drawing.Point(115, 77)
        Me.dtStop.Name = "dtStop"
        Me.dtStop.Size = New System.Drawing.Size(180, 24)
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Opis:", .Location = New System.Drawing.Point(10, 112), .Size = New System.Drawing.Size(100, 22)})
        Me.txtOpis.Location = New System.Drawing.Point(115, 109)
        Me.txtOpis.Multiline = True
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(315, 70)
        Me.btnSave.Location = New System.Drawing.Point(230, 190)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 30)
        Me.btnSave.Text = "Spremi"
        Me.btnClose.Location = New System.Drawing.Point(334, 190)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.Text = "Zatvori"
        Me.ClientSize = New System.Drawing.Size(442, 230)
        Me.Controls.Add(Me.lblClan)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.lblStop)
        Me.Controls.Add(Me.dtStop)
        Me.Controls.Add(Me.txtOpis)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_UI_Item_AUTO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Posjeta"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblClan As System.Windows.Forms.Label
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStop As System.Windows.Forms.Label
    Friend WithEvents dtStop As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_JournalItem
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
        Me.lblTask = New System.Windows.Forms.Label With {.Name = "lblTask", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(440, 22)}
        Me.lblUser = New System.Windows.Forms.Label With {.Name = "lblUser", .Location = New System.Drawing.Point(10, 36), .Size = New System.Drawing.Size(440, 22)}
        Me.lblDate = New System.Windows.Forms.Label With {.Name = "lblDate", .Text = "Datum:", .Location = New System.Drawing.Point(10, 69), .Size = New System.Drawing.Size(110, 22)}
        Me.dtDate = New System.Windows.Forms.DateTimePicker With {.Name = "dtDate", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(122, 66), .Size = New System.Drawing.Size(130, 24)}
        Me.lblHours = New System.Windows.Forms.Label With {.Name = "lblHours", .Text = "Sati:", .Location = New System.Drawing.Point(270, 69), .Size = New System.Drawing.Size(50, 22)}
        Me.neHours = New System.Windows.Forms.NumericUpDown With {.Name = "neHours", .DecimalPlaces = 2, .Increment = 0.5D, .Maximum = 24D, .Location = New System.Drawing.Point(322, 66), .Size = New System.Drawing.Size(128, 24)}
        Me.lblOpis = New System.Windows.Forms.Label With {.Name = "lblOpis", .Text = "Opis:", .Location = New System.Drawing.Point(10, 99), .Size = New System.Drawing.Size(110, 22)}
        Me.txtOpis = New System.Windows.Forms.TextBox With {.Name = "txtOpis", .Multiline = True, .MaxLength = 2000, .Location = New System.Drawing.Point(122, 96), .Size = New System.Drawing.Size(328, 90)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New System.Drawing.Point(250, 200), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(354, 200), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTask, Me.lblUser, Me.lblDate, Me.dtDate, Me.lblHours, Me.neHours, Me.lblOpis, Me.txtOpis, Me.btnSave, Me.btnClose})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 242)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PROJ_JournalItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aktivnost"
    End Sub
    Friend WithEvents lblTask As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents neHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

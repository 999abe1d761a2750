<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PROJ_Task1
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
        Me.lblProject = New System.Windows.Forms.Label With {.Name = "lblProject", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(500, 22)}
        Me.lblNaslov = New System.Windows.Forms.Label With {.Name = "lblNaslov", .Text = "Naslov:", .Location = New System.Drawing.Point(10, 43), .Size = New System.Drawing.Size(110, 22)}
        Me.txtNaslov = New System.Windows.Forms.TextBox With {.Name = "txtNaslov", .MaxLength = 70, .Location = New System.Drawing.Point(122, 40), .Size = New System.Drawing.Size(388, 24)}
        Me.lblUserCaption = New System.Windows.Forms.Label With {.Name = "lblUserCaption", .Text = "Dodijeljen:", .Location = New System.Drawing.Point(10, 73), .Size = New System.Drawing.Size(110, 22)}
        Me.lbl_KorDodjeljen = New System.Windows.Forms.Label With {.Name = "lbl_KorDodjeljen", .Location = New System.Drawing.Point(122, 73), .Size = New System.Drawing.Size(350, 22)}
        Me.btn_KorisnikList = New Infragistics.Win.Misc.UltraButton With {.Name = "btn_KorisnikList", .Text = "...", .Location = New System.Drawing.Point(478, 69), .Size = New System.Drawing.Size(32, 26)}
        Me.lblPlan = New System.Windows.Forms.Label With {.Name = "lblPlan", .Text = "Planirano od - do:", .Location = New System.Drawing.Point(10, 103), .Size = New System.Drawing.Size(110, 22)}
        Me.dtDatePlanedStart = New System.Windows.Forms.DateTimePicker With {.Name = "dtDatePlanedStart", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(122, 100), .Size = New System.Drawing.Size(130, 24)}
        Me.dtDatePlanedEnd = New System.Windows.Forms.DateTimePicker With {.Name = "dtDatePlanedEnd", .Format = System.Windows.Forms.DateTimePickerFormat.Short, .Location = New System.Drawing.Point(260, 100), .Size = New System.Drawing.Size(130, 24)}
        Me.lblHours = New System.Windows.Forms.Label With {.Name = "lblHours", .Text = "Planirano sati:", .Location = New System.Drawing.Point(10, 133), .Size = New System.Drawing.Size(110, 22)}
        Me.neHours = New System.Windows.Forms.NumericUpDown With {.Name = "neHours", .Maximum = 100000D, .Location = New System.Drawing.Point(122, 130), .Size = New System.Drawing.Size(90, 24)}
        Me.lblPercent = New System.Windows.Forms.Label With {.Name = "lblPercent", .Text = "Izvršeno %:", .Location = New System.Drawing.Point(260, 133), .Size = New System.Drawing.Size(90, 22)}
        Me.nePercent = New System.Windows.Forms.NumericUpDown With {.Name = "nePercent", .Maximum = 100D, .Location = New System.Drawing.Point(352, 130), .Size = New System.Drawing.Size(70, 24)}
        Me.lblDescription = New System.Windows.Forms.Label With {.Name = "lblDescription", .Text = "Opis zahtjeva:", .Location = New System.Drawing.Point(10, 163), .Size = New System.Drawing.Size(110, 22)}
        Me.txtDescription = New System.Windows.Forms.TextBox With {.Name = "txtDescription", .Multiline = True, .MaxLength = 2500, .Location = New System.Drawing.Point(122, 160), .Size = New System.Drawing.Size(388, 110)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton With {.Name = "btnEdit", .Text = "Uredi", .Location = New System.Drawing.Point(102, 284), .Size = New System.Drawing.Size(96, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New System.Drawing.Point(206, 284), .Size = New System.Drawing.Size(96, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton With {.Name = "btnCancel", .Text = "Odustani", .Location = New System.Drawing.Point(310, 284), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(414, 284), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProject, Me.lblNaslov, Me.txtNaslov, Me.lblUserCaption, Me.lbl_KorDodjeljen, Me.btn_KorisnikList, Me.lblPlan, Me.dtDatePlanedStart, Me.dtDatePlanedEnd, Me.lblHours, Me.neHours, Me.lblPercent, Me.nePercent, Me.lblDescription, Me.txtDescription, Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 326)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PROJ_Task1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zadatak"
    End Sub
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
    Friend WithEvents txtNaslov As System.Windows.Forms.TextBox
    Friend WithEvents lblUserCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_KorDodjeljen As System.Windows.Forms.Label
    Friend WithEvents btn_KorisnikList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPlan As System.Windows.Forms.Label
    Friend WithEvents dtDatePlanedStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDatePlanedEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents neHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents nePercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

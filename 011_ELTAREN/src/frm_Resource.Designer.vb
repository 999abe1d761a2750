<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_Resource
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
        Me.lblTip = New System.Windows.Forms.Label With {.Name = "lblTip", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(440, 22)}
        Me.lblNaziv = New System.Windows.Forms.Label With {.Name = "lblNaziv", .Text = "Naziv:", .Location = New System.Drawing.Point(10, 43), .Size = New System.Drawing.Size(110, 22)}
        Me.txtNaziv = New System.Windows.Forms.TextBox With {.Name = "txtNaziv", .Location = New System.Drawing.Point(122, 40), .Size = New System.Drawing.Size(328, 24), .MaxLength = 100}
        Me.lblLocation = New System.Windows.Forms.Label With {.Name = "lblLocation", .Text = "Lokacija:", .Location = New System.Drawing.Point(10, 73), .Size = New System.Drawing.Size(110, 22)}
        Me.cmbLocation = New System.Windows.Forms.ComboBox With {.Name = "cmbLocation", .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(122, 70), .Size = New System.Drawing.Size(328, 24)}
        Me.lblCompanyCaption = New System.Windows.Forms.Label With {.Name = "lblCompanyCaption", .Text = "Partner:", .Location = New System.Drawing.Point(10, 103), .Size = New System.Drawing.Size(110, 22)}
        Me.lblCompany = New System.Windows.Forms.Label With {.Name = "lblCompany", .Location = New System.Drawing.Point(122, 103), .Size = New System.Drawing.Size(290, 22)}
        Me.btnListCompany = New Infragistics.Win.Misc.UltraButton With {.Name = "btnListCompany", .Text = "...", .Location = New System.Drawing.Point(418, 99), .Size = New System.Drawing.Size(32, 26)}
        Me.lblNumeric = New System.Windows.Forms.Label With {.Name = "lblNumeric", .Text = "Kapacitet:", .Location = New System.Drawing.Point(10, 133), .Size = New System.Drawing.Size(110, 22)}
        Me.neNumeric = New System.Windows.Forms.NumericUpDown With {.Name = "neNumeric", .DecimalPlaces = 2, .Maximum = 100000000D, .Location = New System.Drawing.Point(122, 130), .Size = New System.Drawing.Size(120, 24)}
        Me.cbActive = New System.Windows.Forms.CheckBox With {.Name = "cbActive", .Text = "Aktivan", .Location = New System.Drawing.Point(260, 131), .Size = New System.Drawing.Size(90, 24)}
        Me.cbPrivate = New System.Windows.Forms.CheckBox With {.Name = "cbPrivate", .Text = "Privatni", .Location = New System.Drawing.Point(360, 131), .Size = New System.Drawing.Size(90, 24)}
        Me.lblOpis = New System.Windows.Forms.Label With {.Name = "lblOpis", .Text = "Opis:", .Location = New System.Drawing.Point(10, 163), .Size = New System.Drawing.Size(110, 22)}
        Me.txtOpis = New System.Windows.Forms.TextBox With {.Name = "txtOpis", .Multiline = True, .MaxLength = 500, .Location = New System.Drawing.Point(122, 160), .Size = New System.Drawing.Size(328, 70)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New System.Drawing.Point(250, 244), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(354, 244), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTip, Me.lblNaziv, Me.txtNaziv, Me.lblLocation, Me.cmbLocation, Me.lblCompanyCaption, Me.lblCompany, Me.btnListCompany, Me.lblNumeric, Me.neNumeric, Me.cbActive, Me.cbPrivate, Me.lblOpis, Me.txtOpis, Me.btnSave, Me.btnClose})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 286)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Resource"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resurs"
    End Sub
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lblCompanyCaption As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents btnListCompany As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNumeric As System.Windows.Forms.Label
    Friend WithEvents neNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbActive As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

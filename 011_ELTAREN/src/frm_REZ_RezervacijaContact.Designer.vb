<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_REZ_RezervacijaContact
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
        Me.lblRezervacija = New System.Windows.Forms.Label With {.Name = "lblRezervacija", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(440, 22)}
        Me.lblContactCaption = New System.Windows.Forms.Label With {.Name = "lblContactCaption", .Text = "Gost:", .Location = New System.Drawing.Point(10, 43), .Size = New System.Drawing.Size(110, 22)}
        Me.lblContact = New System.Windows.Forms.Label With {.Name = "lblContact", .Location = New System.Drawing.Point(122, 43), .Size = New System.Drawing.Size(290, 22)}
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton With {.Name = "btnListContacts", .Text = "...", .Location = New System.Drawing.Point(418, 39), .Size = New System.Drawing.Size(32, 26)}
        Me.lblIspravaCaption = New System.Windows.Forms.Label With {.Name = "lblIspravaCaption", .Text = "Isprava:", .Location = New System.Drawing.Point(10, 73), .Size = New System.Drawing.Size(110, 22)}
        Me.lblIsprava = New System.Windows.Forms.Label With {.Name = "lblIsprava", .Location = New System.Drawing.Point(122, 73), .Size = New System.Drawing.Size(290, 22)}
        Me.btnListIsprave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnListIsprave", .Text = "...", .Location = New System.Drawing.Point(418, 69), .Size = New System.Drawing.Size(32, 26)}
        Me.lblIspravaBroj = New System.Windows.Forms.Label With {.Name = "lblIspravaBroj", .Text = "Broj isprave:", .Location = New System.Drawing.Point(10, 103), .Size = New System.Drawing.Size(110, 22)}
        Me.txtIspravaBroj = New System.Windows.Forms.TextBox With {.Name = "txtIspravaBroj", .MaxLength = 50, .Location = New System.Drawing.Point(122, 100), .Size = New System.Drawing.Size(328, 24)}
        Me.lblUsluga = New System.Windows.Forms.Label With {.Name = "lblUsluga", .Text = "Usluga:", .Location = New System.Drawing.Point(10, 133), .Size = New System.Drawing.Size(110, 22)}
        Me.txtUsluga = New System.Windows.Forms.TextBox With {.Name = "txtUsluga", .MaxLength = 50, .Location = New System.Drawing.Point(122, 130), .Size = New System.Drawing.Size(328, 24)}
        Me.lblDate = New System.Windows.Forms.Label With {.Name = "lblDate", .Text = "Od - do:", .Location = New System.Drawing.Point(10, 163), .Size = New System.Drawing.Size(110, 22)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker With {.Name = "dtStart", .Format = System.Windows.Forms.DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Location = New System.Drawing.Point(122, 160), .Size = New System.Drawing.Size(160, 24)}
        Me.dtStop = New System.Windows.Forms.DateTimePicker With {.Name = "dtStop", .Format = System.Windows.Forms.DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Location = New System.Drawing.Point(290, 160), .Size = New System.Drawing.Size(160, 24)}
        Me.lblOpis = New System.Windows.Forms.Label With {.Name = "lblOpis", .Text = "Napomena:", .Location = New System.Drawing.Point(10, 193), .Size = New System.Drawing.Size(110, 22)}
        Me.txtOpis = New System.Windows.Forms.TextBox With {.Name = "txtOpis", .Multiline = True, .MaxLength = 500, .Location = New System.Drawing.Point(122, 190), .Size = New System.Drawing.Size(328, 60)}
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton With {.Name = "btnEdit", .Text = "Uredi", .Location = New System.Drawing.Point(42, 264), .Size = New System.Drawing.Size(96, 30)}
        Me.btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New System.Drawing.Point(146, 264), .Size = New System.Drawing.Size(96, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton With {.Name = "btnCancel", .Text = "Odustani", .Location = New System.Drawing.Point(250, 264), .Size = New System.Drawing.Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(354, 264), .Size = New System.Drawing.Size(96, 30)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRezervacija, Me.lblContactCaption, Me.lblContact, Me.btnListContacts, Me.lblIspravaCaption, Me.lblIsprava, Me.btnListIsprave, Me.lblIspravaBroj, Me.txtIspravaBroj, Me.lblUsluga, Me.txtUsluga, Me.lblDate, Me.dtStart, Me.dtStop, Me.lblOpis, Me.txtOpis, Me.btnEdit, Me.btnSave, Me.btnCancel, Me.btnClose})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 306)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_REZ_RezervacijaContact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gost rezervacije"
    End Sub
    Friend WithEvents lblRezervacija As System.Windows.Forms.Label
    Friend WithEvents lblContactCaption As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblIspravaCaption As System.Windows.Forms.Label
    Friend WithEvents lblIsprava As System.Windows.Forms.Label
    Friend WithEvents btnListIsprave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblIspravaBroj As System.Windows.Forms.Label
    Friend WithEvents txtIspravaBroj As System.Windows.Forms.TextBox
    Friend WithEvents lblUsluga As System.Windows.Forms.Label
    Friend WithEvents txtUsluga As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStop As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class

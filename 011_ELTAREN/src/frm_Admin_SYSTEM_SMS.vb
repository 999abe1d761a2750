''' <summary>
''' SMS system settings (DB_SETTINGS SET_SMS_ACTIVATED, SMS_*): SMS on or off, the SMS service account and
''' sender name, and the message texts sent for reservations, statements (IOS), offers, bills and payments.
''' </summary>
Public Class frm_Admin_SYSTEM_SMS
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke SMS poruka")
        Dim d As Func(Of Object) = Function() G_Postavke_DB
        AddField(d, "SET_SMS_ACTIVATED", "SMS poruke uključene", "SET_SMS_ACTIVATED")
        AddField(d, "SMS_USERNAME", "Korisničko ime", "SMS_USERNAME")
        AddField(d, "SMS_PASSWORD", "Lozinka", "SMS_PASSWORD")
        AddField(d, "SMS_NAZIV", "Naziv pošiljatelja", "SMS_NAZIV")
        AddField(d, "SMS_REZERVACIJA", "Poruka - rezervacija", "SMS_REZERVACIJA")
        AddField(d, "SMS_IOS", "Poruka - IOS", "SMS_IOS")
        AddField(d, "SMS_PONUDA", "Poruka - ponuda", "SMS_PONUDA")
        AddField(d, "SMS_RACUN", "Poruka - račun", "SMS_RACUN")
        AddField(d, "SMS_UPLATA", "Poruka - uplata", "SMS_UPLATA")
        FinishLayout()
        CType(FieldControl("SMS_PASSWORD"), TextBox).UseSystemPasswordChar = True
    End Sub

    Protected Overrides Function ValidateData() As String
        If CType(FieldControl("SET_SMS_ACTIVATED"), CheckBox).Checked AndAlso FieldControl("SMS_USERNAME").Text.Trim = "" Then Return "Unesite korisničko ime SMS servisa!"
        Return MyBase.ValidateData()
    End Function
End Class

''' <summary>
''' Holds SMS login and sender name, read from G_Postavke_DB whenever an instance is constructed.
''' </summary>
Public Class BASE_SMS
    Public SMS_USERNAME As String = G_Postavke_DB.SMS_USERNAME
    Public SMS_PASSWORD As String = G_Postavke_DB.SMS_PASSWORD
    Public SMS_SENDER As String = G_Postavke_DB.SMS_NAZIV
End Class

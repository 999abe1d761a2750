''' <summary>
''' The credentials typed on a login screen. LogIn looks the user up and puts the result in
''' G_Korisnik_Logged: the user when name and password match, otherwise an empty user whose
''' CanUserLogin is False. A user found also loads the town, post-code and country lists
''' (AutoCompleteCityZipCountry) before any card that binds them opens.
''' </summary>
Public Class BASE_LOGIN

    Public Property USER_NAME As String
    Public Property PASSWORD As String

    Public Sub New(ByVal sUserName As String, ByVal sPassword As String)
        USER_NAME = sUserName
        PASSWORD = sPassword
    End Sub

    Public Function LogIn() As BASE_User
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dt As DataTable = oDB.BASE_USER_GetByCredentials(USER_NAME, PASSWORD)
            If dt.Rows.Count > 0 Then
                G_Korisnik_Logged = New BASE_User(dt.Rows(0))
                AutoCompleteCityZipCountry()
            Else
                G_Korisnik_Logged = New BASE_User
            End If
        Finally
            oDB.Dispose()
        End Try
        Return G_Korisnik_Logged
    End Function

End Class

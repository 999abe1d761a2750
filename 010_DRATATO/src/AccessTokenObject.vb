''' <summary>
''' Holds a token string, its type and an integer expires_in value as settable properties.
''' </summary>
Public Class AccessTokenObject
    Public Property access_token As String
    Public Property token_type As String
    Public Property expires_in As Int32
End Class

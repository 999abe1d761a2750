''' <summary>
''' Takes a token string in its constructor, but the constructor neither stores nor uses it, and the
''' class holds no state.
''' </summary>
Public Class BASE_DROPBOX
    Sub New(ByVal dropboxToken As String)

    End Sub
End Class

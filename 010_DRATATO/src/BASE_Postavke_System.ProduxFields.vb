Partial Public Class BASE_Postavke_System

    ' PRODUX link: folder and web login (DB_SETTINGS.PRODUX_PATH, SET_PRODUX_USERNAME, SET_PRODUX_PASSWORD).
    Public PRODUX_PATH As String
    Public PRODUX_USERNAME As String
    Public PRODUX_PASSWORD As String

End Class

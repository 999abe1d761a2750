''' <summary>
''' Local settings ELTAREN reads and no part of the class declared: the folder documents are kept in
''' while the program works offline, the connection string of the external project database, and the
''' addresses of the e-invoice intermediary's and the FIS sales connector's services ("": the code's own).
''' Saved and loaded with the other fields of the local settings file; optional, so settings files
''' written before they existed still deserialize, and read as "" until set.
''' </summary>
Partial Public Class BASE_Postavke_Local

    <System.Runtime.Serialization.OptionalField()> Private m_TELRAVO_PATH_OFFLINE As String
    <System.Runtime.Serialization.OptionalField()> Private m_EXTERN_TELRAVO As String
    <System.Runtime.Serialization.OptionalField()> Private m_FIN_ERACUN_URL As String
    <System.Runtime.Serialization.OptionalField()> Private m_FIS_API_URL As String

    Public Property TELRAVO_PATH_OFFLINE As String
        Get
            Return If(m_TELRAVO_PATH_OFFLINE, "")
        End Get
        Set(value As String)
            m_TELRAVO_PATH_OFFLINE = value
        End Set
    End Property

    Public Property EXTERN_TELRAVO As String
        Get
            Return If(m_EXTERN_TELRAVO, "")
        End Get
        Set(value As String)
            m_EXTERN_TELRAVO = value
        End Set
    End Property

    Public Property FIN_ERACUN_URL As String
        Get
            Return If(m_FIN_ERACUN_URL, "")
        End Get
        Set(value As String)
            m_FIN_ERACUN_URL = value
        End Set
    End Property

    Public Property FIS_API_URL As String
        Get
            Return If(m_FIS_API_URL, "")
        End Get
        Set(value As String)
            m_FIS_API_URL = value
        End Set
    End Property

End Class

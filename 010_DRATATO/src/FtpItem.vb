' Holds one file's record: its original name, its name on the server, and two Guids, one for a
' note and one for the file itself, all set by the constructor and readable or replaceable through
' properties.
Imports System.Data.SqlClient

Friend Class FtpItem

    Private m_sFileNameOrig As String
    Private m_sFileNameSer As String
    Private m_gFILEID As Guid
    Private m_NOTE_ID As Guid

    Public Property FILE_ID() As Guid
        Get
            Return m_gFILEID
        End Get
        Set(ByVal value As Guid)
            m_gFILEID = value
        End Set
    End Property

    Public Property NOTE_ID() As Guid
        Get
            Return m_NOTE_ID
        End Get
        Set(ByVal value As Guid)
            m_NOTE_ID = value
        End Set
    End Property

    Public Property FILE_NAME_ORIG() As String
        Get
            Return Me.m_sFileNameOrig
        End Get
        Set(ByVal value As String)
            Me.m_sFileNameOrig = value
        End Set
    End Property

    Public Property FILE_NAME_SERVER() As String
        Get
            Return Me.m_sFileNameSer
        End Get
        Set(ByVal value As String)
            Me.m_sFileNameSer = value
        End Set
    End Property

    ''' <summary>
    ''' The note Guid comes before the file Guid here, the reverse of the field order, so positional
    ''' callers must keep that order or the two ids swap silently.
    ''' </summary>
    Public Sub New(ByVal sFilOrig As String, ByVal sFileSer As String, ByVal gNOTE_ID As Guid, ByVal gFILE_ID As Guid)
        FILE_NAME_ORIG = sFilOrig
        FILE_NAME_SERVER = sFileSer
        NOTE_ID = gNOTE_ID
        FILE_ID = gFILE_ID
    End Sub

End Class

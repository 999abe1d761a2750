''' <summary>
''' Represents one stored link with its name, target, delete flag, creator and note. The ID
''' constructor reads a single row through DAL_DB_LINK and maps its columns onto the properties. A
''' missing record, like any load error, is shown to the user in a message box and then rethrown.
''' The parameterless constructor leaves every value at its default for the caller to set.
''' </summary>
Public Class cls_Link

    Private m_ID As Integer
    Private m_NAZIV As String
    Private m_LINK As String
    ''' <summary>
    ''' The flag is only stored and exposed here; nothing in this class checks it.
    ''' </summary>
    Private m_CAN_DELETE As Boolean
    Private m_KOR_CREATED_ID As Integer
    Private m_KOR_CREATED As String
    Public NAPOMENA As String
    Public DATE_CREATED As Date

    Public Property KOR_CREATED_ID() As Integer
        Get
            Return m_KOR_CREATED_ID
        End Get
        Set(value As Integer)
            m_KOR_CREATED_ID = value
        End Set
    End Property

    Public Property KOR_CREATED() As String
        Get
            Return m_KOR_CREATED
        End Get
        Set(value As String)
            m_KOR_CREATED = value
        End Set
    End Property

    Public Property CAN_DELETE() As Boolean
        Get
            Return m_CAN_DELETE
        End Get
        Set(value As Boolean)
            m_CAN_DELETE = value
        End Set
    End Property

    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(value As String)
            m_NAZIV = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property LINK() As String
        Get
            Return m_LINK
        End Get
        Set(value As String)
            m_LINK = value
        End Set
    End Property

    Public Sub New(ByVal iID As Integer)
        Dim dal As New DAL_DB_LINK(G_ConString)
        Try
            ' Only row 0 is read. Any further rows returned for the same ID are ignored.
            Dim vT = dal.LINKOVI_GetByID(iID)
            If vT.Rows.Count > 0 Then
                Me.ID = GetValue(vT.Rows(0), "LNK_ID")
                Me.NAZIV = GetValue(vT.Rows(0), "LNK_NAZIV")
                Me.LINK = GetValue(vT.Rows(0), "LNK_LINK")
                Me.CAN_DELETE = GetValue(vT.Rows(0), "LNK_CAN_DELETE")
                Me.KOR_CREATED = GetValue(vT.Rows(0), "USER_CREATED")
                Me.KOR_CREATED_ID = GetValue(vT.Rows(0), "LNK_KOR_ID")
                ' This is the only column read with GetStringValue; all the others go through
                ' GetValue.
                Me.NAPOMENA = GetStringValue(vT.Rows(0), "LNK_NAPOMENA")
                Me.DATE_CREATED = GetValue(vT.Rows(0), "LNK_DATE_CREATED")
            Else
                ' Thrown inside the Try, so it reaches the Catch below. There it is shown and
                ' rethrown, and its empty inner exception becomes the new InnerException.
                Throw New Exception("Ne postoji!", New Exception())
            End If
        Catch ex As Exception
            ' Every failure is displayed as an Info message before being rethrown, including data
            ' access errors. A caller that also shows the error will display it a second time.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub New()

    End Sub
End Class

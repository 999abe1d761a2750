''' <summary>
''' Holds outcome counters and two texts as plain read/write properties with no validation, so
''' callers update them directly and the counts need not add up to the total.
''' </summary>
Public Class cls_PN_SincResult
    Private m_NUM_TOTAL As Integer
    Private m_NUM_OK As Integer
    Private m_NUM_DUPLICATED As Integer
    Private m_NUM_ERROR As Integer
    Private m_NAZIV As String
    Private m_ERROR_STRING As String

    Public Property ERROR_STRING() As String
        Get
            Return m_ERROR_STRING
        End Get
        Set(ByVal value As String)
            m_ERROR_STRING = value
        End Set
    End Property
    Public Property NUM_TOTAL() As Integer
        Get
            Return m_NUM_TOTAL
        End Get
        Set(ByVal value As Integer)
            m_NUM_TOTAL = value
        End Set
    End Property
    Public Property NUM_OK() As Integer
        Get
            Return m_NUM_OK
        End Get
        Set(ByVal value As Integer)
            m_NUM_OK = value
        End Set
    End Property
    Public Property NUM_DUPLICATED() As Integer
        Get
            Return m_NUM_DUPLICATED
        End Get
        Set(ByVal value As Integer)
            m_NUM_DUPLICATED = value
        End Set
    End Property
    Public Property NUM_ERROR() As Integer
        Get
            Return m_NUM_ERROR
        End Get
        Set(ByVal value As Integer)
            m_NUM_ERROR = value
        End Set
    End Property

    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
        End Set
    End Property

    ''' <summary>
    ''' Starts every counter at 0 and both strings as empty strings rather than Nothing, so callers
    ''' can add to the counters or append to the strings without null checks.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        NUM_TOTAL = 0
        NUM_OK = 0
        NUM_DUPLICATED = 0
        NUM_ERROR = 0
        NAZIV = ""
        ERROR_STRING = ""

    End Sub
End Class

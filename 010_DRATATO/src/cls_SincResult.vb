''' <summary>
''' Carries the outcome of one synchronization run: total, successful, duplicated and failed counts,
''' plus a name and error text. Callers fill in every count, and the class does no arithmetic, so
''' NUM_TOTAL is not kept equal to the sum of the others.
''' </summary>
Public Class cls_SincResult
    Private m_NUM_OK As Integer
    Private m_NUM_DUPLICATED As Integer
    Private m_NUM_ERROR As Integer
    Private m_NAZIV As String

    Public Property ERROR_STRING As String

    Public Property NUM_TOTAL As Integer
    Public Property NUM_OK As Integer
        Get
            Return m_NUM_OK
        End Get
        Set(ByVal value As Integer)
            m_NUM_OK = value
        End Set
    End Property
    Public Property NUM_DUPLICATED As Integer
        Get
            Return m_NUM_DUPLICATED
        End Get
        Set(ByVal value As Integer)
            m_NUM_DUPLICATED = value
        End Set
    End Property
    Public Property NUM_ERROR As Integer
        Get
            Return m_NUM_ERROR
        End Get
        Set(ByVal value As Integer)
            m_NUM_ERROR = value
        End Set
    End Property
    Public Property NAZIV As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
        End Set
    End Property
    ''' <summary>
    ''' Counters start at zero and strings start empty, so NAZIV and ERROR_STRING are not Nothing on
    ''' a fresh result.
    ''' </summary>
    Sub New()
        NUM_TOTAL = 0
        NUM_OK = 0
        NUM_DUPLICATED = 0
        NUM_ERROR = 0
        NAZIV = ""
        ERROR_STRING = ""
    End Sub
End Class

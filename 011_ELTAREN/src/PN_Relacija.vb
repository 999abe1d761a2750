' Holds one PN_RELACIJE record, with its key, name and KM value, and reads and writes it through
' DAL_DB_PUTNI_NALOZI. REFRESH looks the record up by ID. The ID constructor, Insert and Update
' each end with REFRESH, so the object holds the stored values after any of them.
Imports DRATATO.mod_Global
Public Class PN_Relacija
    Private m_KM As Double
    Private m_ID As Integer
    Private m_RELACIJA As String

    Public Property RELACIJA() As String
        Get
            Return m_RELACIJA
        End Get
        Set(ByVal Value As String)
            m_RELACIJA = Value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    Public Property KM() As Double
        Get
            Return m_KM
        End Get
        Set(ByVal Value As Double)
            m_KM = Value
        End Set
    End Property
    ''' <summary>
    ''' If no row matches ID, the fields keep their previous values and no error is raised.
    ''' </summary>
    Public Sub REFRESH()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try

            Dim dt As DataTable = da.PN_RELACIJE_GetByID(Me.ID)
            If dt.Rows.Count > 0 Then
                Me.ID = GetValue(dt.Rows(0), "REL_ID")
                Me.KM = GetValue(dt.Rows(0), "REL_KM")
                Me.RELACIJA = GetValue(dt.Rows(0), "REL_NAZIV")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.REFRESH()
    End Sub
    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            ' The DAL returns the new key, which must be in ID before REFRESH can find the row.
            Me.ID = da.PN_RELACIJE_Insert(Me)
            Me.REFRESH()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            da.PN_RELACIJE_Update(Me)
            Me.REFRESH()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' The object is neither reloaded nor cleared, so ID still holds the removed key afterwards.
    ''' </summary>
    Public Sub Delete()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            da.PN_RELACIJE_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

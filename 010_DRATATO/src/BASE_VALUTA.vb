''' <summary>
''' Holds one VAL_ID/VAL_NAZIV/VAL_TECAJ record in memory and moves it to and from the database.
''' Each call builds a new DAL_DB_BASE_MODUL on G_ConString. The ID constructor sets ID first and
''' then calls Refresh, so an object built that way is loaded at once. The empty constructor leaves
''' every field at its default, ready for Insert. Insert and Update hand the whole object to the
''' data layer, while Delete and Refresh use only ID.
''' </summary>
Public Class BASE_VALUTA

    Private m_ID As Integer
    Private m_NAZIV As String
    Private m_TECAJ As Double
    Public Property TECAJ() As Double
        Get
            Return m_TECAJ
        End Get
        Set(ByVal value As Double)
            m_TECAJ = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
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
    Public Sub Refresh()
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dt As DataTable = oDB.BASE_VALUTE_GetByID(ID)
            ' When no row matches ID, the current property values stay as they were and no error
            ' is raised.
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "VAL_ID")
                NAZIV = GetValue(dt.Rows(0), "VAL_NAZIV")
                TECAJ = GetValue(dt.Rows(0), "VAL_TECAJ")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The error is first shown to the user. It is then thrown again as a new exception
            ' that carries the message and the original's inner exception, not the original
            ' exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()
    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oDB.BASE_VALUTE_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oDB.BASE_VALUTE_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oDB.BASE_VALUTE_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

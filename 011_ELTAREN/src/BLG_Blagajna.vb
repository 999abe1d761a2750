' Keeps one BLG record, an ID and a name, in step with the database through a DAL_DB_BLAGAJNA
' object built from the global connection string. Insert and Update write the object and then call
' Refresh, which reloads the fields by ID, so the properties end up holding what the database
' returned.
Imports DRATATO.DB_Common_01
Imports DRATATO.mod_Global
Public Class BLG_Blagajna
    Private m_ID As Integer
    Private m_NAZIV As String
    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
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
    ''' <summary>
    ''' Loads the record at once; if no row matches, NAZIV stays Nothing and ID keeps the value
    ''' passed in.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.Refresh()
    End Sub
    Public Sub New()
    End Sub
    Public Sub Insert()
        Dim dal2 As New DAL_DB_BLAGAJNA(G_ConString)
        Try
            ' The insert's return value becomes the ID, so the following Refresh reads back the
            ' newly stored row.
            Me.ID = dal2.BLAGAJNE_Insert(Me)
            Me.Refresh()
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim dal2 As New DAL_DB_BLAGAJNA(G_ConString)
        Try
            dal2.BLAGAJNE_Update(Me)
            Me.Refresh()
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim dal2 As New DAL_DB_BLAGAJNA(G_ConString)
        Try
            ' Only the ID is passed, and the object's fields keep their values after the row is
            ' deleted.
            dal2.BLAGAJNE_Delete(Me.ID)
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()
        Dim dal2 As New DAL_DB_BLAGAJNA(G_ConString)
        Try
            Dim dt As DataTable = dal2.BLAGAJNE_GetByID(Me.ID)
            ' Only the first row is read; an empty result leaves both properties unchanged.
            If dt.Rows.Count > 0 Then
                Me.ID = CType(mod_Global.GetValue(dt.Rows(0), "BLG_ID"), Integer)
                Me.NAZIV = CStr(mod_Global.GetValue(dt.Rows(0), "BLG_NAME"))
            End If
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

''' <summary>
''' Keeps one database entry (ID, NAZIV, OPIS) in step with its stored row through DAL_DB_BASE_MODUL
''' on G_ConString. Insert and Update write the object, then Refresh reloads the fields from
''' storage; Delete removes the row but leaves the fields as they are. Each failure is rethrown as a
''' plain Exception carrying the original message and inner exception.
''' </summary>
Public Class APP_DB_ITEM
    Public ID As Integer
    Public NAZIV As String
    Public OPIS As String
    ''' <summary>
    ''' Loads the stored values at once, so the row with iID should already exist.
    ''' </summary>
    Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Sub New()

    End Sub
    Public Sub Insert()
        Dim dal As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ' The ID comes back from the insert, and Refresh depends on it to reload the new row.
            ID = dal.APP_DATABASES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim dal As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            dal.APP_DATABASES_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim dal As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            dal.APP_DATABASES_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()
        Dim dal As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim du As DataTable = dal.APP_DATABASES_GetByID(ID)
            ' If no row matches, the fields keep their current values and no error is raised.
            If du.Rows.Count > 0 Then
                ID = CInt(GetValue(du.Rows(0), "DB_ID"))
                NAZIV = CStr(GetValue(du.Rows(0), "DB_NAZIV"))
                ' OPIS is filled from the DB_CONNECTION_STRING column.
                OPIS = CStr(GetValue(du.Rows(0), "DB_CONNECTION_STRING"))
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

' Keeps an integer ID and its NAZIV in step with one database row through DAL_DB_SERVIS. The ID
' constructor, Insert and Update all finish with Refresh, which reloads the row by ID.
Imports DRATATO
Public Class SER_STROJEVIOPREMA_LOKACIJA

    Public ID As Integer
    Public NAZIV As String

    Sub New(iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub
    Sub New()
    End Sub
    Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            ' The new key returned by the insert replaces ID, which is 0 on an object from the
            ' empty constructor, so Refresh reloads the stored row.
            ID = oDB.STROJEVIOPREMA_LOKACIJE_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.STROJEVIOPREMA_LOKACIJE_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.STROJEVIOPREMA_LOKACIJE_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim dt As DataTable = oDB.STROJEVIOPREMA_LOKACIJE_GetByID(Me.ID)
            ' An unmatched ID leaves both fields unchanged, with no error.
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "SOL_ID")
                NAZIV = GetValue(dt.Rows(0), "SOL_NAZIV")
            End If
        Catch ex As Exception
            ' Rethrown as a plain Exception keeping the caught message and its inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

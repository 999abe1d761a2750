''' <summary>
''' Holds one note status row and keeps it in step with the database through DAL_DB_CRM. Insert and
''' Update write the fields and then call Refresh, which reloads them through NOTE_STATUS_GetByID so
''' the object mirrors what was stored. Delete removes the row by ID only and does not reload.
''' </summary>
Public Class CRM_NoteStatus
    Public ID As Integer
    Public NAME As String
    Public IS_FINAL As Boolean
    Public IS_ACTIVE As Boolean
    Public COLOR As Integer
    Public TYPE_ID As Integer
    Public Sub New(iID As Integer)
        ID = iID
        ' Loads at once, so an ID with no row leaves every field except ID at its default value.
        Refresh()
    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_CRM(G_ConString)
        Try
            ' The returned value becomes ID, which the following Refresh needs in order to find
            ' the new row.
            ID = oDB.NOTE_STATUS_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_CRM(G_ConString)
        Try
            oDB.NOTE_STATUS_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_CRM(G_ConString)
        Try
            oDB.NOTE_STATUS_Delete(ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()
        Dim oDB As New DAL_DB_CRM(G_ConString)
        Try
            Dim dt As DataTable = oDB.NOTE_STATUS_GetByID(ID)
            ' With no row found, nothing is overwritten and no error is raised, so the object
            ' keeps whatever values it already had.
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "NS_ID")
                NAME = GetValue(dt.Rows(0), "NS_NAME")
                IS_FINAL = GetValue(dt.Rows(0), "NS_IS_FINAL")
                COLOR = GetValue(dt.Rows(0), "NS_COLOR")
                IS_ACTIVE = GetValue(dt.Rows(0), "NS_IS_ACTIVE")
                TYPE_ID = GetValue(dt.Rows(0), "NS_NT_ID")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

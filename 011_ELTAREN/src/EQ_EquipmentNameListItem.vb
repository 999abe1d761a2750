' Keeps one equipment-name list entry in step with its database row through DAL_DB_SERVIS. Refresh
' reloads ID, NAME and TYPE_ID by ID after the constructor load, after Insert and after Update.
Imports DRATATO
Public Class EQ_EquipmentNameListItem
    Public ID As Integer
    Public NAME As String
    Public TYPE_ID As Integer
    Sub New(iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub
    Sub New()
    End Sub
    Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            ' The insert call returns the new key, and storing it in ID lets the following Refresh
            ' find the row just written.
            ID = oDB.EQUIPMENT_NAMES_LIST_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_NAMES_LIST_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_NAMES_LIST_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim dt As DataTable = oDB.EQUIPMENT_NAMES_LIST_GetByID(Me.ID)
            ' An unmatched ID leaves all three fields as they were, without raising an error.
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "ENL_ID")
                NAME = GetValue(dt.Rows(0), "ENL_NAME")
                TYPE_ID = GetValue(dt.Rows(0), "ENL_TYPE_ID")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

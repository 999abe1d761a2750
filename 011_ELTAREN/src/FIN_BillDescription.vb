' Holds one bill description row and keeps it in step with the database through DAL_DB_FINANCE,
' creating a new data-access object on G_ConString in each method. Insert and Update send the
' whole object, then Refresh reloads the fields from the stored row, while Delete removes the row
' by ID only.
Imports DRATATO

Public Class FIN_BillDescription
#Region "Variable"
    Public ID As Integer
    Public NAZIV As String
    Public OPIS As String
    Public TIP_ID As Integer
    Public USER_ID As Integer
    Public USER_NAZIV As String
#End Region
#Region "Construstor"
    ''' <summary>
    ''' Loads the row for iID at once; if no row exists, every field except ID keeps its default.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub
#End Region
#Region "Methods"
    Public Sub Insert()
        Dim dbSQL As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The insert returns the new key, which Refresh needs in order to find the stored row.
            ID = dbSQL.BILL_DESCRIPTIONS_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim dbSQL As New DAL_DB_FINANCE(G_ConString)
        Try
            dbSQL.BILL_DESCRIPTIONS_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim dbSQL As New DAL_DB_FINANCE(G_ConString)
        Try
            dbSQL.BILL_DESCRIPTIONS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()
        Dim dbSQL As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim dt As DataTable = dbSQL.BILL_DESCRIPTIONS_GetByID(ID)
            ' With no matching row, the current field values are left unchanged.
            If dt.Rows.Count > 0 Then
                ID = CInt(GetValue(dt.Rows(0), "BD_ID"))
                NAZIV = CStr(GetValue(dt.Rows(0), "BD_NAME"))
                OPIS = CStr(GetValue(dt.Rows(0), "BD_OPIS"))
                USER_ID = CInt(GetValue(dt.Rows(0), "USR_ID"))
                USER_NAZIV = GetStringValue(dt.Rows(0), "USER_NAZIV")
            End If
        Catch ex As Exception
            ' The rethrown exception keeps the message and the inner exception, but not the
            ' original exception or its stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
End Class

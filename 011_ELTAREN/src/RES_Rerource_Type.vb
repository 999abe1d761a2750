' Holds one resource-type row (ID, name, class ID) and syncs it with the database through
' DAL_DB_RESOURCE, opening a new instance on G_ConString for each call. Insert and Update both end
' with Refresh, so after either call the fields reflect what the database returns for ID.
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports DRATATO.mod_Global

Public Class RES_Rerource_Type
    Public ID As Integer
    Public NAZIV As String
    Public CLASS_ID As Integer

    ''' <summary>
    ''' Loads at once; if no row matches iID, NAZIV stays Nothing and CLASS_ID stays 0.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            ' The insert call's return value becomes ID, and the following Refresh uses it as the
            ' key to reload the stored row.
            Me.ID = oDB.RES_RESOURCETYPES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            oDB.RES_RESOURCETYPES_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            oDB.RES_RESOURCETYPES_Delete(Me.ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Dim dTable As DataTable
        Try
            dTable = oDB.RES_RESOURCETYPES_GetByID(Me.ID)
            If dTable.Rows.Count > 0 Then
                Me.ID = GetValue(dTable.Rows(0), "RT_ID")
                Me.NAZIV = GetValue(dTable.Rows(0), "RT_NAZIV")
                Me.CLASS_ID = GetValue(dTable.Rows(0), "RT_CLASS_ID")
            End If
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

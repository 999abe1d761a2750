' Holds one reservation-status row (ID, name, header color) and reads and writes it through
' DAL_DB_RESOURCE, with a new instance on G_ConString for each call. Insert stores the returned
' key in ID and, like Update, finishes with Refresh so the fields mirror the stored row.
Imports DRATATO.mod_Global

Public Class RES_ResoutceRezervacijaStatus
    Public ID As Integer
    Public NAZIV As String
    ''' <summary>
    ''' Starts at -1, so a status built with New(), or one that Refresh finds no row for, carries -1
    ''' rather than 0. Refresh overwrites it only when a row is found.
    ''' </summary>
    Public HEADER_COLOR As Integer = -1

    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            Me.ID = oDB.RESOURCES_REZERVACIJE_STATUSI_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            oDB.RESOURCES_REZERVACIJE_STATUSI_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            oDB.RESOURCES_REZERVACIJE_STATUSI_Delete(Me.ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDB As New DAL_DB_RESOURCE(G_ConString)
        Dim dTable As DataTable
        Try
            dTable = oDB.RESOURCES_REZERVACIJE_STATUSI_GetByID(Me.ID)
            If dTable.Rows.Count > 0 Then
                Me.ID = GetValue(dTable.Rows(0), "RRS_ID")
                Me.NAZIV = GetValue(dTable.Rows(0), "RRS_NAME")
                Me.HEADER_COLOR = GetValue(dTable.Rows(0), "RRS_HEADER_COLOR")
            End If
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

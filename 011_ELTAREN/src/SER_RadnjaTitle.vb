' Holds one service-order action record (ID, name, flag and duration) and keeps it in step with
' the database through DAL_DB_SERVIS, which is built on the global connection string. Insert and
' Update both end with Refresh, so the fields always show what the database stored. Delete removes
' the record by ID but leaves the fields as they were. Each method catches any exception and
' throws a new one that keeps the caught exception's message and inner exception.
Imports DRATATO.mod_Global

Public Class SER_RadnjaTitle

    Public ID As Integer
    Public NAZIV As String
    Public IS_RADNJA As Boolean
    Public DURATION As Double

    ''' <summary>
    ''' Loads the record at once, so the given ID must already exist for the fields to be filled.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default so the caller can set them before Insert.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim MyDAL As New DAL_DB_SERVIS(G_ConString)
        Try
            ' The ID returned by the insert replaces the current one, and Refresh then reads the
            ' new row by that ID.
            ID = MyDAL.SERVISNINALOZI_RADNJE_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim MyDAL As New DAL_DB_SERVIS(G_ConString)
        Try
            MyDAL.SERVISNINALOZI_RADNJE_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim MyDAL As New DAL_DB_SERVIS(G_ConString)
        Try
            MyDAL.SERVISNINALOZI_RADNJE_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim MyDAL As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim dt As DataTable = MyDAL.SERVISNINALOZI_RADNJE_GetByID(ID)
            ' If no row matches, every field keeps its current value.
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "SNR_ID")
                NAZIV = GetValue(dt.Rows(0), "SNR_NAME")
                IS_RADNJA = GetValue(dt.Rows(0), "SNR_IS_RADNJA")
                DURATION = GetValue(dt.Rows(0), "SNR_DURATION")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

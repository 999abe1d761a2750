' Holds one calendar type (ID, name, header color) and keeps it in step with the database through
' DAL_DB_KALENDAR. Insert and Update both end with Refresh, so the object then shows what the
' store holds. Insert first takes the ID returned by the insert, so that Refresh can find the new
' row.
Imports System.Data.DataTable

Public Class CRM_KalendarTip

    Public ID As Integer
    Public NAZIV As String
    ''' <summary>
    ''' -1 stays as the color when the object was never loaded or when Refresh finds no row.
    ''' </summary>
    Public HEADER_COLOR As Integer = -1

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()

    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()

        Dim objDB As New DAL_DB_KALENDAR(G_ConString)
        Try
            Me.ID = objDB.KALENDAR_TIPOVI_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Update()

        Dim objDB As New DAL_DB_KALENDAR(G_ConString)
        Try
            objDB.KALENDAR_TIPOVI_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Delete()
        Dim objDB As New DAL_DB_KALENDAR(G_ConString)
        Try
            objDB.KALENDAR_TIPOVI_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim objDB As New DAL_DB_KALENDAR(G_ConString)
        Try
            Dim dtData As DataTable = objDB.KALENDAR_TIPOVI_GetByID(Me.ID)
            ' With no matching row, the fields keep their current values and no error is raised.
            If dtData.Rows.Count > 0 Then
                Me.ID = CInt(GetValue(dtData.Rows(0), "KT_ID"))
                Me.NAZIV = CStr(GetValue(dtData.Rows(0), "KT_NAME"))
                Me.HEADER_COLOR = CInt(GetValue(dtData.Rows(0), "KT_HEADER_COLOR"))

            End If


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

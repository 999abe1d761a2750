' Holds one cost-type record, its ID and name, and loads, inserts, updates or deletes it through a
' DAL_DB_SKLADISTA built from G_ConString. The ID constructor loads the record at once through
' Refresh, while Insert stores the returned key in ID so that Update and Delete can use it.
Imports DRATATO.mod_Global
Imports System.Data.SqlClient

Public Class RM_ZavisniTrosakVrsta

    Public ID As Integer
    Public NAZIV As String

    '-----------REFRESH RECORD
    Public Sub Refresh()
        Dim dao As New DAL_DB_SKLADISTA(G_ConString)

        Try
            Dim dt As DataTable
            dt = dao.RM_ZAVISNI_TROSKOVI_VRSTE_GetByID(ID)

            ' When no row matches, the fields keep their current values and no error is raised.
            If dt.Rows.Count > 0 Then

                ID = GetValue(dt.Rows(0), "ZTV_ID")
                NAZIV = GetValue(dt.Rows(0), "ZTV_NAME")

            Else
            End If

        Catch ex As Exception
            ' The error is shown to the user here and then still rethrown to the caller.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The new exception carries only the message and the original inner exception, not ex
            ' itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    '-----------CONSTRUCTOR

    Public Sub New(ByVal iID As Integer)
        ID = iID

        Refresh()
    End Sub
    Public Sub New()
        'new record
    End Sub


    '---------Insert

    Public Sub Insert()
        Dim dao As New DAL_DB_SKLADISTA(G_ConString)
        Try
            ID = dao.RM_ZAVISNI_TROSKOVI_VRSTE_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    '----------update

    Public Sub Update()
        Dim dao As New DAL_DB_SKLADISTA(G_ConString)
        Try
            dao.RM_ZAVISNI_TROSKOVI_VRSTE_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    '-----------delete

    Public Sub Delete()
        Dim dao As New DAL_DB_SKLADISTA(G_ConString)
        Try
            dao.RM_ZAVISNI_TROSKOVI_VRSTE_Delete(ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try


    End Sub

End Class

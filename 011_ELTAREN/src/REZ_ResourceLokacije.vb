' Wraps one resource-location row as an ID and a name. It loads the row by key through
' DAL_DB_RESOURCE and writes it back through the insert, update and delete calls on that same
' layer. Each method builds its own DAL_DB_RESOURCE on DRATATO.G_ConString.
Imports System.Data.SqlClient
Public Class REZ_ResourceLokacije

    Public ID As Integer
    Public NAZIV As String

    Public Sub New(ByVal iID As Integer)
        Dim Dal As New DAL_DB_RESOURCE(DRATATO.G_ConString)
        Try
            Dim Tabela As DataTable = Dal.RES_RESOURCELOCATIONS_GetByID(iID)
            ' Only the first row is read, and an empty table raises the not-found exception so the
            ' same catch handles it.
            If Tabela.Rows.Count > 0 Then
                Me.ID = DRATATO.GetValue(Tabela.Rows(0), "RL_ID")
                Me.NAZIV = DRATATO.GetValue(Tabela.Rows(0), "RL_NAZIV")
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            ' The message box is shown before the rethrow, so the caller still gets an exception.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim dal As New DAL_DB_RESOURCE(DRATATO.G_ConString)
        Try
            ' The value returned by the insert becomes ID, which Update and Delete then use.
            Me.ID = dal.RES_RESOURCELOCATIONS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim dal As New DAL_DB_RESOURCE(DRATATO.G_ConString)
        Try
            dal.RES_RESOURCELOCATIONS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim dal As New DAL_DB_RESOURCE(DRATATO.G_ConString)
        Try
            dal.RES_RESOURCELOCATIONS_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

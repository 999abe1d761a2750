' Wraps one storage-location row: its ID and name plus the owning SKLADISTE's ID and name, all
' loaded by key through DAL_DB_SKLADISTA. Insert and Update pass the whole object back to that
' layer, while Delete passes only ID. Each call builds its own DAL_DB_SKLADISTA on
' DRATATO.G_ConString.
Imports System.Data.SqlClient
Public Class RM_SkladisteLokacije

    Public ID As Integer
    Public NAZIV As String
    Public SKLADISTE_ID As Integer
    Public SKLADISTE_NAZIV As String

    Public Sub New(ByVal iID As Integer)
        Dim Dal As New DAL_DB_SKLADISTA(DRATATO.G_ConString)
        Try
            Dim Tabela As DataTable = Dal.SKLADISTALOKACIJE_GetByID(iID)
            If Tabela.Rows.Count > 0 Then
                Me.ID = DRATATO.GetValue(Tabela.Rows(0), "SL_ID")
                Me.NAZIV = DRATATO.GetValue(Tabela.Rows(0), "SL_NAZIV")
                Me.SKLADISTE_ID = DRATATO.GetValue(Tabela.Rows(0), "SL_SKLAD_ID")
                ' SKL_NAME lies outside the SL_ columns, so the row from SKLADISTALOKACIJE_GetByID
                ' has to carry it too, and it is read with GetStringValue rather than GetValue.
                Me.SKLADISTE_NAZIV = DRATATO.GetStringValue(Tabela.Rows(0), "SKL_NAME")
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Callers get a new exception with the caught message and inner exception, after the
            ' message box has shown.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim dal As New DAL_DB_SKLADISTA(DRATATO.G_ConString)
        Try
            Me.ID = dal.SKLADISTALOKACIJE_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim dal As New DAL_DB_SKLADISTA(DRATATO.G_ConString)
        Try
            dal.SKLADISTALOKACIJE_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim dal As New DAL_DB_SKLADISTA(DRATATO.G_ConString)
        Try
            ' Only ID is sent, so it must come from the ID constructor or from Insert.
            dal.SKLADISTALOKACIJE_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

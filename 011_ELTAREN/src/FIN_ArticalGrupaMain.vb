' Holds one main article group record (ID, NAZIV) and keeps it in step with the database through
' DAL_DB_FINANCE. Each call builds a new data-access object from the global G_ConString.
' Constructing with an ID loads the name at once. Insert writes the object and stores the ID it
' gets back, while Update and Delete send Me or ID. Failures are rethrown as a new Exception that
' carries the message and the original's inner exception.
Imports DRATATO.mod_Global

Public Class FIN_ArticalGrupaMain
    Property ID As Integer
    Property NAZIV As String

    Public Sub Refresh()
        Dim _fina As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim tbl_art As DataTable = _fina.ARTIKALGRUPEMAIN_GetByID(ID)
            ' When no row matches, ID and NAZIV keep their current values and no error is raised.
            If tbl_art.Rows.Count > 0 Then
                ID = GetValue(tbl_art.Rows(0), "AGM_ID")
                NAZIV = GetValue(tbl_art.Rows(0), "AGM_NAME")
            Else
            End If
        Catch ex As Exception
            ' Refresh shows the error to the user before rethrowing it, so a failing lookup in the
            ' constructor does both.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()
    End Sub

    Public Sub Insert()
        Dim _fina As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The value returned by the insert replaces ID, so later Update or Delete calls target
            ' the new row.
            ID = _fina.ARTIKALGRUPEMAIN_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim _fina As New DAL_DB_FINANCE(G_ConString)
        Try
            _fina.ARTIKALGRUPEMAIN_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim _fina As New DAL_DB_FINANCE(G_ConString)
        Try
            _fina.ARTIKALGRUPEMAIN_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

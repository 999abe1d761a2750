' Holds one article group record, with its parent group and linked account, and moves it to and
' from the database through DAL_DB_FINANCE built on G_ConString. Refresh fills the public fields
' from the row matching ID. Insert stores the returned key back into ID, while Update and Delete
' act on the current fields and ID. The ID constructor loads at once, and the empty one leaves
' defaults to fill before Insert.
Imports DRATATO

Public Class FIN_ArticalGrupa

    Public ID As Integer
    Public NAZIV As String
    Public NAD_GRUPA_ID As Integer
    Public NAD_GRUPA_NAZIV As String
    Public KONTO_ID As Integer
    Public KONTO_BROJ As String
    Public KONTO_NAZIV As String
    Public SIFRA_PREFIX As String
    Public COLOR As Integer

#Region "BASIC"

    Public Sub Refresh()
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim oTable As DataTable
            oTable = DAL_DB_FIN__.ARTIKALGRUPE_GetByID(ID)

            ' When no row matches, every field keeps its current value, so an unknown ID raises no
            ' error here.
            If oTable.Rows.Count > 0 Then
                ID = CInt(GetValue(oTable.Rows(0), "AG_ID"))
                NAZIV = CStr(GetValue(oTable.Rows(0), "AG_NAME"))
                NAD_GRUPA_ID = CInt(GetValue(oTable.Rows(0), "AG_AGM_ID"))
                NAD_GRUPA_NAZIV = CStr(GetValue(oTable.Rows(0), "AGM_NAME"))
                KONTO_ID = CInt(GetValue(oTable.Rows(0), "AG_KNT_ID"))
                KONTO_BROJ = CStr(GetValue(oTable.Rows(0), "KNT_BROJ"))
                KONTO_NAZIV = CStr(GetValue(oTable.Rows(0), "KNT_NAZIV"))
                SIFRA_PREFIX = CStr(GetValue(oTable.Rows(0), "AG_SIFRA_PREFIX"))
                COLOR = CInt(GetValue(oTable.Rows(0), "AG_COLOR"))
            Else
            End If


        Catch ex As Exception
            ' Only Refresh shows the message to the user before rethrowing; the new exception
            ' keeps the message and the caught exception's inner exception.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try

            ' The whole object is passed, so fields must be set first; the returned key replaces
            ' ID for later Update, Delete or Refresh calls.
            ID = DAL_DB_FIN__.ARTIKALGRUPE_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try

            DAL_DB_FIN__.ARTIKALGRUPE_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try

            DAL_DB_FIN__.ARTIKALGRUPE_Delete(ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class

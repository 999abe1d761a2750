' Holds one cost-centre record in public fields and moves it to and from the database through a
' new DAL_DB_SKLADISTA built from G_ConString for each call. The ID constructor loads the fields
' through Refresh, while Insert, Update and Delete write the current fields or ID.
Imports DRATATO

Public Class RM_MjestoTroska
    Public ID As Integer
    Public NAZIV As String
    Public SIFRA As String
    Public IS_ACTIVE As Boolean
    Public TIP_ID As Integer
    Public PP_OZNAKA_ODREDISTA As String
    Public IS_PROFITNI_CENTAR As Boolean

    ''' <summary>
    ''' Copies the first returned row into every field; with no rows the fields keep their current
    ''' values, and a failure is shown in a dialog before being rethrown.
    ''' </summary>
    Public Sub Refresh()
        Dim objDAL As New DAL_DB_SKLADISTA(G_ConString)
        Try

            Dim DT As DataTable
            DT = objDAL.MJESTA_TROSKA_GetByID(ID)

            If DT.Rows.Count > 0 Then
                ID = GetValue(DT.Rows(0), "MT_ID")
                NAZIV = GetValue(DT.Rows(0), "MT_NAZIV")
                SIFRA = GetValue(DT.Rows(0), "MT_SIFRA_VANJSKA")
                IS_ACTIVE = GetValue(DT.Rows(0), "MT_ACTIVE")
                TIP_ID = GetValue(DT.Rows(0), "MT_TIP_ID")
                PP_OZNAKA_ODREDISTA = GetValue(DT.Rows(0), "MT_PP_OZNAKA")
                IS_PROFITNI_CENTAR = GetValue(DT.Rows(0), "MT_IS_PROFITNI_CENTAR")
            Else

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' An ID of zero skips loading, and errors from Refresh are caught here, so the object can
    ''' return with only ID set.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Try
            If iID = 0 Then
                Exit Sub
            End If
            ID = iID
            Refresh()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        Dim objDAL As New DAL_DB_SKLADISTA(G_ConString)
        Try
            ' ID takes the DAL's return value, so later Update or Delete calls act on the inserted
            ' row.
            ID = objDAL.MJESTA_TROSKA_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim objDAL As New DAL_DB_SKLADISTA(G_ConString)
        Try
            objDAL.MJESTA_TROSKA_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim objDAL As New DAL_DB_SKLADISTA(G_ConString)
        Try
            objDAL.MJESTA_TROSKA_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

' Holds one record's fields and loads, inserts, updates or deletes that record through
' DAL_DB_FINANCE, creating a new data-access object with G_ConString for every call. New(iID)
' loads at once through Refresh, while New() leaves the fields at their defaults to be filled
' before Insert. Insert stores the returned key in ID.
Imports DRATATO.mod_Global
Public Class FIS_NaplatniUredjaj
    Public ID As Integer
    Public OZNAKA As String
    Public IS_ACTIVE As Boolean
    Public POSLOVNI_PROSTOR_ID As Integer
    Public POSLOVNI_PROSTOR As String
    Public NU_AUTO_POLOG As Double

    Public Sub Refresh()
        Dim oDL As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim dt As DataTable
            dt = oDL.BASE_NAPLATNIUREDJAJ_GetByID(ID)
            ' When no row matches, the fields keep the values they already had, so they alone do
            ' not show that the record was missing.
            If (dt.Rows.Count > 0) Then
                ' Only the first row is read, and each column value is converted to the field's
                ' type on assignment.
                Me.ID = GetValue(dt.Rows(0), "NU_ID")
                Me.OZNAKA = GetValue(dt.Rows(0), "NU_NAME")
                Me.POSLOVNI_PROSTOR = GetValue(dt.Rows(0), "PP_OZNAKA")
                Me.POSLOVNI_PROSTOR_ID = GetValue(dt.Rows(0), "NU_PP_ID")
                Me.IS_ACTIVE = GetValue(dt.Rows(0), "NU_ACTIVE")
                Me.NU_AUTO_POLOG = GetValue(dt.Rows(0), "NU_AUTO_POLOG")
            Else

            End If
        Catch ex As Exception
            ' Shows the error to the user and then still rethrows it, so callers must handle the
            ' exception as well.
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()

    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        Dim oDL As New DAL_DB_FINANCE(G_ConString)
        Try
            Me.ID = oDL.BASE_NAPLATNIUREDJAJ_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDL As New DAL_DB_FINANCE(G_ConString)
        Try
            oDL.BASE_NAPLATNIUREDJAJ_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Delete sends only ID and leaves the other fields of this object unchanged.
    ''' </summary>
    Public Sub Delete()
        Dim oDL As New DAL_DB_FINANCE(G_ConString)
        Try
            oDL.BASE_NAPLATNIUREDJAJ_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

' Two record classes each mirror one database row as public fields and move it through
' DAL_DB_FINANCE, creating a fresh data-access object from G_ConString on every call. Constructing
' with an ID loads the row at once through Refresh. The parameterless constructor leaves the
' fields at their defaults, so the caller can fill them before Insert, which stores the returned
' key in ID. Delete and Refresh both act on whatever ID currently holds. Only the packaging class
' has an Update.
Imports DRATATO

Public Class FIN_ArticalLokacija
    Public ID As Integer
    Public ART_ID As Integer
    Public AL_SL_ID As Integer
    Public SL_NAZIV As String
    Public SKL_NAME As String
    ''' <summary>
    ''' Reloads this location by ID. When no row is found, every field stays unchanged.
    ''' </summary>
    Public Sub Refresh()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

        Try
            Dim DT As DataTable
            DT = DAL_DB.ARTIKLI_LOKACIJE_GetByID(ID)

            ' The first row is the only row read, and ID is overwritten with the stored AL_ID, so
            ' a differing key in the table replaces the one the caller set.
            If DT.Rows.Count > 0 Then
                ID = GetValue(DT.Rows(0), "AL_ID")

                ART_ID = GetValue(DT.Rows(0), "AL_ART_ID")
                AL_SL_ID = GetValue(DT.Rows(0), "AL_SL_ID")
                SL_NAZIV = GetValue(DT.Rows(0), "SL_NAZIV")
                SKL_NAME = GetValue(DT.Rows(0), "SKL_NAME")
            End If
        Catch ex As Exception
            ' The message is shown in a box and the exception is still rethrown, so the caller
            ' receives it as well and must handle it too.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' The row loads at once, so a failed Refresh surfaces out of the constructor after its message
    ''' box has already been shown.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The current field values are sent as they stand, and the key returned by the insert
            ' replaces any earlier ID.
            ID = DAL_DB.ARTIKLI_LOKACIJE_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)
        Try
            DAL_DB.ARTIKLI_LOKACIJE_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
Public Class FIN_ArticalAmbalaza

    Public ID As Integer
    Public ART_ID As Integer
    Public ART_ID_AMBALAZA As Integer
    Public COUNT_ART_IN_AMBALAZA As Double
    Public ART_SIFRA_AMB As String
    Public ART_NAZIV_AMB As String

    Public Sub Refresh()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

        Try
            Dim DT As DataTable
            DT = DAL_DB.ARTIKLI_AMBALAZA_GetByID(ID)

            ' When no row matches, every field, ID included, keeps its earlier value, so a missing
            ' record is not signalled to the caller.
            If DT.Rows.Count > 0 Then
                ID = GetValue(DT.Rows(0), "AA_ID")

                ART_ID = GetValue(DT.Rows(0), "AA_ART_ID")
                ART_ID_AMBALAZA = GetValue(DT.Rows(0), "AA_ART_ID_AMBALAZA")
                ' GetValue's result is converted implicitly to Double here, so a stored 12 becomes
                ' 12.0.
                COUNT_ART_IN_AMBALAZA = GetValue(DT.Rows(0), "AA_COUNT_ART_IN_AMBALAZA")
                ART_SIFRA_AMB = GetValue(DT.Rows(0), "ART_SIFRA_AMB")
                ART_NAZIV_AMB = GetValue(DT.Rows(0), "ART_NAZIV_AMB")

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Insert does not call Refresh, so the display fields ART_SIFRA_AMB and ART_NAZIV_AMB stay as
    ''' the caller left them until Refresh is run.
    ''' </summary>
    Public Sub Insert()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)
        Try
            ID = DAL_DB.ARTIKLI_AMBALAZA_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The current fields are written without a reload afterwards, unlike
            ' FIN_BillSpecification.Update, which refreshes once it has saved.
            DAL_DB.ARTIKLI_AMBALAZA_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)
        Try
            DAL_DB.ARTIKLI_AMBALAZA_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

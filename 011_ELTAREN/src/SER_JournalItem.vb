' Holds one operation journal record (assigned user, start and stop times, hours, machine, status,
' count) and moves it between the UI and DAL_DB_SERVIS. The integer constructor loads the record
' by ID and copies the first returned row into the public fields. Insert, Update and Delete each
' create a fresh DAL_DB_SERVIS from G_ConString. Insert and Update hand over the whole object, and
' Delete passes only ID, so callers must fill the public fields before writing.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global

Public Class SER_JournalItem

    ''' <summary>
    ''' Replaced with a new instance at the start of every database method, so each call works with
    ''' its own data-layer object.
    ''' </summary>
    Dim oDB As DAL_DB_SERVIS
    Public ID As Integer
    Public USER_NAZIV As String
    Public USER_ID As Integer
    Public OPERACIJA_ID As Integer
    Public TEH_ID As Integer
    Public TEHNOLOGIJA As String
    Public OPER_TEH As String
    Public SERVISNI_NALOG_LABEL As String
    Public SERVISNI_NALOG_ID As Integer

    Public DATE_START As Date
    Public DATE_STOP As Date

    Public HOURS As Double
    Public DESCRIPTION As String
    Public USER_NAZIV_CREATED As String
    Public USER_ID_CREATED As Integer

    Public DATE_CREATED As Date
    Public STROJ As String
    Public STROJ_ID As Integer

    Public OPERACIJA_STATUS As String
    Public OPERACIJA_STATUS_ID As Integer

    Public COUNT As Double
    Public IS_CHACKED As Boolean
    Public STROJ_MINUTES_WORKED As Double

    Public Sub New(ByVal iID As Integer)

        Dim dtT As DataTable

        oDB = New DAL_DB_SERVIS(G_ConString)

        Try
            ' Only Rows(0) is read, and any further rows returned for the same ID are ignored.
            dtT = oDB.SERVISNINALOZI_OPERACIJE_JOURNALS_GetByID(iID)

            If dtT.Rows.Count > 0 Then
                ' ID is assigned only when a row exists, so a failed load never leaves a half-set
                ' identity behind.
                ID = iID

                USER_NAZIV = GetValue(dtT.Rows(0), "USER_ASIGNED")
                USER_ID = GetValue(dtT.Rows(0), "SNOJ_USER_ID")

                OPERACIJA_ID = GetValue(dtT.Rows(0), "SNOJ_SNO_ID")
                OPER_TEH = GetValue(dtT.Rows(0), "OPER_TEH")
                TEHNOLOGIJA = GetValue(dtT.Rows(0), "TEH_NAZIV")

                DATE_START = GetValue(dtT.Rows(0), "SNOJ_DATE_START")
                DATE_STOP = GetValue(dtT.Rows(0), "SNOJ_DATE_STOP")

                DATE_CREATED = GetValue(dtT.Rows(0), "SNOJ_DATE_CREATED")

                DESCRIPTION = GetValue(dtT.Rows(0), "SNOJ_DESCRIPTION")
                HOURS = GetValue(dtT.Rows(0), "SNOJ_HOURS")

                ' USER_ID_CREATED is not read here and stays 0 after loading.
                USER_NAZIV_CREATED = GetValue(dtT.Rows(0), "USER_NAZIV_CREATED")
                STROJ = GetValue(dtT.Rows(0), "SO_NAZIV")
                STROJ_ID = GetValue(dtT.Rows(0), "SNOJ_STROJ_ID")
                TEH_ID = GetValue(dtT.Rows(0), "TEH_ID")

                'OPERACIJA_STATUS
                OPERACIJA_STATUS_ID = GetValue(dtT.Rows(0), "SNS_ID")
                OPERACIJA_STATUS = GetValue(dtT.Rows(0), "SNS_NAME")

                SERVISNI_NALOG_ID = GetValue(dtT.Rows(0), "SNO_SN_ID")
                SERVISNI_NALOG_LABEL = GetValue(dtT.Rows(0), "SN_LABEL")

                COUNT = GetValue(dtT.Rows(0), "SNOJ_COUNT")
                IS_CHACKED = GetValue(dtT.Rows(0), "SNOJ_IS_CHACKED")
                STROJ_MINUTES_WORKED = GetValue(dtT.Rows(0), "SNOJ_STROJ_MINUTES_WORKED")

            Else
                ' The empty result becomes an exception so the Catch below handles it like any
                ' data-layer error; the inner exception carried along is the empty one created on
                ' this line.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            ' The user sees the message box before the caller gets the exception. Every failure is
            ' then rethrown with the original message and inner exception.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Insert()

        oDB = New DAL_DB_SERVIS(G_ConString)

        Try
            ' The data layer receives Me, and its return value becomes ID, so afterwards the
            ' instance refers to the newly stored record.
            ID = oDB.SERVISNINALOZI_OPERACIJE_JOURNALS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()

        oDB = New DAL_DB_SERVIS(G_ConString)

        Try
            oDB.SERVISNINALOZI_OPERACIJE_JOURNALS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()

        oDB = New DAL_DB_SERVIS(G_ConString)

        Try
            ' Only ID is sent, and the other fields keep their values after deletion.
            oDB.SERVISNINALOZI_OPERACIJE_JOURNALS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(ByVal oRow As UltraGridRow)
        Try
            ' Passing Nothing shows the same message box and throws, just as a missing ID does in
            ' the integer constructor.
            If oRow IsNot Nothing Then

            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Empty instance, filled field by field before Insert.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
'SER_JournalItem

' Represents one RADNI_SATI row with its assigned user, times, hours, resource and reservation
' summary. The ID constructor loads the row, and Insert, Update and Delete write it back through
' DAL_DB_BASE_MODUL. Every database method creates a fresh DAL_DB_BASE_MODUL in the oDB field
' before using it. Load failures are shown to the user in a message box and then rethrown, so
' callers still see the exception. GetOdgovornaOsobaMail loads the assigned user through BASE_User
' to find an address.
Imports Infragistics.Win

Public Class RS_Item
    Private oDB As DAL_DB_BASE_MODUL

    Public ID As Integer
    Public USER_NAZIV As String
    Public USER_ID As Integer
    Public DATE_START As Date
    Public DATE_STOP As Date
    Public HOURS As Double
    Public DESCRIPTION As String

    Public USER_NAZIV_CREATED As String
    Public USER_ID_CREATED As Integer
    Public DATE_CREATED As Date
    Public DATE_EXPECTED_END As Date
    Public TYPE_ID As Integer
    Public RESOURCE_NAZIV As String
    Public RESOURCE_ID As Integer

    Public REZ_COUNT As Integer
    Public FIRST_REZ_DATE_START As Date
    Public LAST_REZ_DATE_END As Date

    ''' <summary>
    ''' Returns Email if it is set, else EmailAlternative, else the empty string. A USER_ID of 0, or
    ''' any exception while loading the user, also yields the empty string.
    ''' </summary>
    Public Function GetOdgovornaOsobaMail() As String
        Dim sRet As String = ""

        Try

            If Not USER_ID.Equals(0) Then
                Dim oUser = New BASE_User(USER_ID)
                If Not oUser.Email = "" Then
                    Return oUser.Email
                Else
                    If Not oUser.EmailAlternative = "" Then
                        Return oUser.EmailAlternative
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

        Return sRet
    End Function
    Public Sub New(iID As Integer)
        oDB = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dt As DataTable = oDB.RADNI_SATI_GetByID(iID)
            ' ID is assigned only when a row exists. A missing row is turned into an exception so
            ' it reaches the same message box and rethrow path as other errors.
            If dt.Rows.Count > 0 Then
                ID = iID

                USER_NAZIV = GetValue(dt.Rows(0), "USER_ASIGNED")
                USER_ID = GetValue(dt.Rows(0), "RS_USER_ID")

                DATE_START = GetValue(dt.Rows(0), "RS_DATE_START")
                DATE_STOP = GetValue(dt.Rows(0), "RS_DATE_STOP")
                DATE_CREATED = GetValue(dt.Rows(0), "RS_DATE_CREATED")
                DESCRIPTION = GetValue(dt.Rows(0), "RS_DESCRIPTION")
                HOURS = GetValue(dt.Rows(0), "RS_HOURS")
                USER_NAZIV_CREATED = GetValue(dt.Rows(0), "USER_NAZIV_CREATED")
                DATE_EXPECTED_END = GetValue(dt.Rows(0), "RS_DATE_EXPECTED_END")
                TYPE_ID = GetValue(dt.Rows(0), "RS_TYPE_ID")
                RESOURCE_NAZIV = GetValue(dt.Rows(0), "RES_NAZIV")
                RESOURCE_ID = GetValue(dt.Rows(0), "RS_RES_ID")

                ' The REZ_ values come from the same row as the rest, and nothing else in this
                ' class sets them.
                REZ_COUNT = GetValue(dt.Rows(0), "REZ_COUNT")
                FIRST_REZ_DATE_START = GetValue(dt.Rows(0), "FIRST_REZ_DATE_START")
                LAST_REZ_DATE_END = GetValue(dt.Rows(0), "LAST_REZ_DATE_END")

            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Insert()
        oDB = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ' ID is taken from the insert result, but unlike the ID constructor no reload follows.
            ' Fields filled only by that constructor, such as USER_NAZIV_CREATED and REZ_COUNT,
            ' are not refreshed.
            ID = oDB.RADNI_SATI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Update()
        oDB = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oDB.RADNI_SATI_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oDB.RADNI_SATI_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub New(oRow As UltraWinGrid.UltraGridRow)
        Try
            ' A Nothing row takes the same message box and rethrow path as a missing ID.
            If oRow IsNot Nothing Then

            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub New()


    End Sub
End Class

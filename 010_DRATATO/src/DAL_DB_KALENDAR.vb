''' <summary>
''' Reads and writes calendar events and calendar types by calling named stored procedures through
''' the DAL_Common base class, which is built from a connection string. Every method runs the same
''' sequence on state held by the instance: clear Command, put the procedure name in SQL, call
''' InitializeCommand, bind values with AddParameter, then run ExecuteScalar,
''' ExecuteStoredProcedure, FillDataTable or FillDataSet. Because Command and SQL belong to the
''' object, overlapping calls on one instance would share them. Entity fields pass through
''' CheckInteger, CheckGUID, CheckDate or CheckString before binding. Any failure is rethrown as a
''' plain Exception carrying the caught message and inner exception.
''' </summary>
Public Class DAL_DB_KALENDAR
    Inherits DAL_Common

    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Creates an event and returns the value ExecuteScalar yields from CRM_KALENDAR_Insert. The
    ''' creator is taken from the global G_Korisnik_Logged rather than from oItem, so a logged-in
    ''' user must be set before this is called.
    ''' </summary>
    Public Function KALENDAR_Insert(ByVal oItem As CRM_KalendarEvent) As Integer

        Try

            ' Clears the command left by an earlier call on this instance before a new one is
            ' initialised for this procedure.
            Command = Nothing

            SQL = "CRM_KALENDAR_Insert"
            ' SQL has to hold the procedure name before InitializeCommand runs, and every method
            ' here assigns it first.
            InitializeCommand()

            AddParameter("@KAL_KOR_ID_KREIRAO", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@KAL_KOR_ID_DODJELJEN", SqlDbType.Int, 50, CheckInteger(oItem.KOR_ID_DODJELJEN))
            AddParameter("@KAL_COMPANY_ID", SqlDbType.BigInt, 50, CheckInteger(oItem.COMPANY_ID))
            AddParameter("@KAL_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oItem.CONTACT_ID))
            AddParameter("@KAL_NOTE_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oItem.KORESPODENCIJA_ID))

            ' The creation and modification stamps both come from the local clock at call time,
            ' not from oItem, so for a new event the two are the same moment.
            AddParameter("@KAL_DATUM_KREIRAN", SqlDbType.DateTime, 50, CheckDate(Now))
            AddParameter("@KAL_DATUM_IZMJENJEN", SqlDbType.DateTime, 50, CheckDate(Now))
            AddParameter("@KAL_DATUM_START", SqlDbType.DateTime, 50, CheckDate(oItem.DATUM_START))
            AddParameter("@KAL_DATUM_STOP", SqlDbType.DateTime, 50, CheckDate(oItem.DATUM_STOP))

            AddParameter("@KAL_DATUM_PODSJETNIK", SqlDbType.DateTime, 50, CheckDate(oItem.DATUM_PODSJETNIK))

            AddParameter("@KAL_KT_ID", SqlDbType.Int, 50, CheckInteger(oItem.KALENDAR_TIP_ID))


            AddParameter("@KAL_NASLOV", SqlDbType.NVarChar, 255, CheckString(oItem.NASLOV))
            AddParameter("@KAL_LOKACIJA", SqlDbType.NVarChar, 255, CheckString(oItem.LOKACIJA))
            AddParameter("@KAL_OPIS", SqlDbType.NVarChar, 500, CheckString(oItem.OPIS))
            AddParameter("@KAL_IS_ALL_DAY_EVENT", SqlDbType.Bit, 50, CheckString(oItem.IS_ALL_DAY_EVENT))

            AddParameter("@KAL_IS_REMINDER", SqlDbType.Bit, 50, CheckString(oItem.IS_REMINDER))

            Return ExecuteScalar()

        Catch ex As Exception
            ' The caught exception's own type and stack trace are not carried over, so callers
            ' always receive System.Exception with the same message and the original inner
            ' exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function KALENDAR_Update(ByVal oItem As CRM_KalendarEvent) As Integer

        Try
            Command = Nothing

            SQL = "CRM_KALENDAR_Update"
            InitializeCommand()

            AddParameter("@KAL_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))
            AddParameter("@KAL_KOR_ID_KREIRAO", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))

            AddParameter("@KAL_KOR_ID_DODJELJEN", SqlDbType.Int, 50, CheckInteger(oItem.KOR_ID_DODJELJEN))
            AddParameter("@KAL_COMPANY_ID", SqlDbType.BigInt, 50, CheckInteger(oItem.COMPANY_ID))
            AddParameter("@KAL_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oItem.CONTACT_ID))
            AddParameter("@KAL_NOTE_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oItem.KORESPODENCIJA_ID))


            AddParameter("@KAL_DATUM_KREIRAN", SqlDbType.DateTime, 50, CheckDate(Now))
            AddParameter("@KAL_DATUM_IZMJENJEN", SqlDbType.DateTime, 50, CheckDate(Now))
            AddParameter("@KAL_DATUM_START", SqlDbType.DateTime, 50, CheckDate(oItem.DATUM_START))
            AddParameter("@KAL_DATUM_STOP", SqlDbType.DateTime, 50, CheckDate(oItem.DATUM_STOP))

            AddParameter("@KAL_DATUM_PODSJETNIK", SqlDbType.DateTime, 50, CheckDate(oItem.DATUM_PODSJETNIK))

            AddParameter("@KAL_KT_ID", SqlDbType.Int, 50, CheckInteger(oItem.KALENDAR_TIP_ID))


            AddParameter("@KAL_NASLOV", SqlDbType.NVarChar, 255, CheckString(oItem.NASLOV))
            AddParameter("@KAL_LOKACIJA", SqlDbType.NVarChar, 255, CheckString(oItem.LOKACIJA))
            AddParameter("@KAL_OPIS", SqlDbType.NVarChar, 500, CheckString(oItem.OPIS))
            AddParameter("@KAL_IS_ALL_DAY_EVENT", SqlDbType.Bit, 50, CheckString(oItem.IS_ALL_DAY_EVENT))

            AddParameter("@KAL_IS_REMINDER", SqlDbType.Bit, 50, CheckString(oItem.IS_REMINDER))

            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Returns the rows CRM_KALENDAR_GetByID yields for the given ID; iID is bound as it is,
    ''' without CheckInteger.
    ''' </summary>
    Public Function KALENDAR_GetByID(ByVal iID As Integer) As DataTable

        Try
            Command = Nothing
            Dim DT As New DataTable

            SQL = "CRM_KALENDAR_GetByID"
            InitializeCommand()
            AddParameter("@KAL_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
            Return DT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Runs the filtered search and returns a DataSet whose result table is named APP, so callers
    ''' look it up by that name. Company, contact, user, type, date range and search text pass
    ''' through the Check helpers, while LOAD_REMINDERS is bound directly as a Bit.
    ''' </summary>
    Public Function KALENDAR_Get_By_Filter(ByVal oFilter As BASE_FILTER) As DataSet

        Try
            Command = Nothing
            Dim DS As New DataSet

            SQL = "CRM_KALENDAR_GET_BY_FILTER"
            InitializeCommand()

            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, CheckGUID(oFilter.ContactID))
            AddParameter("@USER_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@TIP_ID", SqlDbType.Int, 25, CheckInteger(oFilter.TIP_ID))


            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@LOAD_REMINDERS", SqlDbType.Bit, 50, oFilter.LOAD_REMINDERS)

            FillDataSet(DS, "APP")

            Return DS

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Deletes the event with the given ID and returns the ExecuteScalar result of
    ''' CRM_KALENDAR_Delete.
    ''' </summary>
    Public Function KALENDAR_Delete(ByVal iID As Integer) As Integer

        Try
            Command = Nothing

            SQL = "CRM_KALENDAR_Delete"
            InitializeCommand()
            AddParameter("@KAL_ID", SqlDbType.Int, 35, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    Public Function KALENDAR_DeleteReminder(ByVal iID As Integer, ByVal iKOR_ID As Integer) As Integer

        Try
            Command = Nothing

            SQL = "CRM_KALENDAR_DismissReminder"
            InitializeCommand()
            AddParameter("@KAL_ID", SqlDbType.Int, 35, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function EVIDENCIJE_DeleteReminder(ByVal iID As Integer, ByVal iKOR_ID As Integer) As Integer

        Try
            Command = Nothing

            SQL = "EVID_EVIDENCIJE_DismissReminder"
            InitializeCommand()
            AddParameter("@EVID_ID", SqlDbType.Int, 35, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#Region "KALENDAR_TIPOVI"

    ''' <summary>
    ''' Loads every calendar type; the procedure takes no parameters, so only the procedure name is
    ''' needed before the table is filled.
    ''' </summary>
    Public Function KALENDAR_TIPOVI_GetAll() As DataTable

        Try
            Dim DT As New DataTable

            SQL = "CRM_KALENDAR_TIPOVI_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(DT)

            Return DT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Adds a calendar type and returns the ExecuteScalar result; the name is bound as given while
    ''' HEADER_COLOR goes through CheckInteger.
    ''' </summary>
    Public Function KALENDAR_TIPOVI_Insert(ByVal oVrsta As CRM_KalendarTip) As Integer

        Try
            Command = Nothing

            SQL = "CRM_KALENDAR_TIPOVI_Insert"
            InitializeCommand()
            AddParameter("@KT_NAME", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
            AddParameter("@KT_HEADER_COLOR", SqlDbType.Int, 50, CheckInteger(oVrsta.HEADER_COLOR))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function KALENDAR_TIPOVI_Update(ByVal oVrsta As CRM_KalendarTip) As Integer

        Try
            Command = Nothing

            SQL = "CRM_KALENDAR_TIPOVI_Update"
            InitializeCommand()
            AddParameter("@KT_NAME", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
            AddParameter("@KT_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.ID))
            AddParameter("@KT_HEADER_COLOR", SqlDbType.Int, 50, CheckInteger(oVrsta.HEADER_COLOR))
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function KALENDAR_TIPOVI_GetByID(ByVal iID As Integer) As DataTable

        Try
            Command = Nothing
            Dim DT As New DataTable

            SQL = "CRM_KALENDAR_TIPOVI_GetByID"
            InitializeCommand()
            AddParameter("@KT_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
            Return DT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Removes the calendar type with the given ID and returns the ExecuteScalar result of
    ''' CRM_KALENDAR_TIPOVI_Delete.
    ''' </summary>
    Public Function KALENDAR_TIPOVI_Delete(ByVal iID As Integer) As Integer

        Try
            Command = Nothing

            SQL = "CRM_KALENDAR_TIPOVI_Delete"
            InitializeCommand()
            AddParameter("@KT_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

End Class

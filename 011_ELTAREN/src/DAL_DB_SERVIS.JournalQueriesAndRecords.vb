' Wraps stored procedures for service-order operation journals, service actions (SRV_RADNJE) and
' records (EVID_EVIDENCIJE) as methods of the partial DAL_DB_SERVIS class. Every method uses the
' same inherited sequence: clear Command, put the procedure name in SQL, call InitializeCommand,
' add parameters with AddParameter, then run the command with FillDataTable, ExecuteScalar or
' ExecuteStoredProcedure. Command and SQL are shared instance state, so each method rebuilds them
' from scratch instead of reusing an earlier call's command. Queries return a newly created
' DataTable, inserts and one delete return the scalar result as Integer, and updates return
' nothing. Any failure is rethrown as a plain Exception.
Imports DRATATO
Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common

    ''' <summary>
    ''' Reads operation journal rows for a BASE_FILTER. Each of the nine filter properties maps to
    ''' one procedure parameter and passes through CheckInteger, CheckDate or CheckString, so unset
    ''' filter fields reach the procedure in whatever form those base helpers produce rather than
    ''' raw.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_JOURNALS_GetBy_FILTER(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            ' The table is created before the command is built so FillDataTable has a target. If a
            ' later step throws, the caller gets the exception, not this table.
            SERVISNINALOZI_OPERACIJE_JOURNALS_GetBy_FILTER = New DataTable
            SQL = "SERVISNINALOZI_OPERACIJE_JOURNALS_GetBy_FILTER"
            ' SQL is assigned before InitializeCommand, and parameters are added only after it.
            ' Every method here keeps that order.
            InitializeCommand()
            Call AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            Call AddParameter("@SNO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.OPERACIJA_ID))
            Call AddParameter("@SN_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            Call AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Call AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Call AddParameter("@TEHNOLOGIJA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TEHNOLOGIJA_ID))
            Call AddParameter("@ARTICAL_ID", SqlDbType.Int, 50, CheckInteger(oFilter.ARTIKL_ID))
            Call AddParameter("@SO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SO_ID))
            Call AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            Call FillDataTable(SERVISNINALOZI_OPERACIJE_JOURNALS_GetBy_FILTER)

        Catch ex As Exception
            ' Only the caught exception's Message and its InnerException are kept. The caught
            ' exception itself, its type and its stack trace are not attached, so callers cannot
            ' catch SqlException from these methods. Every method in this class ends with the same
            ' rethrow.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Grouped journal query that uses a different slice of BASE_FILTER from the method above:
    ''' organisational unit, date range and two boolean flags, with no service order or operation
    ''' IDs.
    ''' </summary>
    Public Function SERVISNINALOZI_JOURNALS_GroupAndGetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            SERVISNINALOZI_JOURNALS_GroupAndGetByFilter = New DataTable
            SQL = "SERVISNINALOZI_JOURNALS_GroupAndGetByFilter"
            InitializeCommand()
            Call AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            Call AddParameter("@OU_ID", SqlDbType.Int, 50, CheckInteger(oFilter.OU_ID))
            Call AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Call AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            ' CInt turns True into -1 and False into 0 before CheckInteger sees the value. The
            ' result is then sent as a Bit parameter, as is IS_DJELATNIK on the next line.
            Call AddParameter("@IS_ACTIVE", SqlDbType.Bit, 25, CheckInteger(CInt(oFilter.IS_ACTIVE)))
            Call AddParameter("@IS_DJELATNIK", SqlDbType.Bit, 25, CheckInteger(CInt(oFilter.IS_DJELATNIK)))
            Call FillDataTable(SERVISNINALOZI_JOURNALS_GroupAndGetByFilter)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function SERVISNINALOZI_OPERACIJE_JOURNALS_GetOpened_ByKorisnikID(ByVal oFilter As BASE_FILTER) As Integer
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_JOURNALS_GetOpened_ByKorisnikID"
            InitializeCommand()
            Call AddParameter("@USR_ID", SqlDbType.Int, 15, oFilter.KorisnikID)
            SERVISNINALOZI_OPERACIJE_JOURNALS_GetOpened_ByKorisnikID = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#Region "SER_RADNJE"
    ''' <summary>
    ''' Inserts a service action. The caller supplies the GUID key ID_UQ and the creating user, and
    ''' the scalar the procedure returns is handed back as Integer. The action is linked to a
    ''' service order by both its Integer ID and its GUID.
    ''' </summary>
    Public Function SRV_RADNJE_Insert(ByVal oImput As SER_RADNJA) As Integer
        Try
            Command = Nothing
            SQL = "SRV_RADNJE_Insert"
            InitializeCommand()

            Call AddParameter("@RAD_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.ID_UQ))
            Call AddParameter("@RAD_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.DESCRIPTION))
            Call AddParameter("@RAD_TITLE", SqlDbType.NVarChar, 70, CheckString(oImput.TITLE))
            Call AddParameter("@RAD_DATE", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_DOCUMENT))

            ' The creation date comes from oImput here. EVIDENCIJE_Insert instead stamps Now
            ' itself.
            Call AddParameter("@RAD_DATE_CREATED", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_CREATED))
            Call AddParameter("@RAD_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.SERVISNI_NALOG_ID))
            Call AddParameter("@RAD_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            ' Two equipment GUIDs are sent: the item itself and its main equipment.
            Call AddParameter("@RAD_EQ_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.EQUIPMENT_ID))
            Call AddParameter("@RAD_EQ_MAIN_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.EQUIPMENT_MAIN_ID))
            Call AddParameter("@SN_ID_U", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.SERVISNI_NALOG_ID_U))

            SRV_RADNJE_Insert = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Only the key, description, title and document date are sent. Creation data, equipment and
    ''' service-order links are not passed, so this method cannot change them.
    ''' </summary>
    Public Sub SRV_RADNJE_Update(ByVal oImput As SER_RADNJA)
        Try
            Command = Nothing
            SQL = "SRV_RADNJE_Update"
            InitializeCommand()

            Call AddParameter("@RAD_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.ID_UQ))
            Call AddParameter("@RAD_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.DESCRIPTION))
            Call AddParameter("@RAD_TITLE", SqlDbType.NVarChar, 70, CheckString(oImput.TITLE))
            Call AddParameter("@RAD_DATE", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_DOCUMENT))
            ' The acting user is read from the global G_Korisnik_Logged at call time, not from
            ' oImput, and is passed without CheckInteger.
            Call AddParameter("@USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            Call ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rows the procedure yields for one action GUID. The GUID is passed as given,
    ''' without CheckGUID.
    ''' </summary>
    Public Function SRV_RADNJE_GetBY_ID(ByVal gID As Guid) As DataTable
        Try
            Command = Nothing
            SRV_RADNJE_GetBY_ID = New DataTable
            SQL = "SRV_RADNJE_GetBY_ID"
            InitializeCommand()
            Call AddParameter("@RAD_ID", SqlDbType.UniqueIdentifier, 15, gID)
            Call FillDataTable(SRV_RADNJE_GetBY_ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends the logged-in user and the local machine's current time with the key, and returns the
    ''' procedure's scalar result as Integer.
    ''' </summary>
    Public Function SRV_RADNJE_Delete(ByVal gID As Guid) As Integer
        Try
            Command = Nothing
            SQL = "SRV_RADNJE_Delete"
            InitializeCommand()
            Call AddParameter("@RAD_ID", SqlDbType.UniqueIdentifier, 15, gID)
            Call AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            ' Now is the client clock, so the recorded action time depends on the workstation's
            ' time settings.
            Call AddParameter("@DATE_ACTION", SqlDbType.DateTime, 10, CheckDate(Now))
            SRV_RADNJE_Delete = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function SRV_RADNJE_GetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            SRV_RADNJE_GetByFilter = New DataTable
            SQL = "SRV_RADNJE_GetByFilter"
            InitializeCommand()
            Call AddParameter("@SN_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            Call AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.EQUIPMENT_ID))
            Call AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            Call AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Call AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Call FillDataTable(SRV_RADNJE_GetByFilter)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "Evidencije"

    ''' <summary>
    ''' Inserts a record through EVID_EVIDENCIJE_Insert. The creation date and creator are filled in
    ''' here rather than taken from oImput, and the procedure's scalar result is returned as
    ''' Integer.
    ''' </summary>
    Public Function EVIDENCIJE_Insert(ByVal oImput As cls_EVIDENCIJA) As Integer
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_Insert"
            InitializeCommand()

            ' Three *_OBJ IDs are sent, each through CheckInteger, so the record can point at any
            ' of these object kinds.
            Call AddParameter("@EVID_VOZILO_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oImput.VOZILO_ID_OBJ))
            Call AddParameter("@EVID_USER_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_OBJ))
            Call AddParameter("@EVID_STROJ_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID_OBJ))

            Call AddParameter("@EVID_EV_ID", SqlDbType.Int, 50, CheckInteger(oImput.EV_ID))

            ' Any DATUM_KREIRANJA already set on oImput is ignored on insert, because Now is sent
            ' in its place. EVIDENCIJE_Update does send oImput.DATUM_KREIRANJA.
            Call AddParameter("@EVID_DATUM_KREIRANJA", SqlDbType.DateTime, 10, CheckDate(Now))
            Call AddParameter("@EVID_DATUM_DOCUMENTA", SqlDbType.DateTime, 10, CheckDate(oImput.DATUM_DOCUMENTA))
            Call AddParameter("@EVID_DATUM_VALJANOST_DO", SqlDbType.DateTime, 10, CheckDate(oImput.DATUM_VALJANOST_DO))
            Call AddParameter("@EVID_BROJ_CERTIFIKATA", SqlDbType.NVarChar, 50, CheckString(oImput.BROJ_CERTIFIKATA))
            Call AddParameter("@EVID_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.OPIS))
            Call AddParameter("@EVID_BROJ_ZIGA", SqlDbType.NVarChar, 50, CheckString(oImput.BROJ_ZIGA))

            ' Three *_ODRADIO parameters are sent: a company ID, a user ID and a contact GUID.
            Call AddParameter("@EVID_COMPANY_ID_ODRADIO", SqlDbType.Int, 50, CheckInteger(oImput.COMPANY_ID_ODRADIO))
            Call AddParameter("@EVID_USER_ID_ODRADIO", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_ODRADIO))
            Call AddParameter("@EVID_KONTAKT_ID_ODRADIO", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.KONTAKT_ID_ODRADIO))

            ' Bit and Decimal values (IS_OK, IS_ULAZ, IZNOS, IS_ARHIVED, IZNOS_MAT, IZNOS_RAD) go
            ' to AddParameter raw. The Integer, string, date and GUID fields all pass through a
            ' Check helper.
            Call AddParameter("@EVID_IS_OK", SqlDbType.Bit, 50, oImput.IS_OK)
            Call AddParameter("@EVID_IS_ULAZ", SqlDbType.Bit, 50, oImput.IS_ULAZ)

            Call AddParameter("@EVID_DATE_IN", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_IN))
            Call AddParameter("@EVID_DATE_OUT", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_OUT))
            Call AddParameter("@EVID_IZNOS", SqlDbType.Decimal, 50, oImput.IZNOS)
            Call AddParameter("@EVID_TITLE", SqlDbType.NVarChar, 100, CheckString(oImput.TITLE))
            Call AddParameter("@EVID_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oImput.COMPANY_ID))
            Call AddParameter("@EVID_KONTAKT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.KONTAKT_ID))
            Call AddParameter("@EVID_RES_ID", SqlDbType.Int, 50, CheckInteger(oImput.RES_ID))
            Call AddParameter("@EVID_PATH", SqlDbType.NVarChar, 100, CheckString(oImput.PATH))
            Call AddParameter("@EVID_IS_ARHIVED", SqlDbType.Bit, 50, oImput.IS_ARHIVED)
            Call AddParameter("@EVID_DATE_ALERT", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_ALERT))
            Call AddParameter("@EVID_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.SN_ID))
            Call AddParameter("@EVID_SN_OPER_ID", SqlDbType.Int, 50, CheckInteger(oImput.SN_OPER_ID))
            Call AddParameter("@EVID_IZNOS_MAT", SqlDbType.Decimal, 50, oImput.IZNOS_MAT)
            Call AddParameter("@EVID_IZNOS_RAD", SqlDbType.Decimal, 50, oImput.IZNOS_RAD)
            ' The creator is taken from the global G_Korisnik_Logged at the moment of the call, so
            ' oImput has no say over it.
            Call AddParameter("@EVID_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            EVIDENCIJE_Insert = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub EVIDENCIJE_Update(ByVal oImput As cls_EVIDENCIJA)
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_Update"
            InitializeCommand()
            ' The record ID selects the row to change and is the only parameter here that the
            ' insert does not send.
            Call AddParameter("@EVID_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            Call AddParameter("@EVID_VOZILO_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oImput.VOZILO_ID_OBJ))
            Call AddParameter("@EVID_USER_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_OBJ))
            Call AddParameter("@EVID_STROJ_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID_OBJ))
            Call AddParameter("@EVID_EV_ID", SqlDbType.Int, 50, CheckInteger(oImput.EV_ID))
            Call AddParameter("@EVID_DATUM_KREIRANJA", SqlDbType.DateTime, 10, CheckDate(oImput.DATUM_KREIRANJA))
            Call AddParameter("@EVID_DATUM_DOCUMENTA", SqlDbType.DateTime, 10, CheckDate(oImput.DATUM_DOCUMENTA))
            Call AddParameter("@EVID_DATUM_VALJANOST_DO", SqlDbType.DateTime, 10, CheckDate(oImput.DATUM_VALJANOST_DO))
            Call AddParameter("@EVID_BROJ_CERTIFIKATA", SqlDbType.NVarChar, 50, CheckString(oImput.BROJ_CERTIFIKATA))
            Call AddParameter("@EVID_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.OPIS))
            Call AddParameter("@EVID_BROJ_ZIGA", SqlDbType.NVarChar, 50, CheckString(oImput.BROJ_ZIGA))

            Call AddParameter("@EVID_COMPANY_ID_ODRADIO", SqlDbType.Int, 50, CheckInteger(oImput.COMPANY_ID_ODRADIO))
            Call AddParameter("@EVID_USER_ID_ODRADIO", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_ODRADIO))
            Call AddParameter("@EVID_KONTAKT_ID_ODRADIO", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.KONTAKT_ID_ODRADIO))

            Call AddParameter("@EVID_IS_OK", SqlDbType.Bit, 50, oImput.IS_OK)
            Call AddParameter("@EVID_IS_ULAZ", SqlDbType.Bit, 50, oImput.IS_ULAZ)

            Call AddParameter("@EVID_DATE_IN", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_IN))
            Call AddParameter("@EVID_DATE_OUT", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_OUT))
            Call AddParameter("@EVID_IZNOS", SqlDbType.Decimal, 50, oImput.IZNOS)
            Call AddParameter("@EVID_TITLE", SqlDbType.NVarChar, 100, CheckString(oImput.TITLE))
            Call AddParameter("@EVID_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oImput.COMPANY_ID))
            Call AddParameter("@EVID_KONTAKT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oImput.KONTAKT_ID))
            Call AddParameter("@EVID_RES_ID", SqlDbType.Int, 50, CheckInteger(oImput.RES_ID))
            Call AddParameter("@EVID_PATH", SqlDbType.NVarChar, 100, CheckString(oImput.PATH))
            Call AddParameter("@EVID_IS_ARHIVED", SqlDbType.Bit, 50, oImput.IS_ARHIVED)
            Call AddParameter("@EVID_DATE_ALERT", SqlDbType.DateTime, 10, CheckDate(oImput.DATE_ALERT))
            Call AddParameter("@EVID_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.SN_ID))
            Call AddParameter("@EVID_SN_OPER_ID", SqlDbType.Int, 50, CheckInteger(oImput.SN_OPER_ID))
            Call AddParameter("@EVID_IZNOS_MAT", SqlDbType.Decimal, 50, oImput.IZNOS_MAT)
            Call AddParameter("@EVID_IZNOS_RAD", SqlDbType.Decimal, 50, oImput.IZNOS_RAD)
            ' Nothing is returned, so callers cannot tell from this method how many rows the
            ' procedure changed.
            Call ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rows the procedure yields for one record ID. The ID is passed as given, without
    ''' CheckInteger.
    ''' </summary>
    Public Function EVIDENCIJE_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            EVIDENCIJE_GetByID = New DataTable
            SQL = "EVID_EVIDENCIJE_GetByID"
            InitializeCommand()
            Call AddParameter("@EVID_ID", SqlDbType.Int, 15, iID)
            Call FillDataTable(EVIDENCIJE_GetByID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends only the ID, with no acting user or date, unlike SRV_RADNJE_Delete. The result of
    ''' ExecuteScalar is discarded, so this Sub reports failure only through an exception.
    ''' </summary>
    Public Sub EVIDENCIJE_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_Delete"
            InitializeCommand()
            Call AddParameter("@EVID_ID", SqlDbType.Int, 15, iID)
            Call ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region
End Class

' Data access for membership types, memberships, membership logs, ZADUZENJA entries and their
' types, measurements and measurement types, loyalty points, membership settings and a TELRAVO
' sync. Each public method runs the same steps on members inherited from DAL_Common: most clear
' Command, then each sets SQL to a routine name, calls InitializeCommand, adds named, typed
' parameters through AddParameter, and finishes with FillDataTable, FillDataSet, ExecuteScalar or
' ExecuteStoredProcedure. SQL and Command are shared members that every call rewrites, so calls on
' one instance must run one after another. Reads return a DataTable or DataSet created inside the
' method, and writes return an Integer from the routine or the ID that was passed in. The
' ZADUZENJA methods also read global state: G_Postavke_DB for the currency check and
' G_Korisnik_Logged for the user ID.
Imports DRATATO
Imports DRATATO.mod_Global

''' <summary>
''' The class declares no fields of its own. Every method works through the inherited Command and
''' SQL members and the DAL_Common helpers, so the connection string given to the constructor
''' decides which database all of them use.
''' </summary>
Public Class DAL_DB_CLANARINE
    Inherits DAL_Common


#Region "NEW revolution"

    ''' <summary>
    ''' The connection string goes to DAL_Common unchanged, and this constructor does nothing else.
    ''' </summary>
    Public Sub New(ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads with the base signature hides the base member by signature inside this class. The
    ''' body only forwards to MyBase.Dispose, so calling either one runs the same cleanup.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    Public Function MEM_MEMBERSHIPTYPES_GetByID(iID As Integer) As DataTable
        Try
            ' Command is cleared and SQL is set before InitializeCommand, so the call starts
            ' without a previous command object. Every method below sets SQL before
            ' InitializeCommand, and all but the two loyalty list readers also clear Command
            ' first.
            Command = Nothing
            ' Assigning to the function name creates the return value up front. FillDataTable then
            ' fills this same object, and that object is what the function returns.
            MEM_MEMBERSHIPTYPES_GetByID = New DataTable
            SQL = "MEM_MEMBERSHIPTYPES_GetByID"
            InitializeCommand()
            AddParameter("@MTY_ID", SqlDbType.Int, 15, iID)
            FillDataTable(MEM_MEMBERSHIPTYPES_GetByID)
        Catch ex As Exception
            ' The new Exception keeps the original message and the original's InnerException, but
            ' not the original exception or its type. Callers therefore cannot catch a specific
            ' type such as SqlException from this class. Every method here ends with this same
            ' Catch.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Builds the membership list from a BASE_FILTER. The date range, membership type, INDEX,
    ''' FindString and CompanyID each go into one parameter. How zero or empty values widen the
    ''' search is decided by the routine, not here.
    ''' </summary>
    Public Function MEM_MEMBERSHIP_GetFILTER(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIP_GetFILTER = New DataTable

            SQL = "MEM_MEMBERSHIP_GetFILTER"

            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@INDEX", SqlDbType.Int, 25, CheckInteger(oFilter.INDEX))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            FillDataTable(MEM_MEMBERSHIP_GetFILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_GetFILTER_CK(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIP_GetFILTER_CK = New DataTable

            SQL = "MEM_MEMBERSHIP_GetFILTER_CK"

            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@STATUS", SqlDbType.NVarChar, 20, CheckString(oFilter.STATUS))
            ' The value for @KOTAR comes from the filter's GROUP property.
            AddParameter("@KOTAR", SqlDbType.NVarChar, 50, CheckString(oFilter.GROUP))
            FillDataTable(MEM_MEMBERSHIP_GetFILTER_CK)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes no parameters, so the routine's whole result goes into the new DataTable.
    ''' </summary>
    Public Function MEM_MEMBERSHIPTYPES_GetAll() As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIPTYPES_GetAll = New DataTable
            SQL = "MEM_MEMBERSHIPTYPES_GetAll"
            InitializeCommand()
            FillDataTable(MEM_MEMBERSHIPTYPES_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends every field of a MEM_ClanarinaTip and returns the scalar the routine selects,
    ''' converted to Integer on return.
    ''' </summary>
    Public Function MEM_MEMBERSHIPTYPES_Insert(oImput As MEM_ClanarinaTip) As Integer
        Try
            SQL = "MEM_MEMBERSHIPTYPES_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MTY_NAZIV", SqlDbType.NVarChar, 50, CheckString(oImput.NAZIV))
            ' IZNOS is passed as it stands, without a Check helper. The other fields all go
            ' through CheckString, CheckInteger or CheckDate.
            AddParameter("@MTY_IZNOS", SqlDbType.Decimal, 25, oImput.IZNOS)
            AddParameter("@MTY_DURATION", SqlDbType.Decimal, 25, CheckInteger(oImput.TRAJANJE))
            AddParameter("@MTY_VISITS_COUNT", SqlDbType.Decimal, 25, CheckInteger(oImput.BROJ_DOLAZAKA))
            AddParameter("@MTY_ARTICAL_ID", SqlDbType.Int, 25, CheckInteger(oImput.ARTIKL_ID))
            AddParameter("@MTY_TIME_START", SqlDbType.DateTime, 25, CheckDate(oImput.HOUR_START))
            AddParameter("@MTY_TIME_STOP", SqlDbType.DateTime, 25, CheckDate(oImput.HOUR_STOP))
            AddParameter("@MTY_PREFIX", SqlDbType.NVarChar, 5, CheckString(oImput.PREFIX))
            MEM_MEMBERSHIPTYPES_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIPTYPES_Update(oImput As MEM_ClanarinaTip) As Integer
        Try
            SQL = "MEM_MEMBERSHIPTYPES_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MTY_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@MTY_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            AddParameter("@MTY_IZNOS", SqlDbType.Decimal, 25, oImput.IZNOS)
            AddParameter("@MTY_DURATION", SqlDbType.Decimal, 25, CheckInteger(oImput.TRAJANJE))
            AddParameter("@MTY_VISITS_COUNT", SqlDbType.Decimal, 25, CheckInteger(oImput.BROJ_DOLAZAKA))
            AddParameter("@MTY_ARTICAL_ID", SqlDbType.Int, 25, CheckInteger(oImput.ARTIKL_ID))
            AddParameter("@MTY_TIME_START", SqlDbType.DateTime, 25, CheckDate(oImput.HOUR_START))
            AddParameter("@MTY_TIME_STOP", SqlDbType.DateTime, 25, CheckDate(oImput.HOUR_STOP))
            AddParameter("@MTY_PREFIX", SqlDbType.NVarChar, 5, CheckString(oImput.PREFIX))
            MEM_MEMBERSHIPTYPES_Update = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes a membership type by ID and returns whatever Integer the routine's scalar converts
    ''' to.
    ''' </summary>
    Public Function MEM_MEMBERSHIPTYPES_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIPTYPES_Delete"
            InitializeCommand()
            AddParameter("@MTY_ID", SqlDbType.Int, 15, iID)
            MEM_MEMBERSHIPTYPES_Delete = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Maps the stored fields of a MEM_MembershipCard onto parameters and returns the routine's
    ''' scalar converted to Integer. Whether that number is the new row's key depends on what the
    ''' routine selects.
    ''' </summary>
    Public Function MEM_Insert_MEMBERSHIP(oItem As MEM_MembershipCard) As Integer
        Try
            SQL = "MEM_MEMBERSHIP_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MEM_CONTACT_ID", SqlDbType.UniqueIdentifier, 100, CheckGUID(oItem.CONTACT_ID))
            AddParameter("@MEM_COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oItem.COMPANY_ID))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 15, CheckInteger(oItem.TYPE_ID))
            AddParameter("@MEM_MTI_ID", SqlDbType.Int, 15, CheckInteger(oItem.Title_ID))
            AddParameter("@MEM_IDENTIFICATION", SqlDbType.NVarChar, 50, CheckString(oItem.IDENTIFICATION))
            AddParameter("@MEM_DATE_VALIDITY", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_VALIDITY))
            AddParameter("@MEM_DATE_MODIFIED", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_MODIFIED))
            AddParameter("@MEM_USER_MODIFIED_ID", SqlDbType.Int, 15, CheckInteger(oItem.USER_MODIFIED_ID))
            AddParameter("@MEM_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oItem.DESCRIPTION))
            ' @MEM_DELETED is always sent as 0, both here and in the update below. Neither method
            ' can mark a card as deleted; this class offers MEM_Delete_MEMBERSHIP for that.
            AddParameter("@MEM_DELETED", SqlDbType.Bit, 1, 0)
            ' IS_ACTIVE, IZNOS and HAVE_OPTION_1 go in as they stand, without a Check helper.
            AddParameter("@MEM_IS_ACTIVE", SqlDbType.Bit, 1, oItem.IS_ACTIVE)
            AddParameter("@MEM_IZNOS", SqlDbType.Decimal, 18, oItem.IZNOS)
            AddParameter("@MEM_DATE_STARTED", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_STARTED))
            AddParameter("@MEM_HAVE_OPTION_1", SqlDbType.Bit, 15, oItem.HAVE_OPTION_1)
            AddParameter("@MEM_DATE_VALIDITY_LJECNICKI", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_VALIDITY_LJECNICKI))
            AddParameter("@MEM_DATE_SIGNEOUT", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_SIGNEOUT))
            AddParameter("@MEM_KRVNA_GRUPA", SqlDbType.VarChar, 2, CheckString(oItem.KRV_GRUPA))
            AddParameter("@MEM_RH_FAKTOR", SqlDbType.VarChar, 5, CheckString(oItem.KRV_RH))
            AddParameter("@MEM_BR_ISKAZNICE_DDK", SqlDbType.NVarChar, 20, CheckString(oItem.ISKAZNICA_DDK))
            AddParameter("@MEM_DDK_PRIZNANJE", SqlDbType.NVarChar, 20, CheckString(oItem.DDK_PRIZNANJE))
            AddParameter("@MEM_STATUS", SqlDbType.NVarChar, 20, CheckString(oItem.STATUS))
            AddParameter("@MEM_APPOINTMENT_COUNT", SqlDbType.Int, 15, CheckInteger(oItem.POSJETE_COUNT))
            MEM_Insert_MEMBERSHIP = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_Update_MEMBERSHIP(oItem As MEM_MembershipCard) As Integer
        Try
            SQL = "MEM_MEMBERSHIP_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MEM_ID", SqlDbType.Int, 15, CheckInteger(oItem.ID))
            AddParameter("@MEM_CONTACT_ID", SqlDbType.UniqueIdentifier, 100, CheckGUID(oItem.CONTACT_ID))
            AddParameter("@MEM_COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oItem.COMPANY_ID))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 15, CheckInteger(oItem.TYPE_ID))
            AddParameter("@MEM_MTI_ID", SqlDbType.Int, 15, CheckInteger(oItem.Title_ID))
            AddParameter("@MEM_IDENTIFICATION", SqlDbType.NVarChar, 50, CheckString(oItem.IDENTIFICATION))
            AddParameter("@MEM_DATE_VALIDITY", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_VALIDITY))
            AddParameter("@MEM_DATE_MODIFIED", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_MODIFIED))
            AddParameter("@MEM_USER_MODIFIED_ID", SqlDbType.Int, 15, CheckInteger(oItem.USER_MODIFIED_ID))
            AddParameter("@MEM_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oItem.DESCRIPTION))
            AddParameter("@MEM_DELETED", SqlDbType.Bit, 1, 0)
            AddParameter("@MEM_IS_ACTIVE", SqlDbType.Bit, 1, oItem.IS_ACTIVE)
            AddParameter("@MEM_IZNOS", SqlDbType.Decimal, 18, oItem.IZNOS)
            AddParameter("@MEM_DATE_STARTED", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_STARTED))
            AddParameter("@MEM_DATE_VALIDITY_LJECNICKI", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_VALIDITY_LJECNICKI))
            AddParameter("@MEM_HAVE_OPTION_1", SqlDbType.Bit, 15, oItem.HAVE_OPTION_1)
            AddParameter("@MEM_DATE_SIGNEOUT", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_SIGNEOUT))
            AddParameter("@MEM_KRVNA_GRUPA", SqlDbType.VarChar, 2, CheckString(oItem.KRV_GRUPA))
            AddParameter("@MEM_RH_FAKTOR", SqlDbType.VarChar, 5, CheckString(oItem.KRV_RH))
            AddParameter("@MEM_BR_ISKAZNICE_DDK", SqlDbType.NVarChar, 20, CheckString(oItem.ISKAZNICA_DDK))
            AddParameter("@MEM_DDK_PRIZNANJE", SqlDbType.NVarChar, 20, CheckString(oItem.DDK_PRIZNANJE))
            AddParameter("@MEM_STATUS", SqlDbType.NVarChar, 20, CheckString(oItem.STATUS))
            AddParameter("@MEM_APPOINTMENT_COUNT", SqlDbType.Int, 15, CheckInteger(oItem.POSJETE_COUNT))
            ' The scalar result is discarded and the method returns oItem.ID. The caller gets back
            ' the ID it sent, whatever the routine did.
            ExecuteScalar()
            Return oItem.ID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes a sync date for one membership. The flag decides only what goes into the second date
    ''' parameter.
    ''' </summary>
    Public Function MEM_MEMBERSHIP_Update_DATE_VALIDITY_SINC(DATE_TO_SINC As DateTime, iMEM_ID As Integer, _IS_API_RENVORIA_SINC As Boolean) As Integer
        Try
            SQL = "MEM_MEMBERSHIP_Update_DATE_VALIDITY_SINC"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MEM_ID", SqlDbType.Int, 15, CheckInteger(iMEM_ID))
            AddParameter("@MEM_DATE_VALIDITY_SINC", SqlDbType.DateTime, 15, CheckDate(DATE_TO_SINC))
            ' For example, with the flag True and a date D, both date parameters get CheckDate(D).
            ' With the flag False, @MEM_DATE_VALIDITY_SINC still gets CheckDate(D), while
            ' @MEM_DATE_API_RENVORIA_SINC gets CheckDate(Date.MinValue).
            If _IS_API_RENVORIA_SINC Then
                AddParameter("@MEM_DATE_API_RENVORIA_SINC", SqlDbType.DateTime, 15, CheckDate(DATE_TO_SINC))
            Else
                AddParameter("@MEM_DATE_API_RENVORIA_SINC", SqlDbType.DateTime, 15, CheckDate(Date.MinValue))
            End If

            ' The scalar from the routine is converted to Integer on return. Any failure in that
            ' conversion is caught and rethrown by the Catch below.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends one membership's identification, active flag, validity date, type ID and type name to
    ''' TELRAVO_SINC_SALE. The routine uses its own parameter names (MediumNumber, Product_id and so
    ''' on), so any rename on either side must keep this mapping matched.
    ''' </summary>
    Public Function FENSAVO_TELRAVO_SINC_SALE(sIDENTIFICATION As String, bIS_ACTIVE As Boolean, datDATE_VALIDITY As Date, iTYPE_ID As Integer, sTYPE As String) As Integer
        Try

            SQL = "TELRAVO_SINC_SALE"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MediumNumber", SqlDbType.VarChar, 50, CheckString(sIDENTIFICATION))
            ' bIS_ACTIVE goes into the Bit parameter as it stands. The other four values pass
            ' through Check helpers.
            AddParameter("@Is_Active", SqlDbType.Bit, 5, bIS_ACTIVE)
            AddParameter("@MediumValidTo", SqlDbType.DateTime, 15, CheckDate(datDATE_VALIDITY))
            AddParameter("@Product_id", SqlDbType.Int, 15, CheckInteger(iTYPE_ID))
            AddParameter("@ProductName", SqlDbType.VarChar, 50, CheckString(sTYPE))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reads the TELRAVO activity log from a start date.
    ''' </summary>
    Public Function FENSAVO_TELRAVO_SINC_GET_ACTIVITY_LOG(datFrom As Date) As DataTable
        Try
            FENSAVO_TELRAVO_SINC_GET_ACTIVITY_LOG = New DataTable
            SQL = "TELRAVO_SINC_GET_ACTIVITY_LOG"
            Command = Nothing
            InitializeCommand()

            ' @FromDate is declared as SqlDbType.Date, which holds no time of day. datFrom is
            ' passed directly, without CheckDate, so the caller must supply a real Date.
            AddParameter("@FromDate", SqlDbType.Date, 15, datFrom)
            FillDataTable(FENSAVO_TELRAVO_SINC_GET_ACTIVITY_LOG)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes the membership settings from a MEM_Postavke_System: two group-ID parameters, a card
    ''' template path and seven Bit flags. The flags are sent as they stand, and the return value is
    ''' the routine's scalar converted to Integer.
    ''' </summary>
    Public Function MEM_MEMBERSHIPPOSTAVKE_Update(oItem As MEM_Postavke_System) As Integer
        Try
            SQL = "MEM_MEMBERSHIPPOSTAVKE_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MP_GROUP_ID", SqlDbType.Int, 15, CheckInteger(oItem.GROUP_ID))
            ' @MP_GROUP_ID_2 gets the same GROUP_ID as @MP_GROUP_ID, so this method always sends
            ' both parameters with one value.
            AddParameter("@MP_GROUP_ID_2", SqlDbType.Int, 15, CheckInteger(oItem.GROUP_ID))
            AddParameter("@MP_CARD_TEMPLATE_PATH", SqlDbType.NVarChar, 100, CheckString(oItem.CARD_TEMPLATE_PATH))
            AddParameter("@MP_MULTI_UMBRELLA_COMPANIES", SqlDbType.Bit, 1, oItem.MULTI_UMBRELLA_COMPANIES)
            AddParameter("@MP_ALLOW_MEM_IDENTIFICATION_CHANGE", SqlDbType.Bit, 1, oItem.ALLOW_MEM_IDENTIFICATION_CHANGE)
            AddParameter("@MP_REGISTER_ONLY_ENTERANCE", SqlDbType.Bit, 1, oItem.REGISTER_ONLY_ENTERANCE)
            AddParameter("@MP_IS_VALIDATION_DATE_MANDATORY", SqlDbType.Bit, 1, oItem.IS_VALIDATION_DATE_MANDATORY)
            AddParameter("@MP_UNIQUE_CONTACT", SqlDbType.Bit, 1, oItem.UNIQUE_CONTACT)
            AddParameter("@MP_HAVE_PREFIX", SqlDbType.Bit, 1, oItem.HAVE_PREFIX)
            AddParameter("@MP_ZATVARANJA_PERIOD_START_NOW", SqlDbType.Bit, 1, oItem.ZATVARANJA_PERIOD_START_NOW)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataSet, not a DataTable. FillDataSet is called with the name "MC", and
    ''' MEM_ZADUZENJA_GetByID passes the same name, so caller code that looks tables up by that name
    ''' must use "MC" for both.
    ''' </summary>
    Public Function MEM_MEMBERSHIP_GetByID(iID As Integer) As DataSet
        Try
            MEM_MEMBERSHIP_GetByID = New DataSet
            SQL = "MEM_MEMBERSHIP_GetByID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataSet(MEM_MEMBERSHIP_GetByID, "MC")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_Get_MembershipCard_Log_ByID(iID As Integer) As DataTable
        Try
            MEM_Get_MembershipCard_Log_ByID = New DataTable
            SQL = "MEM_MEMBERSHIPLOG_GetByID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(MEM_Get_MembershipCard_Log_ByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_Get_MembershipCardsAll() As DataTable
        Try
            MEM_Get_MembershipCardsAll = New DataTable
            SQL = "MEM_MEMBERSHIP_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(MEM_Get_MembershipCardsAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes no parameters and fills a new DataSet through FillDataSet under the name "MS". Caller
    ''' code that looks the table up by name must use that name.
    ''' </summary>
    Public Function MEM_Get_Membership_SETTINGS() As DataSet
        Try
            MEM_Get_Membership_SETTINGS = New DataSet
            SQL = "MEM_MEMBERSHIP_GET_SETTINGS"
            Command = Nothing
            InitializeCommand()
            FillDataSet(MEM_Get_Membership_SETTINGS, "MS")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_Delete_MEMBERSHIP(iID As Integer) As Integer
        Try
            SQL = "MEM_MEMBERSHIP_Delete"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MEM_ID", SqlDbType.Int, 15, iID)
            MEM_Delete_MEMBERSHIP = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_ZADUZENJA_Insert(oItem As MEM_Zaduzenja) As Integer
        Try
            ' The year of DATE_ZADUZENJA must match the base currency in G_Postavke_DB. With HRK,
            ' any year after 2022 is rejected; with EUR, any year before 2023 is rejected; any
            ' other currency code passes both checks. For example, 2023 with EUR passes and 2023
            ' with HRK throws. VB's And evaluates both sides, so G_Postavke_DB is read even when
            ' the year test is False and must be set. The throw happens inside Try, so the caller
            ' receives the message re-wrapped by the Catch.
            If oItem.DATE_ZADUZENJA.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then Throw New Exception("Datum dokumenta nije podržan za valutu HRK!")
            If oItem.DATE_ZADUZENJA.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then Throw New Exception("Datum dokumenta nije podržan za valutu EUR!")

            SQL = "MEM_ZADUZENJA_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ZAD_CONTACT_ID", SqlDbType.UniqueIdentifier, 100, CheckGUID(oItem.CONTACT_ID))
            AddParameter("@ZAD_MEM_ID", SqlDbType.Int, 15, CheckInteger(oItem.MEM_ID))
            AddParameter("@ZAD_MEM_MTY_ID", SqlDbType.Int, 15, CheckInteger(oItem.MEM_MTY_ID))
            AddParameter("@ZAD_DATE", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_ZADUZENJA))
            AddParameter("@ZAD_DATUM_VALUTE", SqlDbType.DateTime, 15, CheckDate(oItem.DATUM_VALUTE))
            AddParameter("@ZAD_DATE_PERIOD_START", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_PERIOD_START))
            AddParameter("@ZAD_DATE_PERIOD_STOP", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_PERIOD_STOP))
            AddParameter("@ZAD_POZIV_NA_BROJ", SqlDbType.NVarChar, 50, CheckString(oItem.POZIV_NA_BROJ))
            AddParameter("@ZAD_OPIS", SqlDbType.NVarChar, 200, CheckString(oItem.DESCRIPTION))
            ' @USER_ID comes from the global G_Korisnik_Logged, not from oItem, so a logged-in
            ' user object must exist before an insert, update or delete of ZADUZENJA.
            AddParameter("@USER_ID", SqlDbType.Int, 1, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@ZAD_IZNOS", SqlDbType.Decimal, 18, oItem.IZNOS)
            AddParameter("@ZAD_COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oItem.COMPANY_ID))
            ' @ZAD_TIP_ID is sent only on insert. MEM_ZADUZENJA_Update sends no type parameter.
            AddParameter("@ZAD_TIP_ID", SqlDbType.BigInt, 15, CheckInteger(oItem.TIP_ID))
            MEM_ZADUZENJA_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_ZADUZENJA_Update(oItem As MEM_Zaduzenja) As Integer
        Try
            If oItem.DATE_ZADUZENJA.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then Throw New Exception("Datum dokumenta nije podržan za valutu HRK!")
            If oItem.DATE_ZADUZENJA.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then Throw New Exception("Datum dokumenta nije podržan za valutu EUR!")

            SQL = "MEM_ZADUZENJA_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 15, CheckInteger(oItem.ID))
            AddParameter("@ZAD_CONTACT_ID", SqlDbType.UniqueIdentifier, 100, CheckGUID(oItem.CONTACT_ID))
            AddParameter("@ZAD_MEM_ID", SqlDbType.Int, 15, CheckInteger(oItem.MEM_ID))
            AddParameter("@ZAD_MEM_MTY_ID", SqlDbType.Int, 15, CheckInteger(oItem.MEM_MTY_ID))
            AddParameter("@ZAD_DATE", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_ZADUZENJA))
            AddParameter("@ZAD_DATUM_VALUTE", SqlDbType.DateTime, 15, CheckDate(oItem.DATUM_VALUTE))
            AddParameter("@ZAD_DATE_PERIOD_START", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_PERIOD_START))
            AddParameter("@ZAD_DATE_PERIOD_STOP", SqlDbType.DateTime, 15, CheckDate(oItem.DATE_PERIOD_STOP))
            AddParameter("@ZAD_POZIV_NA_BROJ", SqlDbType.NVarChar, 50, CheckString(oItem.POZIV_NA_BROJ))
            AddParameter("@ZAD_OPIS", SqlDbType.NVarChar, 200, CheckString(oItem.DESCRIPTION))
            AddParameter("@USER_ID", SqlDbType.Int, 1, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@ZAD_IZNOS", SqlDbType.Decimal, 18, oItem.IZNOS)
            AddParameter("@ZAD_COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oItem.COMPANY_ID))
            ExecuteScalar()
            Return oItem.ID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reads one ZADUZENJA entry into a new DataSet named "MC", the same name
    ''' MEM_MEMBERSHIP_GetByID uses.
    ''' </summary>
    Public Function MEM_ZADUZENJA_GetByID(iID As Integer) As DataSet
        Try
            MEM_ZADUZENJA_GetByID = New DataSet
            SQL = "MEM_ZADUZENJA_GetByID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataSet(MEM_ZADUZENJA_GetByID, "MC")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_ZADUZENJA_Delete(iID As Integer) As Integer
        Try
            SQL = "MEM_ZADUZENJA_Delete"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USER_ID", SqlDbType.Int, 1, CheckInteger(G_Korisnik_Logged.ID))
            MEM_ZADUZENJA_Delete = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_ZADUZENJA_GetFILTER(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_ZADUZENJA_GetFILTER = New DataTable
            SQL = "MEM_ZADUZENJA_GetFILTER"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))

            ' @INDEX depends on IS_OZ. With IS_OZ True and OZ_INDEX 3, the routine gets 3. With
            ' IS_OZ False, it gets CheckInteger(0), whatever OZ_INDEX holds. oFilter.INDEX is not
            ' read by this method.
            If oFilter.IS_OZ Then
                AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.OZ_INDEX)
            Else
                AddParameter("@INDEX", SqlDbType.Int, 25, CheckInteger(0))
            End If

            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            FillDataTable(MEM_ZADUZENJA_GetFILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_ZADUZENJA_UPLATNICE_GetFILTER(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_ZADUZENJA_UPLATNICE_GetFILTER = New DataTable
            SQL = "MEM_ZADUZENJA_GetUplatnicaDataByFilter"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@ZAD_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ZADUZENJE_ID))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            If oFilter.IS_OZ Then
                AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.OZ_INDEX)
            Else
                AddParameter("@INDEX", SqlDbType.Int, 25, CheckInteger(0))
            End If

            FillDataTable(MEM_ZADUZENJA_UPLATNICE_GetFILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes no parameters and returns every row the routine selects, in a new DataTable.
    ''' </summary>
    Public Function MEM_ZADUZENJATIP_GetAll() As DataTable
        Try
            MEM_ZADUZENJATIP_GetAll = New DataTable
            SQL = "MEM_ZADUZENJATIP_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(MEM_ZADUZENJATIP_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' NAZIV, IS_ACTIVE and IZNOS go in as they stand, SIFRA passes through CheckString, and the
    ''' return value is the routine's scalar converted to Integer.
    ''' </summary>
    Public Function MEM_ZADUZENJATIP_Insert(oItem As MEM_ZaduzenjeTip) As Integer
        Try
            Command = Nothing
            SQL = "MEM_ZADUZENJATIP_Insert"
            InitializeCommand()
            AddParameter("@ZT_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
            AddParameter("@ZT_IS_ACTIVE", SqlDbType.Bit, 50, oItem.IS_ACTIVE)
            AddParameter("@ZT_SIFRA", SqlDbType.Int, 50, CheckString(oItem.SIFRA))
            AddParameter("@ZT_IZNOS", SqlDbType.Decimal, 50, oItem.IZNOS)
            MEM_ZADUZENJATIP_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The insert returns ExecuteScalar, but this update returns the Integer from
    ''' ExecuteStoredProcedure, whose meaning comes from DAL_Common.
    ''' </summary>
    Public Function MEM_ZADUZENJATIP_Update(oItem As MEM_ZaduzenjeTip) As Integer
        Try
            Command = Nothing
            SQL = "MEM_ZADUZENJATIP_Update"
            InitializeCommand()
            AddParameter("@ZT_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))
            AddParameter("@ZT_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
            AddParameter("@ZT_IS_ACTIVE", SqlDbType.Bit, 50, oItem.IS_ACTIVE)
            AddParameter("@ZT_SIFRA", SqlDbType.Int, 50, CheckString(oItem.SIFRA))
            AddParameter("@ZT_IZNOS", SqlDbType.Decimal, 50, oItem.IZNOS)
            MEM_ZADUZENJATIP_Update = ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_ZADUZENJATIP_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            MEM_ZADUZENJATIP_GetByID = New DataTable
            SQL = "MEM_ZADUZENJATIP_GetByID"
            InitializeCommand()
            AddParameter("@ZT_ID", SqlDbType.Int, 15, iID)
            FillDataTable(MEM_ZADUZENJATIP_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one ZADUZENJA type by ID and returns the routine's scalar converted to Integer.
    ''' </summary>
    Public Function MEM_ZADUZENJATIP_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MEM_ZADUZENJATIP_Delete"
            InitializeCommand()
            AddParameter("@ZT_ID", SqlDbType.Int, 15, iID)
            MEM_ZADUZENJATIP_Delete = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes no parameters and lists measurement types in a new DataTable.
    ''' </summary>
    Public Function MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetAll() As DataTable
        Try
            MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetAll = New DataTable
            SQL = "MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Creates a measurement type from NAME, IS_ACTIVE and COLOR. COLOR goes through CheckInteger
    ''' into an Int parameter, IS_ACTIVE is passed as it stands, and the result is the routine's
    ''' scalar.
    ''' </summary>
    Public Function MEM_MEMBERSHIP_MEASUREMENT_TYPES_Insert(oItem As MEM_MembershipMeasurementType) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIP_MEASUREMENT_TYPES_Insert"
            InitializeCommand()
            AddParameter("@MMT_NAME", SqlDbType.NVarChar, 50, CheckString(oItem.NAME))
            AddParameter("@MMT_IS_ACTIVE", SqlDbType.Bit, 50, oItem.IS_ACTIVE)
            AddParameter("@MMT_COLOR", SqlDbType.Int, 50, CheckInteger(oItem.COLOR))
            MEM_MEMBERSHIP_MEASUREMENT_TYPES_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENT_TYPES_Update(oItem As MEM_MembershipMeasurementType) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIP_MEASUREMENT_TYPES_Update"
            InitializeCommand()
            AddParameter("@MMT_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))
            AddParameter("@MMT_NAME", SqlDbType.NVarChar, 50, CheckString(oItem.NAME))
            AddParameter("@MMT_IS_ACTIVE", SqlDbType.Bit, 50, oItem.IS_ACTIVE)
            AddParameter("@MMT_COLOR", SqlDbType.Int, 50, CheckInteger(oItem.COLOR))
            MEM_MEMBERSHIP_MEASUREMENT_TYPES_Update = ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetByID = New DataTable
            SQL = "MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetByID"
            InitializeCommand()
            AddParameter("@MMT_ID", SqlDbType.Int, 15, iID)
            FillDataTable(MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENT_TYPES_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIP_MEASUREMENT_TYPES_Delete"
            InitializeCommand()
            AddParameter("@MMT_ID", SqlDbType.Int, 15, iID)
            MEM_MEMBERSHIP_MEASUREMENT_TYPES_Delete = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIPLOG_GetByFilter(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIPLOG_GetByFilter = New DataTable
            SQL = "MEM_MEMBERSHIPLOG_GetByFilter"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@INDEX", SqlDbType.BigInt, 25, CheckInteger(oFilter.INDEX))
            FillDataTable(MEM_MEMBERSHIPLOG_GetByFilter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends one MEM_Measurement with MM_DATE_CREATED and MM_DATE as two separate date parameters.
    ''' IZNOS is passed as it stands, and the result is the routine's scalar converted to Integer.
    ''' </summary>
    Public Function MEM_MEMBERSHIP_MEASUREMENTS_Insert(oItem As MEM_Measurement) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIP_MEASUREMENTS_Insert"
            InitializeCommand()
            AddParameter("@MM_USER_ID_CREATED", SqlDbType.NVarChar, 50, CheckInteger(oItem.USER_ID_CREATED))
            AddParameter("@MM_MMT_ID", SqlDbType.NVarChar, 50, CheckInteger(oItem.MMT_ID))
            AddParameter("@MM_MEM_ID", SqlDbType.Int, 50, CheckInteger(oItem.MEM_ID))
            AddParameter("@MM_OPIS", SqlDbType.NVarChar, 50, CheckString(oItem.OPIS))
            AddParameter("@MM_IZNOS", SqlDbType.Decimal, 50, oItem.IZNOS)
            AddParameter("@MM_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oItem.MM_DATE_CREATED))
            AddParameter("@MM_DATE", SqlDbType.DateTime, 50, CheckDate(oItem.MM_DATE))
            MEM_MEMBERSHIP_MEASUREMENTS_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENTS_Update(oItem As MEM_Measurement) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIP_MEASUREMENTS_Update"
            InitializeCommand()
            AddParameter("@MM_ID", SqlDbType.NVarChar, 50, CheckInteger(oItem.ID))
            AddParameter("@MM_MEM_ID", SqlDbType.NVarChar, 50, CheckInteger(oItem.MEM_ID))
            AddParameter("@MM_USER_ID_CREATED", SqlDbType.NVarChar, 50, CheckInteger(oItem.USER_ID_CREATED))
            AddParameter("@MM_MMT_ID", SqlDbType.NVarChar, 50, CheckInteger(oItem.MMT_ID))
            AddParameter("@MM_OPIS", SqlDbType.NVarChar, 50, CheckString(oItem.OPIS))
            AddParameter("@MM_IZNOS", SqlDbType.Decimal, 50, oItem.IZNOS)
            AddParameter("@MM_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oItem.MM_DATE_CREATED))
            AddParameter("@MM_DATE", SqlDbType.DateTime, 50, CheckDate(oItem.MM_DATE))
            MEM_MEMBERSHIP_MEASUREMENTS_Update = ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENTS_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIP_MEASUREMENTS_GetByID = New DataTable
            SQL = "MEM_MEMBERSHIP_MEASUREMENTS_GetByID"
            InitializeCommand()
            AddParameter("@MM_ID", SqlDbType.Int, 15, iID)
            FillDataTable(MEM_MEMBERSHIP_MEASUREMENTS_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENTS_GetByFilter(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_MEMBERSHIP_MEASUREMENTS_GetByFilter = New DataTable
            SQL = "MEM_MEMBERSHIP_MEASUREMENTS_GetByFilter"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@MMT_ID", SqlDbType.Int, 25, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            FillDataTable(MEM_MEMBERSHIP_MEASUREMENTS_GetByFilter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEMBERSHIP_MEASUREMENTS_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MEM_MEMBERSHIP_MEASUREMENTS_Delete"
            InitializeCommand()
            AddParameter("@MM_ID", SqlDbType.Int, 15, iID)
            MEM_MEMBERSHIP_MEASUREMENTS_Delete = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MEM_MEASUREMENT_RANKING(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            MEM_MEASUREMENT_RANKING = New DataTable
            SQL = "MEM_MEASUREMENT_RANKING"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CLANARINA_TIP_ID))
            AddParameter("@MMT_ID", SqlDbType.Int, 25, oFilter.VRSTA_ID)
            FillDataTable(MEM_MEASUREMENT_RANKING)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes the two loyalty ratios as Decimal values, passed as they stand, and the loyalty
    ''' article ID through CheckInteger. It returns the routine's scalar converted to Integer.
    ''' </summary>
    Public Function LOYALTY_SETTINGS_UPDATE(oItem As MEM_LOYALALTY_SETTINGS) As Integer
        Try
            SQL = "MEM_LOYALTY_SETTINGS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@MEM_LOYALTY_EARNED_POINT_RATIO", SqlDbType.Decimal, 15, oItem.MEM_LOYALTY_EARNED_POINT_RATIO)
            AddParameter("@MEM_LOYALTY_POINT_SPENT_RATIO", SqlDbType.Decimal, 15, oItem.MEM_LOYALTY_POINT_SPENT_RATIO)
            AddParameter("@MEM_LOYALTY_ART_ID", SqlDbType.Int, 15, CheckInteger(oItem.MEM_LOYALTY_ART_ID))
            LOYALTY_SETTINGS_UPDATE = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Only the bill ID is sent. Everything beyond that happens inside MEM_LOYALTY_BILL_REGISTER,
    ''' and its scalar is returned as an Integer.
    ''' </summary>
    Public Function LOYALTY_BILL_REGISTER(iBill_ID As Integer) As Integer
        Try
            SQL = "MEM_LOYALTY_BILL_REGISTER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BILL_ID", SqlDbType.Int, 15, CheckInteger(iBill_ID))

            LOYALTY_BILL_REGISTER = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Only CLANSKA_ISKAZNICA_ID is read from the filter, so the date range, FindString and the
    ''' other filter fields have no effect here. Command is not cleared before InitializeCommand in
    ''' this method.
    ''' </summary>
    Public Function LOYALTY_LIST_POINTS_DETAIL_FILTER(oFilter As BASE_FILTER) As DataTable
        Try
            LOYALTY_LIST_POINTS_DETAIL_FILTER = New DataTable
            SQL = "MEM_LOYALTY_LIST_POINTS_DETAIL_FILTER"
            InitializeCommand()
            AddParameter("@MEM_ID", SqlDbType.Int, 15, CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))

            FillDataTable(LOYALTY_LIST_POINTS_DETAIL_FILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function LOYALTY_LIST_POINTS_TOTAL_FILTER(oFilter As BASE_FILTER) As DataTable
        Try
            LOYALTY_LIST_POINTS_TOTAL_FILTER = New DataTable
            SQL = "MEM_LOYALTY_LIST_POINTS_TOTAL_FILTER"
            InitializeCommand()
            AddParameter("@MEM_ID", SqlDbType.Int, 15, CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))

            FillDataTable(LOYALTY_LIST_POINTS_TOTAL_FILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


End Class

''' <summary>
''' Wraps the base module's stored procedures, one method per procedure, on top of the command
''' helpers inherited from DAL_Common. It covers users, companies, contacts, taxes, payment types,
''' settings and many lookup tables. Most methods follow one sequence: clear Command, put a
''' procedure name in SQL, call InitializeCommand, bind values with AddParameter (often through
''' CheckString, CheckInteger, CheckDate, CheckGUID or CheckImage), then run FillDataTable,
''' FillDataSet, ExecuteScalar or ExecuteStoredProcedure. Command and SQL are instance state that
''' every method rewrites, so two calls interleaved on one instance from different threads would mix
''' their commands. Several methods read or replace module globals such as G_Korisnik_Logged,
''' G_Postavke_LOCAL, G_OCUPATIONS and G_ORGANIZATION_UNITS. Every handler rethrows as a plain
''' System.Exception, except the log insert at the end, which returns -1.
''' </summary>
Public Class DAL_DB_BASE_MODUL
    Inherits DAL_Common

    ''' <summary>
    ''' Fills a table from FIN_KPD_GetByFilter for one level. The table is declared before the Try
    ''' and returned after End Try, so the Return runs only when nothing was thrown; on failure the
    ''' caller gets the wrapped exception instead of a partial table.
    ''' </summary>
    Function FIN_KPD_GetByFilter(iLevel As Integer) As DataTable
        Dim dtData = New DataTable
        Try
            Me.SQL = "FIN_KPD_GetByFilter"
            Me.InitializeCommand()

            Me.Command = Nothing
            Me.InitializeCommand()
            ' The level passes through CheckInteger before it is bound as an Int, so the procedure
            ' sees whatever that helper makes of the integer, not necessarily the raw argument.
            Me.AddParameter("@KPD_LEVEL", SqlDbType.Int, 15, CheckInteger(iLevel))

            Me.FillDataTable(dtData)
        Catch ex As Exception
            ' The new exception carries ex.Message and ex.InnerException but not ex itself. The
            ' original type (for example a SqlException) and its stack trace are therefore not
            ' reachable from what the caller catches, so callers can only match on
            ' System.Exception and read the message text.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return dtData

    End Function
    ''' <summary>
    ''' Returns the whole result of MP_TISKACI_GetAll with no parameters, using the same
    ''' table-before-Try shape as the level filter above.
    ''' </summary>
    Function TISKACI_GetAll() As DataTable
        Dim dtData = New DataTable
        Try
            Me.SQL = "MP_TISKACI_GetAll"
            Me.InitializeCommand()

            Me.Command = Nothing

            Me.FillDataTable(dtData)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return dtData

    End Function
    ''' <summary>
    ''' The connection string goes unchanged to the DAL_Common constructor. This class declares no
    ''' fields of its own, so everything a call needs comes from the base plus the SQL and Command
    ''' each method sets.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub
    ''' <summary>
    ''' Overloads hides the base Dispose by signature and only forwards to it, so disposing through
    ''' this type or through DAL_Common reaches the same MyBase.Dispose.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Returns every row of BASE_LANGUAGE_GetALL. Here the Return sits inside the Try, so the table
    ''' is handed back only on the success path and a failure surfaces only as the wrapped
    ''' exception.
    ''' </summary>
    Public Function LANGUAGE_GetALL() As DataTable
        Dim cDataTable = New DataTable
        Try
            Me.SQL = "BASE_LANGUAGE_GetALL"

            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function LANGUAGE_InsertUpdate(ByVal sKey As String, ByVal sValue As String) As Integer
        Try
            ' Clearing Command and setting SQL appear in either order across this class. What
            ' matters is that both come before InitializeCommand, and that every AddParameter call
            ' comes after it.
            Me.Command = Nothing
            Me.SQL = "BASE_LANGUAGE_InsertUpdate"
            Me.InitializeCommand()

            Me.AddParameter("@LNG_NAME", SqlDbType.VarChar, 50, sKey)
            Me.AddParameter("@LNG_VALUE_HR", SqlDbType.NVarChar, 250, sValue)

            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every BILLSPECIFICATIONS row without a filter. The table is created inside the Try, so
    ''' it exists only when the fill succeeds.
    ''' </summary>
    Public Function BILLSPECIFICATIONS_GetAll() As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "BILLSPECIFICATIONS_GetAll"

            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_VALUTE_GetAll() As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "BASE_VALUTE_GetAll"

            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Adds a BASE_VALUTE row from a BASE_VALUTA object, binding NAZIV and TECAJ only, and returns
    ''' the procedure's scalar result converted to Integer.
    ''' </summary>
    Public Function BASE_VALUTE_Insert(ByVal oImput As BASE_VALUTA) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "BASE_VALUTE_Insert"
            Me.InitializeCommand()

            ' NAZIV and TECAJ are bound as given, with no Check helper, so a Nothing value reaches
            ' AddParameter unchanged.
            Me.AddParameter("@VAL_NAZIV", SqlDbType.NVarChar, 5, oImput.NAZIV)
            Me.AddParameter("@VAL_TECAJ", SqlDbType.Decimal, 5, oImput.TECAJ)
            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_VALUTE_Update(ByVal oImput As BASE_VALUTA) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "BASE_VALUTE_Update"
            Me.InitializeCommand()

            Me.AddParameter("@VAL_NAZIV", SqlDbType.NVarChar, 5, oImput.NAZIV)
            Me.AddParameter("@VAL_TECAJ", SqlDbType.Decimal, 5, oImput.TECAJ)
            ' Only the id passes through CheckInteger; the name and rate above are sent as they
            ' are.
            Me.AddParameter("@VAL_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_VALUTE_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_VALUTE_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@VAL_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Deletes one BASE_VALUTE row by id through ExecuteScalar and returns that result converted to
    ''' Integer.
    ''' </summary>
    Public Function BASE_VALUTE_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_VALUTE_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@VAL_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_DRZAVE_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_DRZAVE_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@DRZ_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every BASE_DRZAVE row with no parameters.
    ''' </summary>
    Public Function BASE_DRZAVE_GetByAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_DRZAVE_GetByAll"
            Me.InitializeCommand()


            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_DRZAVE_Insert(ByVal oImput As BASE_Drzava) As Integer

        Try
            Me.SQL = "BASE_DRZAVE_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@DRZ_CODE", SqlDbType.NVarChar, 10, CheckString(""))
            Me.AddParameter("@DRZ_NAZIV", SqlDbType.NVarChar, 30, CheckString(oImput.NAZIV))
            Me.AddParameter("@DRZ_EN_NAZIV", SqlDbType.NVarChar, 30, CheckString(""))
            ' VALUTA_ID passes through CheckInteger and is sent as @DRZ_VAL_ID, the same prefix
            ' family as the BASE_VALUTE methods above.
            Me.AddParameter("@DRZ_VAL_ID", SqlDbType.Int, 50, CheckInteger(oImput.VALUTA_ID))

            Me.AddParameter("@DRZ_DNEVNICA", SqlDbType.Decimal, 50, CheckString(oImput.IZNOS))
            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_DRZAVE_Update(ByVal oImput As BASE_Drzava) As Integer

        Try
            Me.SQL = "BASE_DRZAVE_Update"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' The id goes through CheckInteger and is bound with size 8; the value fields follow
            ' in the insert's order.
            Me.AddParameter("@DRZ_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))

            Me.AddParameter("@DRZ_CODE", SqlDbType.NVarChar, 10, CheckString(""))
            Me.AddParameter("@DRZ_NAZIV", SqlDbType.NVarChar, 30, CheckString(oImput.NAZIV))
            Me.AddParameter("@DRZ_EN_NAZIV", SqlDbType.NVarChar, 30, CheckString(""))
            Me.AddParameter("@DRZ_VAL_ID", SqlDbType.Int, 50, CheckInteger(oImput.VALUTA_ID))

            Me.AddParameter("@DRZ_DNEVNICA", SqlDbType.Decimal, 50, CheckString(oImput.IZNOS))
            Return Me.ExecuteScalar()
 
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one BASE_DRZAVE row by id and returns the scalar converted to Integer.
    ''' </summary>
    Public Function BASE_DRZAVE_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_DRZAVE_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@DRZ_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Looks up users by their USR_SIFRA code, bound as VarChar 30.
    ''' </summary>
    Public Function BASE_USER_GetBySifra(UserName As String) As DataTable
        Try
            ' The unqualified Command and SQL here are the same inherited members that other
            ' methods reach through Me.
            Command = Nothing
            Dim DT = New DataTable
            SQL = "BASE_USERS_GetBy_Sifra"
            Me.InitializeCommand()

            Me.AddParameter("@USR_SIFRA", SqlDbType.VarChar, 30, UserName)

            Me.FillDataTable(DT)
            Return DT
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Fetches user rows matching a name and password pair, both bound as VarChar 15 and as given.
    ''' This method raises nothing itself for a pair that matches no one; the outcome is carried
    ''' entirely by the returned table.
    ''' </summary>
    Public Function BASE_USER_GetByCredentials(UserName As String, UserPassword As String) As DataTable
        Try
            Me.Command = Nothing
            Dim DT = New DataTable
            Me.SQL = "BASE_USERS_GetBy_Credentials"
            Me.InitializeCommand()

            Me.AddParameter("@User_Name", SqlDbType.VarChar, 15, UserName)
            Me.AddParameter("@User_Password", SqlDbType.VarChar, 15, UserPassword)
            Me.FillDataTable(DT)
            Return DT
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetUser_By_ID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_USERS_GET_BY_ID"
            Me.InitializeCommand()

            Me.AddParameter("@USR_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one user by id and returns ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function DeleteUser(ByVal ID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_USERS_DELETE"
            Me.InitializeCommand()

            Me.AddParameter("@USR_ID", SqlDbType.Int, 15, ID)
            Return Me.ExecuteStoredProcedure()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves a user in one call to BASE_USERS_InsertOrUpdate, mapping BASE_User properties onto
    ''' parameters almost one to one. A few values are fixed instead of read from the object; they
    ''' are noted below. The procedure's scalar is returned as Integer. Any new user column needs a
    ''' matching AddParameter here, or it never reaches the procedure.
    ''' </summary>
    Public Function InsertOrUpdateUser(ByVal oUser As BASE_User) As Integer
        Try
            Me.SQL = "BASE_USERS_InsertOrUpdate"
            Me.Command = Nothing
            Me.InitializeCommand()

            ' oUser.ID is bound as given, without CheckInteger.
            Me.AddParameter("@USR_ID", SqlDbType.Int, 15, oUser.ID)
            Me.AddParameter("@USER_NAME", SqlDbType.VarChar, 20, CheckString(oUser.username))
            Me.AddParameter("@USER_PASSWORD", SqlDbType.VarChar, 20, CheckString(oUser.password))
            ' oUser.password must not be Nothing. GetHashCode is called on it while the parameters
            ' are built, before anything executes, and a Nothing value throws
            ' NullReferenceException there.
            Me.AddParameter("@USER_HASH", SqlDbType.VarChar, 20, oUser.password.GetHashCode)
            Me.AddParameter("@FIRST_NAME", SqlDbType.NVarChar, 30, CheckString(oUser.FIRST_NAME))
            Me.AddParameter("@LAST_NAME", SqlDbType.NVarChar, 30, CheckString(oUser.LAST_NAME))
            Me.AddParameter("@IS_ADMIN", SqlDbType.Bit, 1, oUser.IsAdmin)
            Me.AddParameter("@DESCRIPTION", SqlDbType.NText, 1500, CheckString(oUser.Description))
            Me.AddParameter("@PHONE_HOME", SqlDbType.VarChar, 35, CheckString(oUser.PhoneHome))
            Me.AddParameter("@PHONE_MOBILE", SqlDbType.VarChar, 35, CheckString(oUser.PhoneMobile))
            Me.AddParameter("@PHONE_WORK", SqlDbType.VarChar, 35, CheckString(oUser.PhoneWork))
            Me.AddParameter("@PHONE_FAX", SqlDbType.VarChar, 35, CheckString(oUser.FAX))
            Me.AddParameter("@EMAIL", SqlDbType.VarChar, 100, CheckString(oUser.Email))
            Me.AddParameter("@EMAIL2", SqlDbType.VarChar, 100, CheckString(oUser.EmailAlternative))
            Me.AddParameter("@ADDRESS_STREET", SqlDbType.NVarChar, 100, CheckString(oUser.Street))
            Me.AddParameter("@ADDRESS_CITY", SqlDbType.NVarChar, 100, CheckString(oUser.Town))
            Me.AddParameter("@ADDRESS_POSTALCODE", SqlDbType.VarChar, 35, CheckString(oUser.ZIP))
            Me.AddParameter("@ADDRESS_COUNTRY", SqlDbType.NVarChar, 35, CheckString(oUser.Country))
            ' @USER_ACTIVE is always 1 through this method. The object's own active flag travels
            ' separately as @USR_IS_ACTIVE further down.
            Me.AddParameter("@USER_ACTIVE", SqlDbType.Bit, 1, 1)
            Me.AddParameter("@USR_OU_ID", SqlDbType.Int, 15, CheckInteger(oUser.OrganisationUnitID))
            Me.AddParameter("@USR_OCP_ID", SqlDbType.Int, 15, CheckInteger(oUser.OCUPATION_ID))



            Me.AddParameter("@USR_CAN_PROJECT_MODULE_VIEW", SqlDbType.Bit, 1, oUser.USR_CAN_PROJECT_MODULE_VIEW)
            Me.AddParameter("@USR_CAN_VIEW_ALL_CORESPONDATION", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ALL_CORESPONDATION)
            ' Finance module visibility is fixed to 1 for every user saved here, while the
            ' neighbouring USR_CAN_ flags are read from oUser.
            Me.AddParameter("@USR_CAN_VIEW_FINANCE_MODUL", SqlDbType.Bit, 1, 1)
            Me.AddParameter("@USR_CAN_VIEW_CAMPAIGN_MODUL", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_CAMPAIGN_MODUL)
            Me.AddParameter("@USR_CAN_VIEW_MANUFACTURE_MODUL", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_MANUFACTURE_MODUL)
            Me.AddParameter("@USR_CAN_VIEW_WAREHOUSE_MODUL", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_WAREHOUSE_MODUL)
            Me.AddParameter("@USR_CAN_VIEW_ALL_OFFERS", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ALL_OFFERS)
            Me.AddParameter("@USR_CAN_VIEW_ALL_BILLS", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ALL_BILLS)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_OFFERS_BILLS", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_OFFERS_BILLS)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_WAREHOUSE", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_WAREHOUSE)
            Me.AddParameter("@USR_CAN_VIEW_USER_FINANCIAL_DATA", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_USER_FINANCIAL_DATA)
            ' Salary and hour price are bound as Decimal straight from the object, without a Check
            ' helper.
            Me.AddParameter("@USR_SALARY", SqlDbType.Decimal, 1, oUser.USER_SALARY)
            Me.AddParameter("@USR_HOUR_PRICE", SqlDbType.Decimal, 1, oUser.USER_HOUR_PRICE)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_SO", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_SO)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_OFFERS", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_OFFERS)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_BILLS", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_BILLS)
            Me.AddParameter("@USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL", SqlDbType.Bit, 1, oUser.USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL)
            Me.AddParameter("@USR_OIB", SqlDbType.NVarChar, 20, CheckString(oUser.OIB))
            Me.AddParameter("@USR_OZNAKA", SqlDbType.NVarChar, 20, CheckString(oUser.OZNAKA))
            Me.AddParameter("@USR_SIFRA", SqlDbType.NVarChar, 30, CheckString(oUser.USR_SIFRA))

            Me.AddParameter("@USR_CAN_VIEW_REKAP_REPORTS", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_REKAP_REPORTS)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_PUTNI_NALOG", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_PUTNI_NALOG)
            Me.AddParameter("@USR_CAN_VIEW_ALL_PUTNI_NALOG", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ALL_PUTNI_NALOG)
            Me.AddParameter("@USR_CAN_EXPORT_TO_EXCELL", SqlDbType.Bit, 1, oUser.USR_CAN_EXPORT_TO_EXCELL)

            Me.AddParameter("@USR_CAN_VIEW_CURRENT_DAY_BILLS", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_CURRENT_DAY_BILLS)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_ARTICALS", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_ARTICALS)
            ' @USR_CAN_VIEW_ARTICALS takes its value from the USR_CAN_VIEW_ARTICAL_NAB_PRICE
            ' property, so that property is what a caller must set to change this column.
            Me.AddParameter("@USR_CAN_VIEW_ARTICALS", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ARTICAL_NAB_PRICE)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_PRIMKE", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_PRIMKE)

            Me.AddParameter("@USR_CAN_VIEW_ALL_NP_PP_BILLS", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ALL_NP_PP_BILLS)
            Me.AddParameter("@USR_CAN_VIEW_PRODAJA_MODUL", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_PRODAJA_MODUL)

            Me.AddParameter("@USR_CAN_DELETE_REZERVATION", SqlDbType.Bit, 1, oUser.USR_CAN_DELETE_REZERVATION)
            Me.AddParameter("@USR_CAN_VIEW_ALL_SN", SqlDbType.Bit, 1, oUser.USR_CAN_VIEW_ALL_SN)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_USERS", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_USERS)

            ' This is the object-driven active flag, distinct from the fixed @USER_ACTIVE above.
            Me.AddParameter("@USR_IS_ACTIVE", SqlDbType.Bit, 1, oUser.USR_IS_ACTIVE)
            Me.AddParameter("@USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS", SqlDbType.Bit, 1, oUser.USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS)
            Me.AddParameter("@USR_IS_EMPLOYEE", SqlDbType.Bit, 1, oUser.USR_IS_EMPLOYEE)

            Me.AddParameter("@USR_OPTO_VIEW_ALL_OU", SqlDbType.Bit, 1, oUser.USR_OPTO_VIEW_ALL_OU)

            Me.AddParameter("@USR_SHOW_IN_REZERVACIJE_MODUL", SqlDbType.Bit, 1, oUser.USR_SHOW_IN_REZERVACIJE_MODUL)
            Me.AddParameter("@USR_REZ_CAN_ADMINISTRATE", SqlDbType.Bit, 1, oUser.USR_REZ_CAN_ADMINISTRATE)
            Me.AddParameter("@USR_REZ_CAN_VIEW_ALL", SqlDbType.Bit, 1, oUser.USR_REZ_CAN_VIEW_ALL)

            Me.AddParameter("@USR_TITULA", SqlDbType.VarChar, 50, CheckString(oUser.USR_TITULA))
            Me.AddParameter("@USR_TITULA_SUFIX", SqlDbType.VarChar, 50, CheckString(oUser.USR_TITULA_SUFIX))
            Me.AddParameter("@USR_SPECIJALIZACIJA", SqlDbType.VarChar, 200, CheckString(oUser.USR_SPECIJALIZACIJA))
            Me.AddParameter("@USR_LICENCA", SqlDbType.VarChar, 50, CheckString(oUser.USR_LICENCA))

            Me.AddParameter("@USR_CLAN_VIEW_ALL_MEMBERS", SqlDbType.Bit, 1, oUser.USR_CLAN_VIEW_ALL_MEMBERS)
            Me.AddParameter("@USR_FIS_ALLOW", SqlDbType.Bit, 1, oUser.USR_FIS_ALLOW)

            Me.AddParameter("@USR_TRAN_LAN_PREV", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_LAN_PREV))
            Me.AddParameter("@USR_TRAN_LAN_TUMAC", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_LAN_TUMAC))
            Me.AddParameter("@USR_TRAN_SUD", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_SUD))
            Me.AddParameter("@USR_TRAN_PRICE_OBRACUN", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_PRICE_OBRACUN))
            Me.AddParameter("@USR_TRAN_SPEC", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_SPEC))
            Me.AddParameter("@USR_TRAN_USM", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_USM))
            Me.AddParameter("@USR_TRAN_SOFTVARE", SqlDbType.VarChar, 50, CheckString(oUser.USR_TRAN_SOFTVARE))
            Me.AddParameter("@USR_TRAN_PRICE_OV", SqlDbType.Decimal, 50, oUser.USR_TRAN_PRICE_OV)
            Me.AddParameter("@USR_TRAN_PRICE_BASE", SqlDbType.Decimal, 50, oUser.USR_TRAN_PRICE_BASE)
            Me.AddParameter("@USR_TRAN_PRICE_USM", SqlDbType.Decimal, 50, oUser.USR_TRAN_PRICE_USM)
            Me.AddParameter("@USR_TRAN_PRICE_LEK", SqlDbType.Decimal, 50, oUser.USR_TRAN_PRICE_LEK)
            Me.AddParameter("@USR_TRAN_PRICE_LEK_OV", SqlDbType.Decimal, 50, oUser.USR_TRAN_PRICE_LEK_OV)
            Me.AddParameter("@USR_TRAN_POUZDANOST", SqlDbType.Decimal, 50, oUser.USR_TRAN_POUZDANOST)
            Me.AddParameter("@USR_TRAN_TOCNOST", SqlDbType.Decimal, 50, oUser.USR_TRAN_TOCNOST)
            Me.AddParameter("@USR_TRAN_KVALITETA", SqlDbType.Decimal, 50, oUser.USR_TRAN_KVALITETA)
            Me.AddParameter("@USR_TRAN_FORMATIRANJE", SqlDbType.Decimal, 50, oUser.USR_TRAN_FORMATIRANJE)
            Me.AddParameter("@USR_TRAN_IZJAVA", SqlDbType.Bit, 50, oUser.USR_TRAN_IZJAVA)

            ' The scalar returned by the procedure is converted to Integer for the caller.
            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns all users in a DataSet whose table is named "Users", so the rows are read from the
    ''' set under that name.
    ''' </summary>
    Public Function GetAllUsers() As DataSet
        Try
            Me.Command = Nothing
            Dim cDataSet = New DataSet

            Me.SQL = "BASE_USERS_Get_All"
            Me.InitializeCommand()


            Me.FillDataSet(cDataSet, "Users")

            Return cDataSet
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function USERS_EVIDENCIJETIPOVIUSERS_GetByUser_ID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_USERS_EVIDENCIJETIPOVIUSERS_GetByUser_ID"
            Me.InitializeCommand()

            Me.AddParameter("@USR_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Filters users by organisation unit, the IS_ACTIVE flag and the IS_DJELATNIK flag taken from
    ''' a BASE_FILTER.
    ''' </summary>
    Public Function USERS_Get_ByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable

            Me.Command = Nothing

            Me.SQL = "BASE_USERS_Get_ByFilter"
            Me.InitializeCommand()
            Me.AddParameter("@OU_ID", SqlDbType.Int, 50, CheckInteger(oFilter.OU_ID))
            ' Both flags pass through CheckInteger even though they are bound as Bit, so the
            ' helper's integer result is what the Bit parameter receives.
            Me.AddParameter("@IS_ACTIVE", SqlDbType.Bit, 25, CheckInteger(oFilter.IS_ACTIVE))
            Me.AddParameter("@IS_DJELATNIK", SqlDbType.Bit, 25, CheckInteger(oFilter.IS_DJELATNIK))

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists every row returned by PUTNE_ISPRAVE_GetAll.
    ''' </summary>
    Public Function PUTNE_ISPRAVE_GetAll() As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "PUTNE_ISPRAVE_GetAll"

            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a RADNI_SATI row from an RS_Item. The three dates and the expected end go through
    ''' CheckDate, the ids through CheckInteger, and HOURS is bound as given. The scalar result is
    ''' returned as Integer.
    ''' </summary>
    Public Function RADNI_SATI_Insert(ByVal oImput As RS_Item) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "RADNI_SATI_Insert"
            Me.InitializeCommand()

            ' Each date is bound as CheckDate returns it, so how an empty or default date is
            ' stored is decided by that helper, not here.
            Me.AddParameter("@RS_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_START))
            Me.AddParameter("@RS_DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_STOP))
            Me.AddParameter("@RS_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_CREATED))

            Me.AddParameter("@RS_HOURS", SqlDbType.Decimal, 1000, oImput.HOURS)
            Me.AddParameter("@RS_DESCRIPTION", SqlDbType.VarChar, 1000, CheckString(oImput.DESCRIPTION))
            Me.AddParameter("@RS_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            Me.AddParameter("@RS_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))

            Me.AddParameter("@RS_DATE_EXPECTED_END", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_EXPECTED_END))
            ' TYPE_ID is the only id in this method bound without CheckInteger.
            Me.AddParameter("@RS_TYPE_ID", SqlDbType.Int, 50, oImput.TYPE_ID)

            Me.AddParameter("@RS_RES_ID", SqlDbType.Int, 50, CheckInteger(oImput.RESOURCE_ID))

            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub RADNI_SATI_Update(ByVal oImput As RS_Item)
        Try
            Me.Command = Nothing
            Me.SQL = "RADNI_SATI_Update"
            Me.InitializeCommand()

            Me.AddParameter("@RS_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            Me.AddParameter("@RS_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_START))
            Me.AddParameter("@RS_DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_STOP))
            Me.AddParameter("@RS_HOURS", SqlDbType.Decimal, 1000, oImput.HOURS)
            Me.AddParameter("@RS_DESCRIPTION", SqlDbType.VarChar, 1000, CheckString(oImput.DESCRIPTION))
            Me.AddParameter("@RS_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            Me.AddParameter("@RS_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            Me.AddParameter("@RS_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_CREATED))
            Me.AddParameter("@RS_DATE_EXPECTED_END", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_EXPECTED_END))
            Me.AddParameter("@RS_RES_ID", SqlDbType.Int, 50, CheckInteger(oImput.RESOURCE_ID))
            ' Only an exception tells the caller that the update failed; there is no return value
            ' to inspect.
            Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function RADNI_SATI_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "RADNI_SATI_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@RS_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one RADNI_SATI row by id.
    ''' </summary>
    Public Sub RADNI_SATI_Delete(ByVal iID As Integer)
        Try
            Me.Command = Nothing
            Me.SQL = "RADNI_SATI_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@RS_ID", SqlDbType.Int, 15, iID)
            ' The scalar value is dropped because this is a Sub; success is signalled only by the
            ' absence of an exception.
            Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Filters RADNI_SATI rows by user, date range, type, two group ids and an option index from a
    ''' BASE_FILTER. KorisnikID and both group ids go through CheckInteger and the dates through
    ''' CheckDate, while TYPE_ID and CHOSED_OPTION are bound unchanged.
    ''' </summary>
    Public Function RADNI_SATI_GetBy_FILTER(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "RADNI_SATI_GetBy_FILTER"
            Me.InitializeCommand()

            Me.AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Me.AddParameter("@RS_TYPE_ID", SqlDbType.Int, 50, oFilter.TYPE_ID)
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 50, CheckInteger(oFilter.GROUP_ID))
            ' @GROUP_2_ID is fed from the filter's GROUP_ID_NO property, not from a second
            ' GROUP_ID.
            Me.AddParameter("@GROUP_2_ID", SqlDbType.Int, 50, CheckInteger(oFilter.GROUP_ID_NO))
            Me.AddParameter("@CHOSED_OPTION", SqlDbType.Int, 50, oFilter.CHOSED_OPTION)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function RADNI_SATI_REZERVACIJE_GET_BY_RR_RADNISATI_ID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "RADNI_SATI_REZERVACIJE_GET_BY_RR_RADNISATI_ID"
            Me.InitializeCommand()

            Me.AddParameter("@RR_RADNISATI_ID", SqlDbType.Int, 50, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function RADNI_SATI_GetOpened(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "RADNI_SATI_GetOpened"
            Me.InitializeCommand()

            Me.AddParameter("@USR_ID", SqlDbType.Int, 15, CheckInteger(oFilter.KorisnikID))
            Me.AddParameter("@RS_TYPE_ID", SqlDbType.Int, 50, oFilter.TYPE_ID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves four RADNI_SATI settings flags from a BASE_Postavke_System object as Bit parameters
    ''' and returns ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function RADNI_SATI_POSTAVKE_UPDATE(ByVal oFilter As BASE_Postavke_System) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "RADNI_SATI_POSTAVKE_UPDATE"
            Me.InitializeCommand()

            Me.AddParameter("@RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED", SqlDbType.Bit, 15, oFilter.RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED)
            Me.AddParameter("@RS_BILL_BLOCK_IF_NOT_LOGGRD", SqlDbType.Bit, 15, oFilter.RS_BILL_BLOCK_IF_NOT_LOGGRD)
            Me.AddParameter("@RS_EXPECTED_DATE_END_MANDATOTY", SqlDbType.Bit, 15, oFilter.RS_EXPECTED_DATE_END_MANDATOTY)
            Me.AddParameter("@RS_IS_RESOURSE_MANDATORY", SqlDbType.Bit, 15, oFilter.RS_IS_RESOURSE_MANDATORY)
            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves the SMJENE flag together with RS_IS_RESOURSE_MANDATORY.
    ''' </summary>
    Public Function RADNI_SATI_POSTAVKE_SMJENE_UPDATE(ByVal oFilter As BASE_Postavke_System) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "RADNI_SATI_POSTAVKE_SMJENE_UPDATE"
            Me.InitializeCommand()

            Me.AddParameter("@RS_BILL_BLOCK_IF_NOT_IN_SMJENA", SqlDbType.Bit, 15, oFilter.RS_BILL_BLOCK_IF_NOT_IN_SMJENA)
            ' The same property is also sent by the settings update above, so both procedures
            ' receive one value for this flag from one object field.
            Me.AddParameter("@RS_IS_RESOURSE_MANDATORY", SqlDbType.Bit, 15, oFilter.RS_IS_RESOURSE_MANDATORY)
            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every resource row. As in the first two methods, the table is declared before the Try
    ''' and returned after it.
    ''' </summary>
    Public Function RES_ResourceS_GetAll() As DataTable
        Dim DT = New DataTable
        Try
            Me.Command = Nothing
            Me.SQL = "RES_ResourceS_GetAll"
            Me.InitializeCommand()

            Me.FillDataTable(DT)

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Sends a BASE_Company's name, identifiers, main and delivery addresses, contact data,
    ''' COMP_RABAT and ODGODA_PLACANJA to BASE_COMPANY_InsertOrUpdate_EXTERNAL_PRODUX, and returns
    ''' ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function BASE_Company_InsertTo_EXTERNAL_PRODUX(ByVal oCompany As BASE_Company) As Integer
        Try
            Me.SQL = "BASE_COMPANY_InsertOrUpdate_EXTERNAL_PRODUX"
            Me.Command = Nothing
            Me.InitializeCommand()

            ' CompanyName is bound as given, while every other text field passes through
            ' CheckString.
            Me.AddParameter("@CompanyName", SqlDbType.VarChar, 70, oCompany.CompanyName)
            Me.AddParameter("@COMPANY_MB", SqlDbType.VarChar, 15, CheckString(oCompany.COMPANY_MB))
            Me.AddParameter("@OIB", SqlDbType.VarChar, 15, CheckString(oCompany.OIB))
            Me.AddParameter("@ACCOUNT_NUMBER", SqlDbType.VarChar, 50, CheckString(oCompany.ACCOUNT_NUMBER))
            Me.AddParameter("@ADDRES_STREET", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_STREET))
            Me.AddParameter("@ADDRESS_CITY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRESS_CITY))
            Me.AddParameter("@ADDRES_POSTALCODE", SqlDbType.VarChar, 20, CheckString(oCompany.ADDRES_POSTALCODE))
            Me.AddParameter("@ADDRES_COUNTRY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_COUNTRY))

            Me.AddParameter("@ADDRES_STREET_DELIVERY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_STREET_DELIVERY))
            Me.AddParameter("@ADDRESS_CITY_DELIVERY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRESS_CITY_DELIVERY))
            Me.AddParameter("@ADDRES_POSTALCODE_DELIVERY", SqlDbType.VarChar, 20, CheckString(oCompany.ADDRES_POSTALCODE_DELIVERY))
            Me.AddParameter("@ADDRES_COUNTRY_DELIVERY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_COUNTRY_DELIVERY))

            Me.AddParameter("@EMAIL", SqlDbType.VarChar, 100, CheckString(oCompany.EMAIL))
            Me.AddParameter("@PHONE", SqlDbType.VarChar, 50, CheckString(oCompany.PHONE))
            Me.AddParameter("@FAX", SqlDbType.VarChar, 50, CheckString(oCompany.FAX))
            Me.AddParameter("@WEB", SqlDbType.VarChar, 50, CheckString(oCompany.WEB))
            Me.AddParameter("@DESCRIPTION", SqlDbType.NText, 1500, CheckString(oCompany.DESCRIPTION))

            Me.AddParameter("@COMP_RABAT", SqlDbType.Decimal, 25, oCompany.COMP_RABAT)
            Me.AddParameter("@COMP_ODGODA_PLACANJA", SqlDbType.Int, 25, oCompany.ODGODA_PLACANJA)

            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Writes a company to the procedure in the [Financijsko] schema. It maps CompanyName, OIB,
    ''' street, city, postal code and ADDRES_COUNTRY_SIFRA onto that procedure's PoslovniPartner
    ''' parameters.
    ''' </summary>
    Public Function BASE_Company_InsertTo_EXTERNAL_DB(ByVal oCompany As BASE_Company) As Integer
        Try
            ' The schema prefix is part of the SQL text, so the database behind this connection
            ' must contain that schema and procedure for the call to succeed.
            Me.SQL = "[Financijsko].PRODUX_COMPANY_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@PoslovniPartnerNaziv", SqlDbType.NVarChar, 70, oCompany.CompanyName)

            Me.AddParameter("@PoslovniPartnerOib", SqlDbType.VarChar, 15, CheckString(oCompany.OIB))
            Me.AddParameter("@PoslovniPartnerAdresa", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_STREET))
            Me.AddParameter("@PoslovniPartnerMjesto", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRESS_CITY))
            Me.AddParameter("@PoslovniPartnerZIP", SqlDbType.VarChar, 20, CheckString(oCompany.ADDRES_POSTALCODE))
            Me.AddParameter("@PoslovniPartnerDrzavaSifra", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_COUNTRY_SIFRA))


            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns companies whose OIB matches the argument. The string passes through CheckString and
    ''' is bound as VarChar 20.
    ''' </summary>
    Public Function COMPANY_GetByOIB(ByVal sOIB As String) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_COMPANY_GetByOIB"
            Me.InitializeCommand()

            Me.AddParameter("@OIB", SqlDbType.VarChar, 20, CheckString(sOIB))
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Looks up a company by account number and returns the procedure's scalar converted to
    ''' Integer, so the caller gets a number rather than a table. The account number is bound as
    ''' given, as VarChar 20.
    ''' </summary>
    Public Function COMPANY_GetByZiroRacun(ByVal sRacun As String) As Integer
        Try
            Me.Command = Nothing

            Me.SQL = "BASE_COMPANY_GetByZiroRacun"
            Me.InitializeCommand()

            Me.AddParameter("@ACCOUNT_NUMBER", SqlDbType.VarChar, 20, sRacun)

            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function COMPANY_GetCompanyRabat(ByVal iCOMPANY_ID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_COMPANY_GetByID"
            Me.InitializeCommand()

            ' GetCompanyByID below calls the same procedure but binds the id as Int, adds @FOOL
            ' and fills a DataSet, so the two can get different result shapes from one procedure.
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 20, iCOMPANY_ID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists every company row from BASE_COMPANY_GetAll.
    ''' </summary>
    Public Function BASE_GetAllCompanies() As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "BASE_COMPANY_GetAll"

            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_InsertOrUpdateCompany(ByVal oCompany As BASE_Company) As Integer
        Try
            Me.SQL = "BASE_COMPANY_InsertOrUpdate"
            Me.Command = Nothing
            Me.InitializeCommand()

            ' Both ids go through CheckInteger and are bound as BigInt, although the function's
            ' return type is Integer.
            Me.AddParameter("@HEAD_COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oCompany.HEAD_COMPANY_ID))
            Me.AddParameter("@Company_ID", SqlDbType.BigInt, 25, CheckInteger(oCompany.Company_ID))
            ' CompanyName, CreatedOn and ModifiedOn are bound without Check helpers.
            Me.AddParameter("@CompanyName", SqlDbType.NVarChar, 150, oCompany.CompanyName)
            Me.AddParameter("@CreatedOn", SqlDbType.DateTime, 15, oCompany.CreatedOn)
            Me.AddParameter("@ModifiedOn", SqlDbType.DateTime, 15, oCompany.ModifiedOn)

            Me.AddParameter("@COMPANY_MB", SqlDbType.VarChar, 15, CheckString(oCompany.COMPANY_MB))
            Me.AddParameter("@OIB", SqlDbType.VarChar, 15, CheckString(oCompany.OIB))

            Me.AddParameter("@ACCOUNT_NUMBER", SqlDbType.VarChar, 50, CheckString(oCompany.ACCOUNT_NUMBER))
            Me.AddParameter("@ADDRES_STREET", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_STREET))
            Me.AddParameter("@ADDRESS_CITY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRESS_CITY))
            Me.AddParameter("@ADDRES_POSTALCODE", SqlDbType.VarChar, 20, CheckString(oCompany.ADDRES_POSTALCODE))
            Me.AddParameter("@ADDRES_COUNTRY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_COUNTRY))

            Me.AddParameter("@ADDRES_STREET_DELIVERY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_STREET_DELIVERY))
            Me.AddParameter("@ADDRESS_CITY_DELIVERY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRESS_CITY_DELIVERY))
            Me.AddParameter("@ADDRES_POSTALCODE_DELIVERY", SqlDbType.VarChar, 20, CheckString(oCompany.ADDRES_POSTALCODE_DELIVERY))
            Me.AddParameter("@ADDRES_COUNTRY_DELIVERY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_COUNTRY_DELIVERY))

            Me.AddParameter("@EMAIL", SqlDbType.VarChar, 100, CheckString(oCompany.EMAIL))
            Me.AddParameter("@PHONE", SqlDbType.VarChar, 50, CheckString(oCompany.PHONE))
            Me.AddParameter("@FAX", SqlDbType.VarChar, 50, CheckString(oCompany.FAX))
            Me.AddParameter("@WEB", SqlDbType.VarChar, 100, CheckString(oCompany.WEB))
            Me.AddParameter("@DESCRIPTION", SqlDbType.NText, 1500, CheckString(oCompany.DESCRIPTION))
            Dim iCompanyID As Integer
            ' iCompanyID is still 0 at this point. It only gives the output parameter its initial
            ' value and is reassigned after execution.
            Me.AddParameter_Output("@ID", SqlDbType.BigInt, 15, iCompanyID)
            ' G_Korisnik_Logged must be set before this call; its ID is recorded as the modifying
            ' user.
            Me.AddParameter("@USR_ID_MODIFIED", SqlDbType.Int, 25, G_Korisnik_Logged.ID)

            Me.AddParameter("@USER_ASSIGNED_TO_ID", SqlDbType.Int, 25, CheckInteger(oCompany.USER_ASSIGNED_ID))
            ' The assigned contact is a GUID passed through CheckGUID, while the assigned user
            ' above is an integer id.
            Me.AddParameter("@CONTACT_ASSIGNED_TO_ID", SqlDbType.UniqueIdentifier, 25, CheckGUID(oCompany.CONTACT_ASSIGNED_ID))

            Me.AddParameter("@COMP_RABAT", SqlDbType.Decimal, 25, oCompany.COMP_RABAT)
            Me.AddParameter("@COMP_ODGODA_PLACANJA", SqlDbType.Int, 25, oCompany.ODGODA_PLACANJA)

            Me.AddParameter("@COMPANY_IS_GDPR", SqlDbType.Bit, 50, oCompany.COMPANY_IS_GDPR)

            Me.AddParameter("@COMP_SIFRA_POSLOVNE_JEDINICE", SqlDbType.NVarChar, 50, CheckString(oCompany.SIFRA_POSLOVNE_JEDINICE))
            Me.AddParameter("@COMP_GLN", SqlDbType.VarChar, 13, CheckString(oCompany.GLN))
            ' The row count from ExecuteStoredProcedure is kept in iCNT only briefly and is
            ' replaced by the company id below, so callers never receive the count.
            Dim iCNT = ExecuteStoredProcedure()

            ' Example: saving a new company with Company_ID 0, where the procedure writes 57 to
            ' @ID, returns 57. Updating company 12, where @ID stays DBNull, returns the bound 12.
            If Command.Parameters("@ID").Value Is DBNull.Value Then
                iCompanyID = Command.Parameters("@Company_ID").Value
            Else
                iCompanyID = Command.Parameters("@ID").Value
            End If
            ' The id is copied into iCNT so that one variable is returned.
            iCNT = iCompanyID
            Return iCNT
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns one company in a DataSet table named "Company".
    ''' </summary>
    Public Function GetCompanyByID(ByVal CompanyID As Integer) As DataSet
        Try
            Me.Command = Nothing
            Dim cDataSet = New DataSet

            Me.SQL = "BASE_COMPANY_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 15, CompanyID)
            ' @FOOL is always 1 here. This flag, the Int id type and the DataSet container are
            ' what distinguish this call from COMPANY_GetCompanyRabat's call to the same
            ' procedure.
            Me.AddParameter("@FOOL", SqlDbType.Int, 15, 1)

            Me.FillDataSet(cDataSet, "Company")

            Return cDataSet
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one company by id and returns ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function DeleteCompany(ByVal COMPANY_ID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_COMPANY_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 15, COMPANY_ID)
            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Calls BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX with name, OIB, street, town, ZIP and
    ''' country, each through CheckString, and returns the resulting table.
    ''' </summary>
    Public Function BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(sNaziv As String, sAdress As String, sZIP As String, sTOWN As String, sOIB As String, sCOUNTRY As String) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX"

            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@Name", SqlDbType.NVarChar, 70, CheckString(sNaziv))
            Me.AddParameter("@OIB", SqlDbType.NVarChar, 25, CheckString(sOIB))
            Me.AddParameter("@ADDRES_STREET", SqlDbType.NVarChar, 50, CheckString(sAdress))
            Me.AddParameter("@ADDRESS_CITY", SqlDbType.NVarChar, 50, CheckString(sTOWN))
            Me.AddParameter("@ADDRES_POSTALCODE", SqlDbType.NVarChar, 25, CheckString(sZIP))
            Me.AddParameter("@ADDRES_COUNTRY", SqlDbType.NVarChar, 50, CheckString(sCOUNTRY))

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Calls BASE_COMPANY_GetOrInsert with a name and an optional OIB, and returns the scalar
    ''' converted to Integer. When a caller omits the OIB, the default empty string is what goes
    ''' through CheckString.
    ''' </summary>
    Public Function Company_GetOrInsertByName(sCompynyName As String, Optional sOIB As String = "") As Integer
        Try
            Me.SQL = "BASE_COMPANY_GetOrInsert"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@NAME", SqlDbType.NVarChar, 70, CheckString(sCompynyName))
            ' The OIB is bound as NVarChar 20, while the name gets NVarChar 70.
            Me.AddParameter("@OIB", SqlDbType.NVarChar, 20, CheckString(sOIB))
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function Company_Block(ByVal iCompanyID As Integer, iUserID As Integer, ByVal bBlock As Boolean) As Boolean
        Try
            Me.SQL = "BASE_COMPANY_Block"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 15, iCompanyID)
            Me.AddParameter("@USER_ID", SqlDbType.Int, 15, iUserID)
            Me.AddParameter("@COMP_IS_BLOCKED", SqlDbType.Bit, 15, bBlock)

            ' The scalar is assigned to the return slot and immediately replaced by True on the
            ' next line, so its value never reaches the caller.
            Company_Block = Me.ExecuteScalar
            Company_Block = True
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the rows of BASE_COMPANY_GetAllBlockedCompanies with no parameters.
    ''' </summary>
    Public Function COMPANY_GetAllBlockedCompanies() As DataTable


        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_COMPANY_GetAllBlockedCompanies"
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Filters companies by a date range, TYPE_INDEX, an assigned contact GUID, an assigned user
    ''' and a group, taken from a BASE_FILTER.
    ''' </summary>
    Public Function BASE_COMPANY_GetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable

            Me.Command = Nothing

            Me.SQL = "BASE_COMPANY_GetByFilter"
            Me.InitializeCommand()
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            ' TYPE_INDEX is the only filter value here bound without a Check helper.
            Me.AddParameter("@TYPE_INDEX", SqlDbType.Int, 15, oFilter.TYPE_INDEX)
            Me.AddParameter("@CONTACT_ASIGN_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oFilter.ContactID))
            Me.AddParameter("@USER_ASIGN_ID", SqlDbType.Int, 15, CheckInteger(oFilter.USER_ASSIGNED_ID))
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 15, CheckInteger(oFilter.GROUP_ID))

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BASE_GetAllContacts(ByVal UserID As Integer) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "BASE_CONTACTS_GetAll"

            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@UserID", SqlDbType.Int, 15, UserID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one contact by its GUID and returns ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function BASE_DeleteContact(ByVal ID As Guid) As Integer
        Try
            Me.SQL = "BASE_CONTACTS_Delete"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.UniqueIdentifier, 15, ID)
            Return Me.ExecuteStoredProcedure()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a contact from a BASE_Contact and returns True when ExecuteStoredProcedure yields a
    ''' non-zero number.
    ''' </summary>
    Public Function BASE_InsertContact(ByVal oContact As BASE_Contact) As Boolean
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_CONTACTS_Insert"
            Me.InitializeCommand()

            ' The new contact's GUID comes from the object through CheckGUID, so the caller
            ' supplies the key rather than receiving one back.
            Me.AddParameter("@ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oContact.Contact_ID))

            ' -1 is bound as DBNull, so the column receives NULL; any other SEX value is passed on
            ' as the bit.
            If oContact.SEX = -1 Then
                Me.AddParameter("@SEX", SqlDbType.Bit, 15, System.DBNull.Value)
            Else
                Me.AddParameter("@SEX", SqlDbType.Bit, 15, oContact.SEX)
            End If

            Me.AddParameter("@FIRST_NAME", SqlDbType.NVarChar, 100, CheckString(oContact.FIRST_NAME))
            Me.AddParameter("@LAST_NAME", SqlDbType.NVarChar, 100, CheckString(oContact.FamilyName))
            Me.AddParameter("@TITLE", SqlDbType.NVarChar, 50, CheckString(oContact.Title))
            Me.AddParameter("@DEPARTMENT", SqlDbType.NVarChar, 100, CheckString(oContact.Department))
            Me.AddParameter("@PHONE_HOME", SqlDbType.VarChar, 50, CheckString(oContact.PhoneHome))
            Me.AddParameter("@PHONE_MOBILE", SqlDbType.VarChar, 50, CheckString(oContact.PhoneMobile))
            Me.AddParameter("@PHONE_WORK", SqlDbType.VarChar, 50, CheckString(oContact.PhoneWork))
            Me.AddParameter("@PHONE_FAX", SqlDbType.VarChar, 50, CheckString(oContact.FAX))
            Me.AddParameter("@EMAIL", SqlDbType.VarChar, 100, CheckString(oContact.Email))
            Me.AddParameter("@EMAIL2", SqlDbType.VarChar, 100, CheckString(oContact.EmailAlternative))
            Me.AddParameter("@PRIMARY_ADDRESS_STREET", SqlDbType.NVarChar, 100, CheckString(oContact.Street))
            Me.AddParameter("@PRIMARY_ADDRESS_CITY", SqlDbType.NVarChar, 50, CheckString(oContact.Town))
            Me.AddParameter("@PRIMARY_ADDRESS_POSTALCODE", SqlDbType.VarChar, 35, CheckString(oContact.ZIP))
            Me.AddParameter("@PRIMARY_ADDRESS_COUNTRY", SqlDbType.NVarChar, 100, CheckString(oContact.Country))
            Me.AddParameter("@DESCRIPTION", SqlDbType.NText, 1500, CheckString(oContact.Description))
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oContact.CompanyID))

            Me.AddParameter("@IS_PRIVATE", SqlDbType.Bit, 1, oContact.IS_PRIVATE)

            Me.AddParameter("@BIRTHDATE", SqlDbType.DateTime, 35, CheckDate(oContact.Birthdate))
            Me.AddParameter("@OIB", SqlDbType.VarChar, 20, CheckString(oContact.OIB))
            ' The logged user's ID is sent twice: as @USER_ID_MODIFIED here and as
            ' @CNT_USER_CREATED_ID below. G_Korisnik_Logged must therefore be set.
            Me.AddParameter("@USER_ID_MODIFIED", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            Me.AddParameter("@DO_NOT_CALL", SqlDbType.Bit, 15, oContact.DoNotCallFlag)

            Me.AddParameter("@PERSON_ROLE", SqlDbType.NVarChar, 50, CheckString(oContact.PersonRole))
            ' Images go through AddParameter_IMAGE, which takes no size argument, after CheckImage
            ' on the byte data.
            Me.AddParameter_IMAGE("@CONTACT_IMAGE", SqlDbType.Image, CheckImage(oContact.Image))

            Me.AddParameter("@USER_ASSIGNED_TO_ID", SqlDbType.Int, 25, CheckInteger(oContact.USER_ASSIGNED_ID))
            Me.AddParameter("@CNT_USER_CREATED_ID", SqlDbType.Int, 25, G_Korisnik_Logged.ID)
            Me.AddParameter("@KOTAR", SqlDbType.VarChar, 50, CheckString(oContact.KOTAR))
            Me.AddParameter("@OPCINA", SqlDbType.VarChar, 50, CheckString(oContact.OPCINA))
            Me.AddParameter("@ZUPANIJA", SqlDbType.VarChar, 50, CheckString(oContact.ZUPANIJA))
            Me.AddParameter("@BIRTH_PLACE", SqlDbType.VarChar, 50, CheckString(oContact.BirthdayPlace))
            Me.AddParameter("@CITIZENSHIP", SqlDbType.VarChar, 50, CheckString(oContact.Citizenship))
            Me.AddParameter("@CONTACT_IS_GDPR", SqlDbType.Bit, 50, oContact.CONTACT_IS_GDPR)

            ' Example: a result of 1 returns True and 0 returns False; a negative result is also
            ' non-zero and returns True.
            Return Me.ExecuteStoredProcedure <> 0
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_GetContactByContactID(ByVal ContactID As Guid) As DataSet
        Try
            Dim cDataSet = New DataSet
            Me.Command = Nothing


            Me.SQL = "BASE_CONTACTS_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@ContactID", SqlDbType.UniqueIdentifier, 15, ContactID)

            Me.FillDataSet(cDataSet, "Contact")

            Return cDataSet
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Function BASE_UpdateContact(ByVal oContact As BASE_Contact) As Boolean
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_CONTACTS_Update"
            Me.InitializeCommand()

            Me.AddParameter("@FIRST_NAME", SqlDbType.NVarChar, 100, CheckString(oContact.FIRST_NAME))
            Me.AddParameter("@DO_NOT_CALL", SqlDbType.Bit, 15, oContact.DoNotCallFlag)
            ' Same rule as the insert: -1 becomes DBNull and any other value is sent as the bit.
            If oContact.SEX = -1 Then
                Me.AddParameter("@SEX", SqlDbType.Bit, 15, System.DBNull.Value)
            Else
                Me.AddParameter("@SEX", SqlDbType.Bit, 15, oContact.SEX)
            End If
            Me.AddParameter("@LAST_NAME", SqlDbType.NVarChar, 100, CheckString(oContact.FamilyName))
            Me.AddParameter("@TITLE", SqlDbType.NVarChar, 50, CheckString(oContact.Title))
            Me.AddParameter("@DEPARTMENT", SqlDbType.NVarChar, 100, CheckString(oContact.Department))
            Me.AddParameter("@OIB", SqlDbType.VarChar, 20, CheckString(oContact.OIB))
            Me.AddParameter("@BIRTHDATE", SqlDbType.DateTime, 35, CheckDate(oContact.Birthdate))
            Me.AddParameter("@PHONE_HOME", SqlDbType.VarChar, 50, CheckString(oContact.PhoneHome))
            Me.AddParameter("@PHONE_MOBILE", SqlDbType.VarChar, 50, CheckString(oContact.PhoneMobile))
            Me.AddParameter("@PHONE_WORK", SqlDbType.VarChar, 50, CheckString(oContact.PhoneWork))
            Me.AddParameter("@PHONE_FAX", SqlDbType.VarChar, 50, CheckString(oContact.FAX))
            Me.AddParameter("@EMAIL", SqlDbType.VarChar, 100, CheckString(oContact.Email))
            Me.AddParameter("@EMAIL2", SqlDbType.VarChar, 100, CheckString(oContact.EmailAlternative))
            Me.AddParameter("@PRIMARY_ADDRESS_STREET", SqlDbType.NVarChar, 100, CheckString(oContact.Street))
            Me.AddParameter("@PRIMARY_ADDRESS_CITY", SqlDbType.NVarChar, 100, CheckString(oContact.Town))
            Me.AddParameter("@PRIMARY_ADDRESS_POSTALCODE", SqlDbType.VarChar, 20, CheckString(oContact.ZIP))
            Me.AddParameter("@PRIMARY_ADDRESS_COUNTRY", SqlDbType.NVarChar, 100, CheckString(oContact.Country))
            Me.AddParameter("@DESCRIPTION", SqlDbType.NText, 1500, CheckString(oContact.Description))
            ' The key is the last identifying value bound here, but named parameters make the
            ' order irrelevant to the procedure.
            Me.AddParameter("@ContactID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oContact.Contact_ID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oContact.CompanyID))
            Me.AddParameter("@PERSON_ROLE", SqlDbType.NVarChar, 50, CheckString(oContact.PersonRole))
            Me.AddParameter("@IS_PRIVATE", SqlDbType.Bit, 15, oContact.IS_PRIVATE)
            Me.AddParameter("@USER_ID_MODIFIED", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            Me.AddParameter_IMAGE("@CONTACT_IMAGE", SqlDbType.Image, CheckImage(oContact.Image))


            Me.AddParameter("@USER_ASSIGNED_TO_ID", SqlDbType.Int, 25, CheckInteger(oContact.USER_ASSIGNED_ID))


            Me.AddParameter("@KOTAR", SqlDbType.VarChar, 50, CheckString(oContact.KOTAR))
            Me.AddParameter("@OPCINA", SqlDbType.VarChar, 50, CheckString(oContact.OPCINA))
            Me.AddParameter("@ZUPANIJA", SqlDbType.VarChar, 50, CheckString(oContact.ZUPANIJA))
            Me.AddParameter("@BIRTH_PLACE", SqlDbType.VarChar, 50, CheckString(oContact.BirthdayPlace))
            Me.AddParameter("@CITIZENSHIP", SqlDbType.VarChar, 50, CheckString(oContact.Citizenship))
            Me.AddParameter("@CONTACT_IS_GDPR", SqlDbType.Bit, 50, oContact.CONTACT_IS_GDPR)

            ' Same non-zero rule as the insert: 0 returns False, any other number True.
            Return Me.ExecuteStoredProcedure <> 0
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Replaces only the image of one contact, leaving its other fields to the full update method.
    ''' It returns True on a non-zero result.
    ''' </summary>
    Public Function BASE_UpdateContactImage(Contact_id As Guid, arrImag As Byte()) As Boolean
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_CONTACTS_UpdateImage"
            Me.InitializeCommand()


            Me.AddParameter("@ContactID", SqlDbType.UniqueIdentifier, 15, CheckGUID(Contact_id))

            Me.AddParameter_IMAGE("@CONTACT_IMAGE", SqlDbType.Image, CheckImage(arrImag))

            Return Me.ExecuteStoredProcedure <> 0
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the contacts of one company. Whether branch contacts are included comes from the
    ''' local setting SHOW_PODRUZNICE_CONTACT_IN_MAIN, not from an argument, so the same id can give
    ''' different results under different local settings.
    ''' </summary>
    Public Function BASE_Contacts_GetByCompanyID(ByVal COMPANY_ID As Integer) As DataTable


        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_CONTACTS_GetByCompanyID"
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, COMPANY_ID)
            ' G_Postavke_LOCAL must be loaded before this call, because its flag is read while the
            ' parameters are built.
            Me.AddParameter("@GET_PODRUZNICE_CONTACTS", SqlDbType.Bit, 15, G_Postavke_LOCAL.SHOW_PODRUZNICE_CONTACT_IN_MAIN)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Filters contacts by company, birthday, a search string and a date range, each passed through
    ''' the matching Check helper.
    ''' </summary>
    Public Function BASE_Contacts_GetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_CONTACTS_GetByFilter"
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@BIRTHDAY", SqlDbType.DateTime, 15, CheckDate(oFilter.DATE_BIRTHDAY))
            Me.AddParameter("@FIND_STR", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the contacts matching a first and a last name, each bound as NVarChar 50 after
    ''' CheckString.
    ''' </summary>
    Public Function BASE_Contacts_GetByName_FamilyName(sName As String, sFamilyName As String) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_Contacts_GetByName_FamilyName"
            Me.InitializeCommand()

            Me.AddParameter("@FIRST_NAME", SqlDbType.NVarChar, 50, CheckString(sName))
            Me.AddParameter("@LAST_NAME", SqlDbType.NVarChar, 50, CheckString(sFamilyName))

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the rows of BASE_GET_DUPLICATE_CONTACTS.
    ''' </summary>
    Public Function BASE_Contacts_GET_DUPLICATE_LIST(oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_GET_DUPLICATE_CONTACTS"
            Me.InitializeCommand()
            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the sites of one company, reading the company id from the filter's ID property and
    ''' binding it as BigInt.
    ''' </summary>
    Public Function BASE_COMPANY_GetSites_ByCompanyID(oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_COMPANY_GetSites_ByCompanyID"
            Me.InitializeCommand()
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, oFilter.ID)
            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Contact counterpart of the company get-or-insert by OIB. It sends name, OIB, street, town
    ''' and ZIP, but no country.
    ''' </summary>
    Public Function BASE_CONTACT_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(sNaziv As String, sAdress As String, sZIP As String, sTOWN As String, sOIB As String) As DataTable
        Try

            Dim cDataTable = New DataTable
            Me.SQL = "BASE_CONTACT_GetOrInsert_BY_OIB_EXTERNAL_PRODUX"

            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@Name", SqlDbType.NVarChar, 70, CheckString(sNaziv))
            Me.AddParameter("@OIB", SqlDbType.NVarChar, 25, CheckString(sOIB))
            Me.AddParameter("@ADDRES_STREET", SqlDbType.NVarChar, 50, CheckString(sAdress))
            Me.AddParameter("@ADDRESS_CITY", SqlDbType.NVarChar, 50, CheckString(sTOWN))
            Me.AddParameter("@ADDRES_POSTALCODE", SqlDbType.NVarChar, 25, CheckString(sZIP))
            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Calls BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX with a first name, family name, address,
    ''' town, ZIP, country and OIB, each through CheckString, and returns the resulting table.
    ''' </summary>
    Public Function BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX(sIme As String, sPrezime As String, sAdress As String, sZIP As String, sTOWN As String, sCountry As String, sOIB As String) As DataTable
        Try

            Dim cDataTable = New DataTable
            Me.SQL = "BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX"

            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@Name", SqlDbType.NVarChar, 50, CheckString(sIme))
            Me.AddParameter("@FamilyName", SqlDbType.NVarChar, 50, CheckString(sPrezime))
            Me.AddParameter("@OIB", SqlDbType.NVarChar, 25, CheckString(sOIB))
            Me.AddParameter("@ADDRES_STREET", SqlDbType.NVarChar, 50, CheckString(sAdress))
            Me.AddParameter("@ADDRESS_CITY", SqlDbType.NVarChar, 50, CheckString(sTOWN))
            Me.AddParameter("@ADDRES_POSTALCODE", SqlDbType.NVarChar, 25, CheckString(sZIP))
            Me.AddParameter("@ADDRES_COUNTRY", SqlDbType.NVarChar, 50, CheckString(sCountry))

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists every bank row from BASE_Bank_GetAll.
    ''' </summary>
    Public Function BASE_Bank_GetAll(Optional ByVal oFilter As BASE_FILTER = Nothing) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_Bank_GetAll"
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the bank data for one IBAN string, bound as NVarChar 50 after CheckString.
    ''' </summary>
    Public Function BASE_Bank_GetBankDataBy_IBAN(sIBAN As String) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.Command = Nothing

            Me.SQL = "BASE_Bank_GetBankDataBy_IBAN"
            Me.InitializeCommand()
            Me.AddParameter("@IBAN", SqlDbType.NVarChar, 50, CheckString(sIBAN))
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_BUSINESS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_BUSINESS_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every BASE_BUSINESS row.
    ''' </summary>
    Public Function BASE_BUSINESS_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_BUSINESS_GetAll"
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a BASE_BUSINESS row from BASE_Grupa.NAZIV, bound as NVarChar 50, and returns the
    ''' scalar result as Integer.
    ''' </summary>
    Public Function BASE_BUSINESS_Insert(ByVal oImput As BASE_Grupa) As Integer
        Try
            Me.SQL = "BASE_BUSINESS_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAZIV))
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_BUSINESS_Update(ByVal oImput As BASE_Grupa) As Integer
        Try
            Me.SQL = "BASE_BUSINESS_Update"
            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Me.AddParameter("@NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one BASE_BUSINESS row by id.
    ''' </summary>
    Public Function BASE_BUSINESS_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_BUSINESS_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Removes one company-to-business link by the link's own id, not by company id.
    ''' </summary>
    Public Function BASE_COMPANYBUSSINES_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_COMPANYBUSSINES_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Links a company to a business. The company id is bound as BigInt and the business id as Int,
    ''' and the scalar result is returned.
    ''' </summary>
    Public Function BASE_COMPANYBUSSINES_Insert(ByVal iCompanyID As Integer, ByVal iGroupID As Integer) As Integer
        Try
            Me.SQL = "BASE_COMPANYBUSSINES_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 50, iCompanyID)
            Me.AddParameter("@BUSINESS_ID", SqlDbType.Int, 0, iGroupID)

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the businesses linked to one company, with the company id bound as BigInt.
    ''' </summary>
    Public Function BASE_BUSSINES_GetByCompanyID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_BUSSINES_GetByCompanyID"
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one contact-to-business link by the link's own id.
    ''' </summary>
    Public Function BASE_CONTACTBUSSINES_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_CONTACTBUSSINES_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Links a contact GUID to a business id and returns the scalar result.
    ''' </summary>
    Public Function BASE_CONTACTBUSSINES_Insert(ByVal gContactID As Guid, ByVal iGroupID As Integer) As Integer
        Try
            Me.SQL = "BASE_CONTACTBUSSINES_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@CB_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, gContactID)
            Me.AddParameter("@CB_CB_BUSINESS_ID", SqlDbType.Int, 0, iGroupID)

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the businesses linked to one contact; the parameter is named iID but holds a Guid.
    ''' </summary>
    Public Function BASE_BUSSINES_GetByContactID(ByVal iID As Guid) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_BUSSINES_GetByContactID"
            Me.InitializeCommand()

            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Removes one user-to-business link by the link's own id.
    ''' </summary>
    Public Function BASE_USERBUSSINES_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_USERBUSSINES_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Links a user to a business. The user id is bound as BigInt and the business id as Int.
    ''' </summary>
    Public Function BASE_USERBUSSINES_Insert(ByVal iUSERID As Integer, ByVal iGroupID As Integer) As Integer
        Try
            Me.SQL = "BASE_USERBUSSINES_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@USER_ID", SqlDbType.BigInt, 50, iUSERID)
            Me.AddParameter("@BUSINESS_ID", SqlDbType.Int, 0, iGroupID)

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the businesses of one user, read from the filter's ID property and sent as BigInt to
    ''' BASE_BUSSINES_GetByUSERID.
    ''' </summary>
    Public Function BASE_USERBUSSINES_GetByUSERID(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_BUSSINES_GetByUSERID"
            Me.InitializeCommand()

            Me.AddParameter("@USER_ID", SqlDbType.BigInt, 15, oFilter.ID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every tax row from BASE_TAXES_GetAll.
    ''' </summary>
    Public Function BASE_TAXES_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable
            Me.SQL = "BASE_TAXES_GetAll"

            Me.InitializeCommand()
            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Looks up a tax by its PDV value, PNP value and PP_MARZA flag and returns the scalar as
    ''' Integer. The two Double arguments are bound as Decimal parameters.
    ''' </summary>
    Public Function BASE_TAXES_GetByValue(ByVal dPDV As Double, ByVal dPNP As Double, bIS_PP_MARZA As Boolean) As Integer
        Try
            Me.SQL = "BASE_TAXES_GetByValue"
            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@TAX_VALUE", SqlDbType.Decimal, 70, dPDV)
            Me.AddParameter("@TAX_PNP_VALUE", SqlDbType.Decimal, 70, dPNP)
            Me.AddParameter("@TAX_IS_PP_MARZA", SqlDbType.Bit, 70, bIS_PP_MARZA)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a tax from a BASE_TAX with every field, including IZNOS_PDV and IZNOS_PNP, and
    ''' returns the scalar result. TAX_OPIS is bound without CheckString.
    ''' </summary>
    Public Function BASE_TAXES_Insert(ByVal oImput As BASE_TAX) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_TAXES_Insert"
            Me.InitializeCommand()

            Me.AddParameter("@TAX_IS_VALID", SqlDbType.Bit, 5, oImput.IS_VALID)
            Me.AddParameter("@TAX_VALUE", SqlDbType.Decimal, 5, oImput.IZNOS_PDV)
            Me.AddParameter("@TAX_IS_PP_MARZA", SqlDbType.Bit, 5, oImput.TAX_IS_PP_MARZA)
            Me.AddParameter("@TAX_NAME", SqlDbType.NVarChar, 20, CheckString(oImput.TAX_NAME))
            Me.AddParameter("@TAX_PNP_VALUE", SqlDbType.Decimal, 5, oImput.IZNOS_PNP)
            Me.AddParameter("@TAX_IS_PDV_TARIFA", SqlDbType.Bit, 5, oImput.TAX_IS_PDV_TARIFA)
            Me.AddParameter("@TAX_IS_OSLOBODJENJE", SqlDbType.Bit, 5, oImput.TAX_IS_OSLOBODJENJE)
            Me.AddParameter("@TAX_NE_PODLJEZE_PDV", SqlDbType.Bit, 5, oImput.TAX_NE_PODLJEZE_PDV)
            Me.AddParameter("@TAX_IS_PROLAZNA_STAVKA", SqlDbType.Bit, 5, oImput.TAX_IS_PROLAZNA_STAVKA)
            Me.AddParameter("@TAX_OPIS", SqlDbType.NVarChar, 250, oImput.TAX_OPIS)

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_TAXES_Update(ByVal oImput As BASE_TAX) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_TAXES_Update"
            Me.InitializeCommand()

            Me.AddParameter("@TAX_IS_VALID", SqlDbType.Bit, 5, oImput.IS_VALID)
            Me.AddParameter("@TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            Me.AddParameter("@TAX_NAME", SqlDbType.NVarChar, 20, CheckString(oImput.TAX_NAME))

            Me.AddParameter("@TAX_IS_PDV_TARIFA", SqlDbType.Bit, 5, oImput.TAX_IS_PDV_TARIFA)
            Me.AddParameter("@TAX_IS_OSLOBODJENJE", SqlDbType.Bit, 5, oImput.TAX_IS_OSLOBODJENJE)
            Me.AddParameter("@TAX_NE_PODLJEZE_PDV", SqlDbType.Bit, 5, oImput.TAX_NE_PODLJEZE_PDV)
            Me.AddParameter("@TAX_IS_PROLAZNA_STAVKA", SqlDbType.Bit, 5, oImput.TAX_IS_PROLAZNA_STAVKA)
            Me.AddParameter("@TAX_OPIS", SqlDbType.NVarChar, 250, oImput.TAX_OPIS)

            Return Me.ExecuteStoredProcedure()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_TAXES_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_TAXES_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@TAX_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one tax by id and returns the scalar converted to Integer.
    ''' </summary>
    Public Function BASE_TAXES_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_TAXES_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@TAX_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns every row of KONTNI_PLAN_GetAll.
    ''' </summary>
    Public Function KONTNI_PLAN_GetAll(oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "KONTNI_PLAN_GetAll"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Reads [Financijsko].[KontniPlan] with a SELECT statement placed in SQL instead of a
    ''' procedure name. It is the only such method in this class.
    ''' </summary>
    Public Function KONTNI_PLAN_GetExternal(oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            ' The year comes from the local clock through Now.Year, so the rows returned switch to
            ' the new year as soon as the client's date passes the turn of the year.
            Me.SQL = "SELECT * FROM [Financijsko].[KontniPlan] where PoslovnaGodina = " & Now.Year.ToString
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.FillDataTable(cDataTable)
            Return cDataTable

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function FIN_ARTIKLI_KontaUnAssigned(oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "FIN_ARTIKLI_Konta"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@ONLY_KONTO_NULL", SqlDbType.Bit, 10, True)
            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Same procedure as the method above, with DBNull instead of True as the only difference, so
    ''' the procedure decides what a missing flag means.
    ''' </summary>
    Public Function FIN_ARTIKLI_Konta(oFilter As BASE_FILTER) As DataTable
        Try
            Dim cDataTable = New DataTable
            Me.SQL = "FIN_ARTIKLI_Konta"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' DBNull is passed, not False, so the parameter arrives as SQL NULL.
            Me.AddParameter("@ONLY_KONTO_NULL", SqlDbType.Bit, 10, System.DBNull.Value)

            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts or updates one KONTNI_PLAN row from a FIN_KontoItem. The logged user is recorded as
    ''' creator, and the scalar result is returned as Integer.
    ''' </summary>
    Public Function KONTNI_PLAN_InsertOrUpdate(ByVal oImput As FIN_KontoItem) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "KONTNI_PLAN_InsertOrUpdate"
            Me.InitializeCommand()

            Me.AddParameter("@KNT_BROJ", SqlDbType.NVarChar, 10, CheckString(oImput.BROJ))
            Me.AddParameter("@KNT_NAZIV", SqlDbType.NVarChar, 250, CheckString(oImput.NAZIV))
            Me.AddParameter("@KNT_GODINA", SqlDbType.Int, 1000, CheckInteger(oImput.GODINA))

            Me.AddParameter("@KNT_ACTIVE", SqlDbType.Bit, 50, oImput.ACTIVE)
            Me.AddParameter("@KNT_FORIN_ID", SqlDbType.VarChar, 50, CheckString(oImput.FORIN_ID))
            Me.AddParameter("@KNT_USER_CREATED", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            ' The creation time is the client's Now at the moment of the call, not a value from
            ' the item.
            Me.AddParameter("@KNT_DATE_CREATED", SqlDbType.DateTime, 50, Now)

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every QUANTITY_CODES row.
    ''' </summary>
    Public Function QUANTITY_CODES_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "QUANTITY_CODES_GetAll"
            Me.InitializeCommand()


            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Calls BASE_CompanyDuplicateEliminator with an original and a duplicate company id, both
    ''' through CheckInteger and bound as BigInt, and returns ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function BASE_CompanyDuplicateEliminator(oImput As BASE_IMPUT) As Integer
        Try
            Me.SQL = "BASE_CompanyDuplicateEliminator"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@COMPANY_ORIG_ID", SqlDbType.BigInt, 25, CheckInteger(oImput.CompanyOrig_ID))
            Me.AddParameter("@COMPANY_DUPLICATE_ID", SqlDbType.BigInt, 25, CheckInteger(oImput.CompanyDuplicate_ID))
            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Contact counterpart of the company duplicate call. It sends two GUIDs through CheckGUID.
    ''' </summary>
    Public Function BASE_ContactDuplicateEliminator(oImput As BASE_IMPUT) As Integer
        Try
            Me.SQL = "BASE_ContactDuplicateEliminator"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@CONTACT_ORIG_ID", SqlDbType.UniqueIdentifier, 25, CheckGUID(oImput.ContactOrig_ID))
            Me.AddParameter("@CONTACT_DUPLICATE_ID", SqlDbType.UniqueIdentifier, 25, CheckGUID(oImput.ContactDuplicate_ID))

            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the settings in a DataSet table named "DB_SETT".
    ''' </summary>
    Public Function BASE_Get_DB_Settings() As DataSet
        Try
            Dim cDtSet = New DataSet
            Me.SQL = "BASE_DB_SETTINGS_GetAll"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.FillDataSet(cDtSet, "DB_SETT")

            Return cDtSet
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves the whole settings record in one call to BASE_DB_SETTINGS_Update, one parameter per
    ''' BASE_Postavke_System field plus two fixed values. A new setting reaches the database only if
    ''' a matching AddParameter is added here. Some text fields go through CheckString while others,
    ''' such as SMTP_PASSWORD and the descriptions, are bound as given.
    ''' </summary>
    Public Function DB_SETTINGS_Update(ByVal oPostavke As BASE_Postavke_System) As Integer

        Try
            Me.SQL = "BASE_DB_SETTINGS_Update"

            Me.Command = Nothing
            Me.InitializeCommand()


            ' @COMPANY is the literal "" and is never read from oPostavke.
            Me.AddParameter("@COMPANY", SqlDbType.NVarChar, 50, "")


            Me.AddParameter("@COMPANY_ID", SqlDbType.NVarChar, 50, CheckInteger(oPostavke.COMPANY_ID))
            Me.AddParameter("@COMPANY_DATA_B1", SqlDbType.NVarChar, 500, oPostavke.COMPANY_DATA_B1)
            Me.AddParameter("@COMPANY_DATA_B2", SqlDbType.NVarChar, 250, oPostavke.COMPANY_DATA_B2)
            Me.AddParameter("@FTP_PASSWORD", SqlDbType.VarChar, 50, CheckString(oPostavke.FTP_PASSWORD))
            Me.AddParameter("@FTP_USERNAME", SqlDbType.VarChar, 50, CheckString(oPostavke.FTP_USERNAME))
            Me.AddParameter("@FTP_SERVER", SqlDbType.VarChar, 50, CheckString(oPostavke.FTP_SERVER))
            Me.AddParameter("@DEFAULT_TAX_ID", SqlDbType.Int, 15, oPostavke.DEFAULT_TAX_ID)
            Me.AddParameter("@OFFER_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oPostavke.OFFER_DESCRIPTION))

            Me.AddParameter("@SMTP_USERNAME", SqlDbType.VarChar, 50, CheckString(oPostavke.SMTP_USERNAME))
            Me.AddParameter("@SMTP_PASSWORD", SqlDbType.VarChar, 50, oPostavke.SMTP_PASSWORD)
            Me.AddParameter("@SMTP_SSL_USE", SqlDbType.Bit, 50, oPostavke.SMTP_SSL_USE)
            Me.AddParameter("@SMTP_SERVER", SqlDbType.VarChar, 50, CheckString(oPostavke.SMTP_SERVER))

            Me.AddParameter("@FIN_BILL_PATH", SqlDbType.VarChar, 150, CheckString(oPostavke.FIN_BILL_PATH))
            Me.AddParameter("@FIN_OFFER_PATH", SqlDbType.VarChar, 150, CheckString(oPostavke.FIN_OFFER_PATH))

            Me.AddParameter("@BASE_COMPANY_DOCUMENTS", SqlDbType.VarChar, 150, CheckString(oPostavke.BASE_COMPANY_DOCUMENTS))

            Me.AddParameter("@TEMPLATE_BILL", SqlDbType.VarChar, 100, CheckString(oPostavke.TEMPLATE_BILL))
            Me.AddParameter("@TEMPLATE_OFFER", SqlDbType.VarChar, 100, CheckString(oPostavke.TEMPLATE_OFFER))
            Me.AddParameter("@TEMPLATE_ORDER", SqlDbType.VarChar, 100, CheckString(oPostavke.TEMPLATE_ORDER))
            Me.AddParameter("@TEMPLATE_AVANS", SqlDbType.VarChar, 100, CheckString(oPostavke.TEMPLATE_AVANS))

            Me.AddParameter("@FIN_OFFER_VALID", SqlDbType.Int, 100, oPostavke.FIN_OFFER_DAYS_VALID)
            Me.AddParameter("@FIN_BILL_VALUTA", SqlDbType.Int, 100, oPostavke.FIN_BILL_VALUTA)
            Me.AddParameter("@FIN_BILL_OFFSET", SqlDbType.Int, 100, oPostavke.FIN_BILL_OFFSET)
            Me.AddParameter("@FIN_OFFER_OFFSET", SqlDbType.Int, 100, oPostavke.FIN_OFFER_OFFSET)

            Me.AddParameter("@FIN_ALLOW_PRICE_CHANGE", SqlDbType.Bit, 100, oPostavke.FIN_ALLOW_PRICE_CHANGE)
            Me.AddParameter("@FIN_ALLOW_PRINT_CONTACT_BILL", SqlDbType.Bit, 100, oPostavke.FIN_ALLOW_PRINT_CONTACT_BILL)
            Me.AddParameter("@FIN_ALLOW_OFFER_CHANGE", SqlDbType.Bit, 100, oPostavke.FIN_ALLOW_OFFER_CHANGE)
            Me.AddParameter("@FIN_ALLOW_SO_DELETE", SqlDbType.Bit, 100, oPostavke.FIN_ALLOW_SO_DELETE)
            Me.AddParameter("@FIN_HAVE_RACUN_OTPREMNICA", SqlDbType.Bit, 100, oPostavke.FIN_HAVE_RACUN_OTPREMNICA)
            Me.AddParameter("@FIN_HAVE_SELLER_ORDERS", SqlDbType.Bit, 100, oPostavke.FIN_HAVE_SELLER_ORDERS)

            ' The logo bytes go through CheckImage and the image-specific parameter helper.
            Me.AddParameter_IMAGE("@COMPANY_LOGO", SqlDbType.Image, CheckImage(oPostavke.COMPANY_LOGO))

            Me.AddParameter("@FIN_BILL_PREFIX", SqlDbType.NVarChar, 10, oPostavke.BILL_PREFIX)
            Me.AddParameter("@FIN_BILL_SUFIX", SqlDbType.NVarChar, 10, oPostavke.BILL_SUFIX)
            Me.AddParameter("@FIN_OFFER_PREFIX", SqlDbType.NVarChar, 10, oPostavke.OFFER_PREFIX)
            Me.AddParameter("@FIN_OFFER_SUFIX", SqlDbType.NVarChar, 10, oPostavke.OFFER_SUFIX)

            Me.AddParameter("@FIN_PRINT_LOGO", SqlDbType.Bit, 50, oPostavke.FIN_PRINT_LOGO)
            Me.AddParameter("@FIN_PRINT_BARCODE", SqlDbType.Bit, 50, oPostavke.FIN_PRINT_BARCODE)
            Me.AddParameter("@FIN_HEADER_COLOR", SqlDbType.NVarChar, 50, CheckInteger(oPostavke.BOJA_ZAGLAVLJA))
            Me.AddParameter("@FIN_BILL_TYPE_ID", SqlDbType.Int, 100, oPostavke.BILL_VRSTA_ID)
            Me.AddParameter("@SER_PRINT_BARCODE", SqlDbType.Bit, 100, oPostavke.SER_PRINT_BARCODE)
            Me.AddParameter("@SER_FIX_CONDITIONS", SqlDbType.NVarChar, 2000, oPostavke.SER_FIX_CONDITIONS)
            Me.AddParameter("@BILL_DESCRIPTION", SqlDbType.NVarChar, 1000, oPostavke.BILL_DESCRIPTION)
            Me.AddParameter("@FIN_IS_IN_PDV", SqlDbType.Bit, 100, oPostavke.FIN_IS_IN_PDV)
            Me.AddParameter("@FIN_PRINT_OFFER_USER_CREATED", SqlDbType.Bit, 100, oPostavke.FIN_PRINT_OFFER_USER_CREATED)

            Me.AddParameter("@FIN_AUTO_BLAGAJNA", SqlDbType.Bit, 100, oPostavke.FIN_AUTO_BLAGAJNA)
            Me.AddParameter("@FIN_ARTICLI_STANJE", SqlDbType.Bit, 100, oPostavke.FIN_ARTICLI_STANJE)
            Me.AddParameter("@FIN_CIJENE_NIVO_INDEX", SqlDbType.Int, 100, oPostavke.FIN_CIJENE_NIVO_INDEX)
            Me.AddParameter("@FIN_FISKAL_ACTIVE", SqlDbType.Int, 100, oPostavke.FIN_FISKAL_ACTIVE)
            Me.AddParameter("@FIN_LOGIN_POS_INDEX", SqlDbType.Int, 100, oPostavke.FIN_LOGIN_POS_INDEX)
            Me.AddParameter("@SET_SIFRA_ISPIS", SqlDbType.Bit, 100, oPostavke.SET_SIFRA_ISPIS)

            Me.AddParameter("@FIN_BILL_COMPANY_MANDATORY", SqlDbType.Bit, 100, oPostavke.FIN_BILL_COMPANY_MANDATORY)
            Me.AddParameter("@FIN_SO_LABEL_CHANGE", SqlDbType.Bit, 100, oPostavke.FIN_SO_LABEL_CHANGE)
            Me.AddParameter("@SER_VOZILA_PATH", SqlDbType.NVarChar, 150, oPostavke.SER_VOZILA_PATH)

            Me.AddParameter("@SER_SKLADISTE_ID", SqlDbType.Int, 100, oPostavke.SER_SKLADISTE_ID)
            Me.AddParameter("@FIN_BILL_PRINT_BILL_LOCATION", SqlDbType.Bit, 100, oPostavke.FIN_BILL_PRINT_BILL_LOCATION)
            Me.AddParameter("@FIN_BILL_PRINT_BILL_TYPE", SqlDbType.Bit, 100, oPostavke.FIN_BILL_PRINT_BILL_TYPE)

            Me.AddParameter("@SMS_PASSWORD", SqlDbType.VarChar, 50, CheckString(oPostavke.SMS_PASSWORD))
            Me.AddParameter("@SMS_USERNAME", SqlDbType.VarChar, 50, CheckString(oPostavke.SMS_USERNAME))
            Me.AddParameter("@SMS_NAZIV", SqlDbType.NVarChar, 50, CheckString(oPostavke.SMS_NAZIV))

            ' @FIN_SO_WITHOUT_ITEMS is always sent as 0, whatever the object holds.
            Me.AddParameter("@FIN_SO_WITHOUT_ITEMS", SqlDbType.Bit, 100, 0)

            Me.AddParameter("@SER_MANDATORY_USER", SqlDbType.Bit, 100, oPostavke.SER_MANDATORY_USER)
            Me.AddParameter("@FIN_AUTO_RABAT", SqlDbType.Bit, 100, oPostavke.FIN_AUTO_RABAT)

            Me.AddParameter("@SYS_YEAR_CLOSED_ALLOW_EDIT", SqlDbType.Bit, 100, oPostavke.SYS_YEAR_CLOSED_ALLOW_EDIT)
            Me.AddParameter("@SYS_YEAR_CLOSED", SqlDbType.Bit, 100, oPostavke.SYS_YEAR_CLOSED)

            Me.AddParameter("@SER_NALOZI_PATH", SqlDbType.NVarChar, 150, oPostavke.SER_NALOZI_PATH)
            Me.AddParameter("@FIN_SO_DOC_PATH", SqlDbType.NVarChar, 150, oPostavke.FIN_SO_DOC_PATH)
            Me.AddParameter("@SYS_HAVE_PP_MARZA", SqlDbType.Bit, 100, oPostavke.SYS_HAVE_PP_MARZA)

            ' @FIN_CHECK_COMPANY_DATA is fed from the FIN_BILL_COMPANY_CHECK property.
            Me.AddParameter("@FIN_CHECK_COMPANY_DATA", SqlDbType.Bit, 100, oPostavke.FIN_BILL_COMPANY_CHECK)
            Me.AddParameter("@FIN_CHECK_AVAILABILITY", SqlDbType.Bit, 100, oPostavke.FIN_CHECK_AVAILABILITY)

            Me.AddParameter("@SYS_HAVE_PNP", SqlDbType.Bit, 100, oPostavke.SYS_HAVE_PNP)


            Me.AddParameter("@SER_IS_SASIJA_UNIQUE", SqlDbType.Bit, 100, oPostavke.SER_IS_SASIJA_UNIQUE)
            Me.AddParameter("@SER_IS_REGISTRACIJA_UNIQUE", SqlDbType.Bit, 100, oPostavke.SER_IS_REGISTRACIJA_UNIQUE)
            Me.AddParameter("@SER_USE_YEAR_IN_LABEL", SqlDbType.Bit, 100, oPostavke.SER_USE_YEAR_IN_LABEL)
            Me.AddParameter("@SER_HAVE_OPERACIJE", SqlDbType.Bit, 100, oPostavke.SER_HAVE_OPERACIJE)

            ' The byte array in SER_PREDMET_IMAGE_BYTE_ARR is sent through the image helper, like
            ' the logo above.
            Me.AddParameter_IMAGE("@SER_PREDMET_IMAGE", SqlDbType.Image, CheckImage(oPostavke.SER_PREDMET_IMAGE_BYTE_ARR))

            Me.AddParameter("@FIN_NO_VP_IN_MP", SqlDbType.Bit, 100, oPostavke.FIN_NO_VP_IN_MP)

            Me.AddParameter("@SYS_NEW_SETUP_PATH", SqlDbType.NVarChar, 200, CheckString(oPostavke.SYS_NEW_SETUP_PATH))
            Me.AddParameter("@FIN_MAX_COUNT", SqlDbType.Int, 100, oPostavke.FIN_MAX_COUNT)

            Me.AddParameter("@SER_STATUS_ID_RAD", SqlDbType.Int, 100, oPostavke.SER_STATUS_ID_RAD)
            Me.AddParameter("@SER_DATE_ZAVRSETKA_MANDATORY", SqlDbType.Bit, 100, oPostavke.SER_DATE_ZAVRSETKA_MANDATORY)
            Me.AddParameter("@SER_DATE_ORANGE_OFFSET", SqlDbType.Int, 100, oPostavke.SER_DATE_ORANGE_OFFSET)

            Me.AddParameter("@EVID_STROJEVI_PATH", SqlDbType.NVarChar, 150, oPostavke.EVID_STROJEVI_PATH)
            Me.AddParameter("@CRM_NOTE_PATH", SqlDbType.NVarChar, 150, oPostavke.CRM_NOTE_PATH)

            Me.AddParameter("@RM_OB_IZJAVA_PRODAVATELJA", SqlDbType.NVarChar, 1000, oPostavke.RM_OB_IZJAVA_PRODAVATELJA)
            Me.AddParameter("@FIN_ARTICALS_PATH", SqlDbType.NVarChar, 150, oPostavke.FIN_ARTICALS_PATH)
            Me.AddParameter("@FIN_DESC_FONT_SIZE", SqlDbType.Int, 100, oPostavke.FIN_DESC_FONT_SIZE)
            Me.AddParameter("@SER_HAVE_EVIDENCIJE", SqlDbType.Bit, 100, oPostavke.SER_HAVE_EVIDENCIJE)
            Me.AddParameter("@FIN_HAVE_AMBALAZA", SqlDbType.Bit, 100, oPostavke.FIN_HAVE_AMBALAZA)
            Me.AddParameter("@SER_ASSIGN_USER_BEFORE_BILL", SqlDbType.Bit, 100, oPostavke.SER_ASSIGN_USER_BEFORE_BILL)
            Me.AddParameter("@SER_HAVE_SN_ZATVARANJA", SqlDbType.Bit, 100, oPostavke.SER_HAVE_SN_ZATVARANJA)

            Me.AddParameter("@SER_MT_ID_SN", SqlDbType.Int, 100, oPostavke.SER_MT_ID_SN)
            Me.AddParameter("@SER_MT_ID_SN_PRO", SqlDbType.Int, 100, oPostavke.SER_MT_ID_SN_PRO)

            Me.AddParameter("@SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR", SqlDbType.Bit, 100, oPostavke.SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR)
            Me.AddParameter("@FIN_HAVE_PROFITNI_CENTAR", SqlDbType.Bit, 100, oPostavke.FIN_HAVE_PROFITNI_CENTAR)

            Me.AddParameter("@PRO_TYPE_ID", SqlDbType.Int, 100, oPostavke.PRO_TYPE_ID)
            Me.AddParameter("@PRO_IS_ODOBRENJE_ACTIVE", SqlDbType.Bit, 100, oPostavke.PRO_IS_ODOBRENJE_ACTIVE)
            Me.AddParameter("@PRO_USER_OCUPATION_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.PRO_USER_OCUPATION_ID))
            Me.AddParameter("@PRO_IS_TASK_MANDATORY_FOR_INCOME", SqlDbType.Bit, 100, oPostavke.PRO_IS_TASK_MANDATORY_FOR_INCOME)
            Me.AddParameter("@PRO_HAVE_XXXX", SqlDbType.Bit, 100, CheckInteger(oPostavke.PRO_HAVE_XXXX))
            Me.AddParameter("@PROJ_DOCUMENT_PATH", SqlDbType.NVarChar, 150, CheckString(oPostavke.PROJ_DOCUMENT_PATH))

            Me.AddParameter("@FIN_URA_PATH", SqlDbType.NVarChar, 150, CheckString(oPostavke.FIN_URA_PATH))
            Me.AddParameter("@PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME", SqlDbType.Bit, 100, oPostavke.PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME)

            Me.AddParameter("@PRO_USE_PROJECT_DOC_PATH_FOR_TASK", SqlDbType.Bit, 100, oPostavke.PRO_USE_PROJECT_DOC_PATH_FOR_TASK)

            Me.AddParameter("@FIN_STOP_TRANSACTION_WITHOUT_DELAY", SqlDbType.Bit, 100, oPostavke.FIN_STOP_TRANSACTION_WITHOUT_DELAY)
            Me.AddParameter("@FIN_FOOL_EUR_BILL", SqlDbType.Bit, 100, oPostavke.FIN_FOOL_EUR_BILL)
            Me.AddParameter("@RM_CAN_DELIVER_USLUGA", SqlDbType.Bit, 100, oPostavke.RM_CAN_DELIVER_USLUGA)

            Me.AddParameter("@PRO_DEFAULT_FACTURED_STATUS_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.PRO_DEFAULT_FACTURED_STATUS_ID))

            Me.AddParameter("@PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION", SqlDbType.Bit, 100, oPostavke.PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION)
            Me.AddParameter("@PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION", SqlDbType.Bit, 100, oPostavke.PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION)

            Me.AddParameter("@FIN_OFFER_DESCRIPTION_EUR", SqlDbType.NVarChar, 1000, oPostavke.FIN_OFFER_DESCRIPTION_EUR)
            Me.AddParameter("@FIN_BILL_DESCRIPTION_EUR", SqlDbType.NVarChar, 1000, oPostavke.FIN_BILL_DESCRIPTION_EUR)
            Me.AddParameter("@SER_OPER_PICTURE_PATH", SqlDbType.NVarChar, 150, oPostavke.SER_OPER_PICTURE_PATH)
            Me.AddParameter("@SER_PREDLOZAK_RADNI_LIST", SqlDbType.NVarChar, 100, oPostavke.SER_PREDLOZAK_RADNI_LIST)
            Me.AddParameter("@BASE_USERS_DOC_PATH", SqlDbType.NVarChar, 150, oPostavke.BASE_USERS_DOC_PATH)

            Me.AddParameter("@SER_CHECK_ROBA_ON_FINAL_STATUS", SqlDbType.Bit, 100, oPostavke.SER_CHECK_ROBA_ON_FINAL_STATUS)
            Me.AddParameter("@CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED", SqlDbType.Int, 100, oPostavke.CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED)
            Me.AddParameter("@CRM_STATUS_ID_UPIT_AFTER_REZERVACIJA_CREATED", SqlDbType.Int, 100, oPostavke.CRM_STATUS_ID_UPIT_AFTER_REZERVACIJA_CREATED)
            Me.AddParameter("@FIN_CHECK_STANJE_VP", SqlDbType.Bit, 100, oPostavke.FIN_CHECK_STANJE_VP)
            Me.AddParameter("@CRM_UPIT_REMINDER_OFFSET", SqlDbType.Int, 100, oPostavke.CRM_UPIT_REMINDER_OFFSET)

            Me.AddParameter("@RCPT_POMAGALO_TAX_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.RCPT_POMAGALO_TAX_ID))
            Me.AddParameter("@RCPT_ISPORUCITELJ_NAZIV", SqlDbType.NVarChar, 50, CheckString(oPostavke.RCPT_ISPORUCITELJ_NAZIV))
            Me.AddParameter("@RCPT_ISPORUCITELJ_SIFRA", SqlDbType.NVarChar, 9, CheckString(oPostavke.RCPT_ISPORUCITELJ_SIFRA))
            Me.AddParameter("@RCPT_SIFRA_NADLEZNE_ISPOSTAVE", SqlDbType.NVarChar, 3, CheckString(oPostavke.RCPT_SIFRA_NADLEZNE_ISPOSTAVE))

            Me.AddParameter("@RCPT_AKTIVNOST_DOPUNSKO_DEFAULT", SqlDbType.NVarChar, 10, CheckString(oPostavke.RCPT_AKTIVNOST_DOPUNSKO_DEFAULT))
            Me.AddParameter("@RCPT_AKTIVNOST_OSNOVNO_DEFAULT", SqlDbType.NVarChar, 10, CheckString(oPostavke.RCPT_AKTIVNOST_OSNOVNO_DEFAULT))

            Me.AddParameter("@RCPT_NP_VISE_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.RCPT_NP_VISE_ID))
            Me.AddParameter("@RCPT_NP_HZZO_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.RCPT_NP_HZZO_ID))
            Me.AddParameter("@RCPT_HZZO_COMPANY_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.RCPT_HZZO_COMPANY_ID))
            Me.AddParameter("@RCPT_DEFAULT_ISPOSTAVA_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.RCPT_DEFAULT_ISPOSTAVA_ID))
            Me.AddParameter("@PRODUX_PATH", SqlDbType.NVarChar, 250, oPostavke.PRODUX_PATH)
            Me.AddParameter("@FIN_AUTO_RABAT_INFO", SqlDbType.Bit, 100, oPostavke.FIN_AUTO_RABAT_INFO)
            Me.AddParameter("@PRO_DEFAULT_TIME_END", SqlDbType.DateTime, 100, CheckDate(oPostavke.PRO_DEFAULT_TIME_END))
            Me.AddParameter("@FIN_SHOW_ON_BILL_BARCOD", SqlDbType.Bit, 100, oPostavke.FIN_SHOW_ON_BILL_BARCOD)
            Me.AddParameter("@FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA", SqlDbType.Bit, 100, oPostavke.FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA)
            Me.AddParameter("@SER_TEHNOLOGY_DEF_ID", SqlDbType.Int, 100, CheckInteger(oPostavke.SER_TEHNOLOGY_DEF_ID))
            Me.AddParameter("@FIN_AUTO_DEBT_ON_BILL", SqlDbType.Bit, 100, oPostavke.FIN_AUTO_DEBT_ON_BILL)
            Me.AddParameter("@FIN_PODRUZNICA_PRINT", SqlDbType.Bit, 100, oPostavke.FIN_PODRUZNICA_PRINT)
            Me.AddParameter("@FIN_BILL_GROUP_USLUGE", SqlDbType.Bit, 100, oPostavke.FIN_BILL_GROUP_USLUGE)
            Me.AddParameter("@SER_CHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS", SqlDbType.Bit, 100, oPostavke.SER_CHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS)
            Me.AddParameter("@SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS", SqlDbType.Bit, 100, oPostavke.SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS)
            Me.AddParameter("@FIN_MP_POPUST_INDEX", SqlDbType.Int, 100, oPostavke.FIN_MP_POPUST_INDEX)
            Me.AddParameter("@FIN_SO_CHECK_DOST_FACT", SqlDbType.Bit, 100, oPostavke.FIN_SO_CHECK_DOST_FACT)
            Me.AddParameter("@FIN_SATI_RADA_U_SLIJEDECEM_DANU", SqlDbType.Int, 100, oPostavke.FIN_SATI_RADA_U_SLIJEDECEM_DANU)

            Me.AddParameter("@FIN_AUTO_RABAT_OTPREMNICE_FACTURE", SqlDbType.Bit, 100, oPostavke.FIN_AUTO_RABAT_OTPREMNICE_FACTURE)

            ' The username goes through CheckString, while the password is bound as given.
            Me.AddParameter("@SET_PRODUX_USERNAME", SqlDbType.VarChar, 50, CheckString(oPostavke.PRODUX_USERNAME))
            Me.AddParameter("@SET_PRODUX_PASSWORD", SqlDbType.VarChar, 50, oPostavke.PRODUX_PASSWORD)
            Me.AddParameter("@FIN_IS_OBRACUN_PO_NAPLATI", SqlDbType.Bit, 100, oPostavke.FIN_IS_OBRACUN_PO_NAPLATI)

            Me.AddParameter("@SET_SIFRA_ISPIS_PON", SqlDbType.Bit, 100, oPostavke.SET_SIFRA_ISPIS_PON)
            ' ExecuteStoredProcedure's result is returned unchanged.
            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function DB_SETTINGS_UpdateDateLock(oImput As BASE_FILTER) As Integer
        Try
            Me.SQL = "BASE_DB_SETTINGS_UpdateDateLock"

            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.KorisnikID))
            ' DateFrom is bound as given, without CheckDate.
            Me.AddParameter("@DATE_LOCKED_TO", SqlDbType.DateTime, 250, oImput.DateFrom)

            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Replaces a company's account number. The id goes through CheckInteger, and the IBAN is bound
    ''' as given as VarChar 20.
    ''' </summary>
    Public Function COMPANY_Update_IBAN(iID As Integer, sIBAN As String) As Integer
        Try
            Me.SQL = "BASE_COMPANY_Update_IBAN"

            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(iID))
            Me.AddParameter("@ACCOUNT_NUMBER", SqlDbType.VarChar, 20, sIBAN)
            Return Me.ExecuteStoredProcedure()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves the SMS message texts and SMS_PASSWORD. The full settings update above also sends
    ''' SMS_PASSWORD, so both methods write that field.
    ''' </summary>
    Public Function DB_SETTINGS_Update_SMS(ByVal oImput As BASE_Postavke_System) As Integer

        Try
            Me.SQL = "BASE_DB_SETTINGS_Update_SMS"

            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@SMS_REZERVACIJA", SqlDbType.NVarChar, 250, CheckString(oImput.SMS_REZERVACIJA))
            Me.AddParameter("@SMS_IOS", SqlDbType.NVarChar, 250, CheckString(oImput.SMS_IOS))
            Me.AddParameter("@SMS_PONUDA", SqlDbType.NVarChar, 250, CheckString(oImput.SMS_PONUDA))
            Me.AddParameter("@SMS_RACUN", SqlDbType.NVarChar, 250, CheckString(oImput.SMS_RACUN))
            Me.AddParameter("@SMS_UPLATA", SqlDbType.NVarChar, 250, CheckString(oImput.SMS_UPLATA))
            Me.AddParameter("@SMS_PASSWORD", SqlDbType.NVarChar, 50, CheckString(oImput.SMS_PASSWORD))

            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Calls BASE_BACKUP with PATH bound as given as VarChar 250, and returns
    ''' ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function BASE_BACKUP(PATH As String) As Integer


        Try
            Me.Command = Nothing

            Me.SQL = "BASE_BACKUP"
            Me.InitializeCommand()

            Me.AddParameter("@PATH", SqlDbType.VarChar, 250, PATH)

            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Returns the ZIP codes in a DataSet table named "ZIP".
    ''' </summary>
    Public Function GetAllZIP() As DataSet
        Try
            Me.Command = Nothing
            Dim cDataSet = New DataSet

            Me.SQL = "BASE_ZIPCODES_GetAll"
            Me.InitializeCommand()

            Me.FillDataSet(cDataSet, "ZIP")

            Return cDataSet
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the rows of BASE_GET_DOCUMENT_CHANGE with no parameters.
    ''' </summary>
    Public Function GetLastData() As DataTable
        Try
            Command = Nothing
            Dim DT = New DataTable
            Me.SQL = "BASE_GET_DOCUMENT_CHANGE"
            Me.InitializeCommand()

            Me.FillDataTable(DT)

            Return DT
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Runs BASE_SEARCH for a search string, bound as given as NVarChar 50.
    ''' </summary>
    Public Function BASE_SEARCH(ByVal sFindText As String) As DataTable

        Try
            Dim DT = New DataTable
            Command = Nothing

            SQL = "BASE_SEARCH"
            Me.InitializeCommand()
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, sFindText)
            ' A local setting decides whether descriptions are searched, so two clients with
            ' different local settings can get different results for the same text.
            Me.AddParameter("@BASE_SEARCH_DESCRIPTION_DESCRIPTION", SqlDbType.Bit, 50, mod_Global.G_Postavke_LOCAL.BASE_SEARCH_DESCRIPTION_DESCRIPTION)

            Me.FillDataTable(DT)
            Return DT
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Imports one spreadsheet row by sending company fields, one contact's fields and two group
    ''' names to BASE_IMPORT_XLS in a single call. It returns ExecuteStoredProcedure's result.
    ''' </summary>
    Public Function BASE_IMPORT_XLS(ByVal oCompany As BASE_Company, ByVal oContact As BASE_Contact, ByVal SGrupa As String, ByVal sGrupa2 As String) As Integer
        Try

            Me.SQL = "BASE_IMPORT_XLS"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@CompanyName", SqlDbType.NVarChar, 70, CheckString(oCompany.CompanyName))

            Me.AddParameter("@ADDRES_STREET", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_STREET))
            Me.AddParameter("@ADDRES_CITY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRESS_CITY))
            Me.AddParameter("@ADDRES_POSTALCODE", SqlDbType.VarChar, 20, CheckString(oCompany.ADDRES_POSTALCODE))
            Me.AddParameter("@ADDRES_COUNTRY", SqlDbType.NVarChar, 50, CheckString(oCompany.ADDRES_COUNTRY))
            Me.AddParameter("@EMAIL", SqlDbType.VarChar, 100, CheckString(oCompany.EMAIL))
            Me.AddParameter("@PHONE", SqlDbType.VarChar, 50, CheckString(oCompany.PHONE))
            Me.AddParameter("@FAX", SqlDbType.VarChar, 50, CheckString(oCompany.FAX))
            Me.AddParameter("@WEB", SqlDbType.VarChar, 50, CheckString(oCompany.WEB))
            ' The contact's PhoneMobile is sent twice, as @MOBILE here and as @KONTAKT_MOBITEL
            ' below.
            Me.AddParameter("@MOBILE", SqlDbType.VarChar, 50, CheckString(oContact.PhoneMobile))

            Me.AddParameter("@OIB", SqlDbType.VarChar, 20, CheckString(oCompany.OIB))
            Me.AddParameter("@ZIRO", SqlDbType.VarChar, 50, CheckString(oCompany.ACCOUNT_NUMBER))
            Me.AddParameter("@GLN", SqlDbType.VarChar, 50, CheckString(oCompany.GLN))
            Me.AddParameter("@OIB_MATICNE_FIRME", SqlDbType.VarChar, 50, CheckString(oCompany.HeadCompany_OIB))


            Me.AddParameter("@KONTAKT_1_IME", SqlDbType.NVarChar, 100, CheckString(oContact.FIRST_NAME))
            Me.AddParameter("@KONTAKT_1_PREZIME", SqlDbType.NVarChar, 100, CheckString(oContact.FamilyName))
            Me.AddParameter("@KONTAKT_1_POZICIJA", SqlDbType.NVarChar, 50, CheckString(oContact.PersonRole))
            Me.AddParameter("@KONTAKT_1_ODJEL", SqlDbType.NVarChar, 50, CheckString(oContact.Department))
            Me.AddParameter("@KONTAKT_1_TITULA", SqlDbType.NVarChar, 50, CheckString(oContact.Title))
            Me.AddParameter("@KONTAKT_1_MAIL", SqlDbType.NVarChar, 50, CheckString(oContact.Email))
            Me.AddParameter("@KONTAKT_NAPOMENA", SqlDbType.NVarChar, 200, CheckString(oContact.Description))

            Me.AddParameter("@KONTAKT_TELEFON", SqlDbType.NVarChar, 50, CheckString(oContact.PhoneWork))
            Me.AddParameter("@KONTAKT_FAX", SqlDbType.NVarChar, 50, CheckString(oContact.FAX))
            Me.AddParameter("@KONTAKT_MOBITEL", SqlDbType.NVarChar, 50, CheckString(oContact.PhoneMobile))
            Me.AddParameter("@KONTAKT_OIB", SqlDbType.NVarChar, 50, CheckString(oContact.OIB))

            ' SqlDbType.Date carries no time of day, so any time part of the birthdate is dropped.
            Me.AddParameter("@RODJENDAN", SqlDbType.Date, 50, CheckDate(oContact.Birthdate))

            Me.AddParameter("@GRUPA", SqlDbType.NVarChar, 50, CheckString(SGrupa))
            Me.AddParameter("@GRUPA2", SqlDbType.NVarChar, 50, CheckString(sGrupa2))

            Me.AddParameter("@OPIS", SqlDbType.NVarChar, 50, CheckString(oCompany.DESCRIPTION))
            ' The logged user is required here as well, as @USR_ID_MODIFIED.
            Me.AddParameter("@USR_ID_MODIFIED", SqlDbType.Int, 25, G_Korisnik_Logged.ID)
            Me.AddParameter("@RABAT", SqlDbType.Decimal, 25, oCompany.COMP_RABAT)
            Me.AddParameter("@ODGODA_PLACANJA", SqlDbType.Int, 25, oCompany.ODGODA_PLACANJA)
            Me.AddParameter("@COMP_SIFRA_IMPORT", SqlDbType.VarChar, 50, CheckString(oCompany.SIFRA_IMPORT))

            Return Me.ExecuteStoredProcedure()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every BASE_PAYMENTTYPES_FISKAL row.
    ''' </summary>
    Public Function BASE_PAYMENTTYPES_FISKAL_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_PAYMENTTYPES_FISKAL_GetAll"
            Me.InitializeCommand()


            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_PAYMENTTYPES_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_PAYMENTTYPES_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@PAY_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists every payment type.
    ''' </summary>
    Public Function BASE_PAYMENTTYPES_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_PAYMENTTYPES_GetAll"
            Me.InitializeCommand()
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a payment type from a BASE_PaymentType and returns the scalar result. PAY_FISKAL_ID
    ''' and KONTO_ID go through CheckInteger, and the flags are bound as given.
    ''' </summary>
    Public Function BASE_PAYMENTTYPES_Insert(ByVal oImput As BASE_PaymentType) As Integer
        Try
            Me.SQL = "BASE_PAYMENTTYPES_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@PAY_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))

            Me.AddParameter("@PAY_IS_FISKAL", SqlDbType.Bit, 70, oImput.PAY_IS_FISKAL)
            Me.AddParameter("@PAY_PTF_ID", SqlDbType.Int, 70, CheckInteger(oImput.PAY_FISKAL_ID))

            Me.AddParameter("@PAY_IS_ACTIVE", SqlDbType.Bit, 70, oImput.PAY_IS_ACTIVE)
            Me.AddParameter("@PAY_KNT_ID", SqlDbType.Int, 70, CheckInteger(oImput.KONTO_ID))
            Me.AddParameter("@PAY_OPEN_MULTYPAY_FORM", SqlDbType.Bit, 70, oImput.PAY_OPEN_MULTYPAY_FORM)

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_PAYMENTTYPES_Update(ByVal oImput As BASE_PaymentType) As Integer
        Try
            Me.SQL = "BASE_PAYMENTTYPES_Update"
            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@PAY_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))

            Me.AddParameter("@PAY_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            Me.AddParameter("@PAY_IS_FISKAL", SqlDbType.Bit, 70, oImput.PAY_IS_FISKAL)
            Me.AddParameter("@PAY_PTF_ID", SqlDbType.Int, 70, CheckInteger(oImput.PAY_FISKAL_ID))

            Me.AddParameter("@PAY_IS_ACTIVE", SqlDbType.Bit, 70, oImput.PAY_IS_ACTIVE)
            Me.AddParameter("@PAY_KNT_ID", SqlDbType.Int, 70, CheckInteger(oImput.KONTO_ID))
            Me.AddParameter("@PAY_OPEN_MULTYPAY_FORM", SqlDbType.Bit, 70, oImput.PAY_OPEN_MULTYPAY_FORM)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one payment type by id.
    ''' </summary>
    Public Function BASE_PAYMENTTYPES_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_PAYMENTTYPES_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@PAY_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_OCUPATIONS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_OCUPATIONS_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@OCP_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads all BASE_OCUPATIONS rows into the global G_OCUPATIONS and returns that same table.
    ''' </summary>
    Public Function BASE_OCUPATIONS_GetAll() As DataTable
        Try
            Command = Nothing
            ' A new DataTable replaces the global on every call. Code still holding the previous
            ' reference keeps the old table, and the global holds an empty table if the fill then
            ' fails.
            G_OCUPATIONS = New DataTable

            SQL = "BASE_OCUPATIONS_GetAll"
            InitializeCommand()

            Me.FillDataTable(G_OCUPATIONS)

            Return G_OCUPATIONS
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a BASE_OCUPATIONS row from a name and returns the scalar result.
    ''' </summary>
    Public Function BASE_OCUPATIONS_Insert(ByVal oImput As BASE_Ocupation) As Integer
        Try
            Me.SQL = "BASE_OCUPATIONS_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@OCP_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_OCUPATIONS_Update(ByVal oImput As BASE_Ocupation) As Integer
        Try
            Me.SQL = "BASE_OCUPATIONS_Update"
            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@OCP_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Me.AddParameter("@OCP_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes a BASE_OCUPATIONS row by id.
    ''' </summary>
    Public Function BASE_OCUPATIONS_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_OCUPATIONS_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@OCP_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_ORGANISATIONUNITS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_ORGANISATIONUNITS_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@OU_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Loads all organisation units into the global G_ORGANIZATION_UNITS and returns that same
    ''' table.
    ''' </summary>
    Public Function BASE_ORGANISATIONUNITS_GetAll() As DataTable
        Try
            Command = Nothing
            ' As with G_OCUPATIONS, each call swaps in a fresh table, so earlier references are
            ' not refreshed.
            G_ORGANIZATION_UNITS = New DataTable

            SQL = "BASE_ORGANISATIONUNITS_GetAll"
            InitializeCommand()

            Me.FillDataTable(G_ORGANIZATION_UNITS)

            Return G_ORGANIZATION_UNITS
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts an organisation unit from its name.
    ''' </summary>
    Public Function BASE_ORGANISATIONUNITS_Insert(ByVal oImput As BASE_OrganisationUnit) As Integer
        Try
            Me.SQL = "BASE_ORGANISATIONUNITS_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@OU_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BASE_ORGANISATIONUNITS_Update(ByVal oImput As BASE_OrganisationUnit) As Integer
        Try
            Me.SQL = "BASE_ORGANISATIONUNITS_Update"
            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@OU_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Me.AddParameter("@OU_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes an organisation unit by id.
    ''' </summary>
    Public Function BASE_ORGANISATIONUNITS_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "BASE_ORGANISATIONUNITS_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@OU_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists every APP_DATABASES row.
    ''' </summary>
    Public Function APP_DATABASES_GetAll(Optional ByVal oFilter As BASE_FILTER = Nothing) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "APP_DATABASES_GetAll"
            Me.InitializeCommand()


            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function APP_DATABASES_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "APP_DATABASES_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@DB_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts an APP_DATABASES row and returns the scalar result.
    ''' </summary>
    Public Function APP_DATABASES_Insert(ByVal oImput As APP_DB_ITEM) As Integer
        Try
            Me.SQL = "APP_DATABASES_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@DB_NAZIV", SqlDbType.NVarChar, 50, CheckString(oImput.NAZIV))
            ' The item's OPIS property is what fills @DB_CONNECTION_STRING.
            Me.AddParameter("@DB_CONNECTION_STRING", SqlDbType.NVarChar, 250, CheckString(oImput.OPIS))

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function APP_DATABASES_Update(ByVal oImput As APP_DB_ITEM) As Integer
        Try
            Me.SQL = "APP_DATABASES_Update"
            Me.Command = Nothing
            Me.InitializeCommand()


            Me.AddParameter("@DB_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))

            Me.AddParameter("@DB_NAZIV", SqlDbType.NVarChar, 50, CheckString(oImput.NAZIV))
            Me.AddParameter("@DB_CONNECTION_STRING", SqlDbType.NVarChar, 250, CheckString(oImput.OPIS))

            Return Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes an APP_DATABASES row by id; the scalar result is dropped because this is a Sub.
    ''' </summary>
    Public Sub APP_DATABASES_Delete(ByVal iID As Integer)
        Try
            Me.Command = Nothing
            Me.SQL = "APP_DATABASES_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@DB_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the rows of EXPORT_TO_PRODUX_GET_PREDMETY_BY_FILTER for a search text, bound as
    ''' given as NVarChar 50.
    ''' </summary>
    Public Function EXPORT_CB_GET_PREDMETY_BY_FILTER(sTEXT As String) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable
            Me.SQL = "EXPORT_TO_PRODUX_GET_PREDMETY_BY_FILTER"
            Me.InitializeCommand()
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, sTEXT)
            Me.FillDataTable(cDataTable)
            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_CB_GET_PREDMET_TROSKOVI(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable
            Me.SQL = "BC_PREDMET_SPEC_TROSKOVI"
            Me.InitializeCommand()

            Me.AddParameter("@PRED_ID", SqlDbType.Int, 1000, iID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_CB_GET_PREDMET_STRANKA(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable
            Me.SQL = "BC_STRANKE_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@STR_ID", SqlDbType.Int, 1000, iID)

            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists every BASE_PREDLOSCI row.
    ''' </summary>
    Public Function PREDLOSCI_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_PREDLOSCI_GetAll"
            Me.InitializeCommand()


            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PREDLOSCI_GetByID(ByVal iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim cDataTable = New DataTable

            Me.SQL = "BASE_PREDLOSCI_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(cDataTable)

            Return cDataTable
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Writes one log entry for a user id and a description, and returns the scalar result as
    ''' Integer.
    ''' </summary>
    Public Function BASE_LOG_Insert(ByVal iUserID As Integer, ByVal sOpis As String) As Integer

        Try
            Me.SQL = "BASE_LOG_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@LOG_USER_ID", SqlDbType.NVarChar, 70, iUserID)
            Me.AddParameter("@LOG_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(sOpis))
            ' @LOG_SHOW_USER is always 1, and @LOG_STORE_PROC is fed from CheckString of a
            ' literal, so neither can be set by the caller.
            Me.AddParameter("@LOG_SHOW_USER", SqlDbType.Bit, 70, 1)
            Me.AddParameter("@LOG_STORE_PROC", SqlDbType.NVarChar, 70, CheckString(""))

            Return Me.ExecuteScalar()

        Catch ex As System.Exception
            ' This handler is the one place in the class that returns instead of rethrowing. A
            ' failed log write never interrupts the caller and shows up only as -1.
            Return -1
        End Try
    End Function
End Class

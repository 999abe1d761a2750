''' <summary>
''' One user of the program (table USERS): login data, personal data and the rights flags the
''' screens check. G_Korisnik_Logged is one of these. Loaded by ID through
''' DAL_DB_BASE_MODUL.GetUser_By_ID and saved through DAL_DB_BASE_MODUL.InsertOrUpdateUser.
''' </summary>
Public Class BASE_User

    ''' <summary>
    ''' Stays 0 until SetRow fills it from USR_ID; CanUserLogin treats any ID above 0 as a loaded
    ''' user, and GetDocumentPath builds the folder name "USR_" &amp; ID from it.
    ''' </summary>
    Public Property ID As Integer
    Public Property username As String = ""
    ''' <summary>
    ''' Holds the USER_PASSWORD column exactly as GetStringValue returns it; nothing in this class
    ''' transforms or compares it.
    ''' </summary>
    Public Property password As String = ""
    Public Property FIRST_NAME As String = ""
    Public Property LAST_NAME As String = ""
    ''' <summary>
    ''' Every Can* function below ORs this flag first, and GetEvidencijaRights returns 2 for it
    ''' without reading the database, so an admin passes every check regardless of the individual
    ''' USR_ flags.
    ''' </summary>
    Public Property IsAdmin As Boolean
    Public Property Description As String = ""
    Public Property PhoneHome As String = ""
    Public Property PhoneMobile As String = ""
    Public Property PhoneWork As String = ""
    Public Property FAX As String = ""
    Public Property Email As String = ""
    Public Property EmailAlternative As String = ""
    Public Property Street As String = ""
    Public Property Town As String = ""
    Public Property ZIP As String = ""
    Public Property Country As String = ""
    ''' <summary>
    ''' The ID comes from USR_OU_ID and the name beside it from OU_NAME in the same row; changing
    ''' the ID later does not refresh OrganisationUnit.
    ''' </summary>
    Public Property OrganisationUnitID As Integer
    Public Property OrganisationUnit As String = ""
    ''' <summary>
    ''' Same pairing as the organisation unit: USR_OCP_ID fills the ID, OCP_NAME the text, and the
    ''' two are not kept in step after loading.
    ''' </summary>
    Public Property OCUPATION_ID As Integer
    Public Property OCUPATION As String = ""
    Public Property OIB As String = ""
    Public Property OZNAKA As String = ""
    Public Property USR_SIFRA As String = ""
    Public Property USER_SALARY As Decimal
    Public Property USER_HOUR_PRICE As Decimal

    'prava
    Public Property USR_CAN_PROJECT_MODULE_VIEW As Boolean
    Public Property USR_CAN_VIEW_ALL_CORESPONDATION As Boolean
    Public Property USR_CAN_VIEW_CAMPAIGN_MODUL As Boolean
    Public Property USR_CAN_VIEW_MANUFACTURE_MODUL As Boolean
    Public Property USR_CAN_VIEW_WAREHOUSE_MODUL As Boolean
    Public Property USR_CAN_VIEW_ALL_OFFERS As Boolean
    Public Property USR_CAN_VIEW_ALL_BILLS As Boolean
    Public Property USR_CAN_ADMINISTRATE_OFFERS_BILLS As Boolean
    Public Property USR_CAN_ADMINISTRATE_WAREHOUSE As Boolean
    Public Property USR_CAN_VIEW_USER_FINANCIAL_DATA As Boolean
    Public Property USR_CAN_ADMINISTRATE_SO As Boolean
    Public Property USR_CAN_ADMINISTRATE_OFFERS As Boolean
    Public Property USR_CAN_ADMINISTRATE_BILLS As Boolean
    Public Property USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL As Boolean
    Public Property USR_CAN_VIEW_REKAP_REPORTS As Boolean
    Public Property USR_CAN_ADMINISTRATE_PUTNI_NALOG As Boolean
    Public Property USR_CAN_VIEW_ALL_PUTNI_NALOG As Boolean
    Public Property USR_CAN_EXPORT_TO_EXCELL As Boolean
    Public Property USR_CAN_VIEW_CURRENT_DAY_BILLS As Boolean
    Public Property USR_CAN_ADMINISTRATE_ARTICALS As Boolean
    ''' <summary>
    ''' SetRow fills this flag from the column USR_CAN_VIEW_ARTICALS, not from a column of its own
    ''' name; CanViewNabavnaCijena reads it.
    ''' </summary>
    Public Property USR_CAN_VIEW_ARTICAL_NAB_PRICE As Boolean
    Public Property USR_CAN_ADMINISTRATE_PRIMKE As Boolean
    Public Property USR_CAN_VIEW_ALL_NP_PP_BILLS As Boolean
    Public Property USR_CAN_VIEW_PRODAJA_MODUL As Boolean
    Public Property USR_CAN_DELETE_REZERVATION As Boolean
    Public Property USR_CAN_VIEW_ALL_SN As Boolean
    Public Property USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE As Boolean
    Public Property USR_CAN_ADMINISTRATE_USERS As Boolean
    Public Property USR_IS_ACTIVE As Boolean
    Public Property USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS As Boolean
    Public Property USR_IS_EMPLOYEE As Boolean
    Public Property USR_OPTO_VIEW_ALL_OU As Boolean
    Public Property USR_SHOW_IN_REZERVACIJE_MODUL As Boolean
    Public Property USR_REZ_CAN_ADMINISTRATE As Boolean
    Public Property USR_REZ_CAN_VIEW_ALL As Boolean
    Public Property USR_CLAN_VIEW_ALL_MEMBERS As Boolean
    Public Property USR_FIS_ALLOW As Boolean

    'titula, licenca
    Public Property USR_TITULA As String = ""
    Public Property USR_TITULA_SUFIX As String = ""
    Public Property USR_SPECIJALIZACIJA As String = ""
    Public Property USR_LICENCA As String = ""

    'prevoditelji
    Public Property USR_TRAN_LAN_PREV As String = ""
    Public Property USR_TRAN_LAN_TUMAC As String = ""
    Public Property USR_TRAN_SUD As String = ""
    Public Property USR_TRAN_PRICE_OBRACUN As String = ""
    Public Property USR_TRAN_SPEC As String = ""
    Public Property USR_TRAN_USM As String = ""
    Public Property USR_TRAN_SOFTVARE As String = ""
    Public Property USR_TRAN_PRICE_OV As Decimal
    Public Property USR_TRAN_PRICE_BASE As Decimal
    Public Property USR_TRAN_PRICE_USM As Decimal
    Public Property USR_TRAN_PRICE_LEK As Decimal
    Public Property USR_TRAN_PRICE_LEK_OV As Decimal
    Public Property USR_TRAN_POUZDANOST As Decimal
    Public Property USR_TRAN_TOCNOST As Decimal
    Public Property USR_TRAN_KVALITETA As Decimal
    Public Property USR_TRAN_FORMATIRANJE As Decimal
    Public Property USR_TRAN_IZJAVA As Boolean

    ''' <summary>
    ''' "Ime Prezime", as the user is shown in labels and filters.
    ''' </summary>
    Public ReadOnly Property NAZIV() As String
        Get
            ' Trim removes the joining space when one part is empty. For example, FIRST_NAME "X"
            ' and LAST_NAME "" give "X " and then "X". Two empty parts give "".
            Return (FIRST_NAME & " " & LAST_NAME).Trim
        End Get
    End Property

    ''' <summary>
    ''' Leaves every field at its default, so ID is 0 and CanUserLogin is False until SetRow is
    ''' called.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loads the user from the database; throws when no user has this ID.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ' The connection object is created outside the Try so the Finally block can always dispose
        ' it, whether the lookup succeeds, finds nothing or fails.
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dt As DataTable = oDB.GetUser_By_ID(iID)
            ' An empty result is turned into an exception here, so a constructed object always
            ' comes from a real row.
            If dt.Rows.Count = 0 Then Throw New Exception("Ne postoji korisnik!")
            ' Only the first row is used. Any further rows with the same ID are ignored.
            SetRow(dt.Rows(0))
        Catch ex As Exception
            ' The rethrown exception keeps the caught message and that exception's InnerException,
            ' not the caught exception itself. Callers therefore see the same text for a missing
            ' user and for a database error.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a user from a row the caller already holds, with no database access. The row must
    ''' carry the same columns SetRow reads.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        SetRow(oRow)
    End Sub

    ''' <summary>
    ''' Copies one USERS row into the properties, with GetStringValue for text and GetValue for
    ''' numbers and flags. Several column names differ from the property names, for example
    ''' USER_NAME goes to username, PHONE_FAX to FAX and ADDRESS_CITY to Town. Any column added to
    ''' the query must be mapped here too.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Object)
        ID = GetValue(oRow, "USR_ID")
        username = GetStringValue(oRow, "USER_NAME")
        password = GetStringValue(oRow, "USER_PASSWORD")
        FIRST_NAME = GetStringValue(oRow, "FIRST_NAME")
        LAST_NAME = GetStringValue(oRow, "LAST_NAME")
        IsAdmin = GetValue(oRow, "IS_ADMIN")
        Description = GetStringValue(oRow, "DESCRIPTION")
        PhoneHome = GetStringValue(oRow, "PHONE_HOME")
        PhoneMobile = GetStringValue(oRow, "PHONE_MOBILE")
        PhoneWork = GetStringValue(oRow, "PHONE_WORK")
        FAX = GetStringValue(oRow, "PHONE_FAX")
        Email = GetStringValue(oRow, "EMAIL")
        EmailAlternative = GetStringValue(oRow, "EMAIL2")
        Street = GetStringValue(oRow, "ADDRESS_STREET")
        Town = GetStringValue(oRow, "ADDRESS_CITY")
        ZIP = GetStringValue(oRow, "ADDRESS_POSTALCODE")
        Country = GetStringValue(oRow, "ADDRESS_COUNTRY")
        OrganisationUnitID = GetValue(oRow, "USR_OU_ID")
        OrganisationUnit = GetStringValue(oRow, "OU_NAME")
        OCUPATION_ID = GetValue(oRow, "USR_OCP_ID")
        OCUPATION = GetStringValue(oRow, "OCP_NAME")
        OIB = GetStringValue(oRow, "USR_OIB")
        OZNAKA = GetStringValue(oRow, "USR_OZNAKA")
        USR_SIFRA = GetStringValue(oRow, "USR_SIFRA")
        USER_SALARY = GetValue(oRow, "USR_SALARY")
        USER_HOUR_PRICE = GetValue(oRow, "USR_HOUR_PRICE")

        ' From here on the rights flags are read; the Can* functions combine them with IsAdmin.
        USR_CAN_PROJECT_MODULE_VIEW = GetValue(oRow, "USR_CAN_PROJECT_MODULE_VIEW")
        USR_CAN_VIEW_ALL_CORESPONDATION = GetValue(oRow, "USR_CAN_VIEW_ALL_CORESPONDATION")
        USR_CAN_VIEW_CAMPAIGN_MODUL = GetValue(oRow, "USR_CAN_VIEW_CAMPAIGN_MODUL")
        USR_CAN_VIEW_MANUFACTURE_MODUL = GetValue(oRow, "USR_CAN_VIEW_MANUFACTURE_MODUL")
        USR_CAN_VIEW_WAREHOUSE_MODUL = GetValue(oRow, "USR_CAN_VIEW_WAREHOUSE_MODUL")
        USR_CAN_VIEW_ALL_OFFERS = GetValue(oRow, "USR_CAN_VIEW_ALL_OFFERS")
        USR_CAN_VIEW_ALL_BILLS = GetValue(oRow, "USR_CAN_VIEW_ALL_BILLS")
        USR_CAN_ADMINISTRATE_OFFERS_BILLS = GetValue(oRow, "USR_CAN_ADMINISTRATE_OFFERS_BILLS")
        USR_CAN_ADMINISTRATE_WAREHOUSE = GetValue(oRow, "USR_CAN_ADMINISTRATE_WAREHOUSE")
        USR_CAN_VIEW_USER_FINANCIAL_DATA = GetValue(oRow, "USR_CAN_VIEW_USER_FINANCIAL_DATA")
        USR_CAN_ADMINISTRATE_SO = GetValue(oRow, "USR_CAN_ADMINISTRATE_SO")
        USR_CAN_ADMINISTRATE_OFFERS = GetValue(oRow, "USR_CAN_ADMINISTRATE_OFFERS")
        USR_CAN_ADMINISTRATE_BILLS = GetValue(oRow, "USR_CAN_ADMINISTRATE_BILLS")
        USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL = GetValue(oRow, "USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL")
        USR_CAN_VIEW_REKAP_REPORTS = GetValue(oRow, "USR_CAN_VIEW_REKAP_REPORTS")
        USR_CAN_ADMINISTRATE_PUTNI_NALOG = GetValue(oRow, "USR_CAN_ADMINISTRATE_PUTNI_NALOG")
        USR_CAN_VIEW_ALL_PUTNI_NALOG = GetValue(oRow, "USR_CAN_VIEW_ALL_PUTNI_NALOG")
        USR_CAN_EXPORT_TO_EXCELL = GetValue(oRow, "USR_CAN_EXPORT_TO_EXCELL")
        USR_CAN_VIEW_CURRENT_DAY_BILLS = GetValue(oRow, "USR_CAN_VIEW_CURRENT_DAY_BILLS")
        USR_CAN_ADMINISTRATE_ARTICALS = GetValue(oRow, "USR_CAN_ADMINISTRATE_ARTICALS")
        ' Column and property names differ on this line: the column USR_CAN_VIEW_ARTICALS feeds
        ' USR_CAN_VIEW_ARTICAL_NAB_PRICE.
        USR_CAN_VIEW_ARTICAL_NAB_PRICE = GetValue(oRow, "USR_CAN_VIEW_ARTICALS")
        USR_CAN_ADMINISTRATE_PRIMKE = GetValue(oRow, "USR_CAN_ADMINISTRATE_PRIMKE")
        USR_CAN_VIEW_ALL_NP_PP_BILLS = GetValue(oRow, "USR_CAN_VIEW_ALL_NP_PP_BILLS")
        USR_CAN_VIEW_PRODAJA_MODUL = GetValue(oRow, "USR_CAN_VIEW_PRODAJA_MODUL")
        USR_CAN_DELETE_REZERVATION = GetValue(oRow, "USR_CAN_DELETE_REZERVATION")
        USR_CAN_VIEW_ALL_SN = GetValue(oRow, "USR_CAN_VIEW_ALL_SN")
        USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE = GetValue(oRow, "USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE")
        USR_CAN_ADMINISTRATE_USERS = GetValue(oRow, "USR_CAN_ADMINISTRATE_USERS")
        USR_IS_ACTIVE = GetValue(oRow, "USR_IS_ACTIVE")
        USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS = GetValue(oRow, "USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS")
        USR_IS_EMPLOYEE = GetValue(oRow, "USR_IS_EMPLOYEE")
        USR_OPTO_VIEW_ALL_OU = GetValue(oRow, "USR_OPTO_VIEW_ALL_OU")
        USR_SHOW_IN_REZERVACIJE_MODUL = GetValue(oRow, "USR_SHOW_IN_REZERVACIJE_MODUL")
        USR_REZ_CAN_ADMINISTRATE = GetValue(oRow, "USR_REZ_CAN_ADMINISTRATE")
        USR_REZ_CAN_VIEW_ALL = GetValue(oRow, "USR_REZ_CAN_VIEW_ALL")
        USR_CLAN_VIEW_ALL_MEMBERS = GetValue(oRow, "USR_CLAN_VIEW_ALL_MEMBERS")
        USR_FIS_ALLOW = GetValue(oRow, "USR_FIS_ALLOW")

        USR_TITULA = GetStringValue(oRow, "USR_TITULA")
        USR_TITULA_SUFIX = GetStringValue(oRow, "USR_TITULA_SUFIX")
        USR_SPECIJALIZACIJA = GetStringValue(oRow, "USR_SPECIJALIZACIJA")
        USR_LICENCA = GetStringValue(oRow, "USR_LICENCA")

        USR_TRAN_LAN_PREV = GetStringValue(oRow, "USR_TRAN_LAN_PREV")
        USR_TRAN_LAN_TUMAC = GetStringValue(oRow, "USR_TRAN_LAN_TUMAC")
        USR_TRAN_SUD = GetStringValue(oRow, "USR_TRAN_SUD")
        USR_TRAN_PRICE_OBRACUN = GetStringValue(oRow, "USR_TRAN_PRICE_OBRACUN")
        USR_TRAN_SPEC = GetStringValue(oRow, "USR_TRAN_SPEC")
        USR_TRAN_USM = GetStringValue(oRow, "USR_TRAN_USM")
        USR_TRAN_SOFTVARE = GetStringValue(oRow, "USR_TRAN_SOFTVARE")
        USR_TRAN_PRICE_OV = GetValue(oRow, "USR_TRAN_PRICE_OV")
        USR_TRAN_PRICE_BASE = GetValue(oRow, "USR_TRAN_PRICE_BASE")
        USR_TRAN_PRICE_USM = GetValue(oRow, "USR_TRAN_PRICE_USM")
        USR_TRAN_PRICE_LEK = GetValue(oRow, "USR_TRAN_PRICE_LEK")
        USR_TRAN_PRICE_LEK_OV = GetValue(oRow, "USR_TRAN_PRICE_LEK_OV")
        USR_TRAN_POUZDANOST = GetValue(oRow, "USR_TRAN_POUZDANOST")
        USR_TRAN_TOCNOST = GetValue(oRow, "USR_TRAN_TOCNOST")
        USR_TRAN_KVALITETA = GetValue(oRow, "USR_TRAN_KVALITETA")
        USR_TRAN_FORMATIRANJE = GetValue(oRow, "USR_TRAN_FORMATIRANJE")
        USR_TRAN_IZJAVA = GetValue(oRow, "USR_TRAN_IZJAVA")
    End Sub

#Region "Prava"
    ''' <summary>
    ''' True when the credentials matched a user, that is when the login loaded a user row.
    ''' </summary>
    Public Function CanUserLogin() As Boolean
        ' Works only because the constructors and SetRow are the only places that set ID. A user
        ' built with New() and never filled reports False.
        Return ID > 0
    End Function

    Public Function CanExportToExcell() As Boolean
        Return IsAdmin OrElse USR_CAN_EXPORT_TO_EXCELL
    End Function

    Public Function CanViewRecapitulationReports() As Boolean
        Return IsAdmin OrElse USR_CAN_VIEW_REKAP_REPORTS
    End Function

    Public Function CanViewNabavnaCijena() As Boolean
        Return IsAdmin OrElse USR_CAN_VIEW_ARTICAL_NAB_PRICE
    End Function

    ''' <summary>
    ''' A user may always open his own card (iUserID = own ID); other users only with the right.
    ''' </summary>
    Public Function CanAdministrateUsers(Optional ByVal iUserID As Integer = 0) As Boolean
        ' The own-card case needs iUserID above 0. For example, with ID 5, passing 5 gives True
        ' without any right. Called with the default 0, the result depends only on IsAdmin and
        ' USR_CAN_ADMINISTRATE_USERS.
        Return IsAdmin OrElse USR_CAN_ADMINISTRATE_USERS OrElse (iUserID > 0 AndAlso iUserID = ID)
    End Function

    ''' <summary>
    ''' iKey is accepted but does not affect the result; only IsAdmin and
    ''' USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS decide it.
    ''' </summary>
    Public Function CanAdministrateCompyny_Contacts(Optional ByVal iKey As Integer = 0) As Boolean
        Return IsAdmin OrElse USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS
    End Function

    ''' <summary>
    ''' Right on a record (evidencija) type: 0 none, 1 view, 2 administrate. The admin has 2 on
    ''' every type; the others as set for them in EVIDENCIJE_TIPOVI_USERS. iETU_ID returns the
    ''' row of that setting (0 when there is none).
    ''' </summary>
    Public Function GetEvidencijaRights(ByVal iTIP_ID As Integer, Optional ByRef iETU_ID As Integer = 0) As Integer
        ' The out value is cleared before the admin shortcut, so an admin gets 2 with iETU_ID 0,
        ' the same as a user who has no stored setting.
        iETU_ID = 0
        If IsAdmin Then Return 2
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ' Loads every record-type setting of this user and scans them in table order. If two
            ' rows share the same ETU_ET_ID, only the first one counts.
            Dim dt As DataTable = oDB.USERS_EVIDENCIJETIPOVIUSERS_GetByUser_ID(ID)
            For Each oRow As DataRow In dt.Rows
                If GetValue(oRow, "ETU_ET_ID") = iTIP_ID Then
                    iETU_ID = GetValue(oRow, "ETU_ID")
                    ' A matching row always yields at least 1 (view); ETU_CAN_ADMINISTRATE raises
                    ' it to 2. Returning from inside the Try still runs the Finally and disposes
                    ' the connection.
                    If GetValue(oRow, "ETU_CAN_ADMINISTRATE") = True Then Return 2
                    Return 1
                End If
            Next
        Finally
            oDB.Dispose()
        End Try
        ' Reached only for a non-admin with no row for iTIP_ID; iETU_ID is still 0 from the reset
        ' above.
        Return 0
    End Function
#End Region

    ''' <summary>
    ''' Post codes (Tables(0): ZipCode, CityTown) and countries (Tables(1): DRZ_NAZIV) for the
    ''' address fields.
    ''' </summary>
    Public Function GetAllZIP() As DataSet
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ' The DataSet is returned before the Finally disposes the DAL object, and a DataSet
            ' stays usable without an open connection.
            Return oDB.GetAllZIP()
        Finally
            oDB.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The user's document folder: the documents path (or TELRAVO_PATH\KORISNICI\) and "USR_<ID>",
    ''' created when missing. On a failure to create it, the error message is returned.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Try
            ' The second argument is the folder name under KORISNICI\; for example, ID 12 gives
            ' "USR_12". A user that was never loaded (ID 0) would get "USR_0".
            Return BASE_Company.DocumentFolder("KORISNICI\", "USR_" & ID.ToString)
        Catch ex As Exception
            ' On any failure the message is shown in an information box rather than returned.
            ' Execution then falls through to return an empty string, so callers must check for ""
            ' before using the path.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return ""
    End Function

End Class

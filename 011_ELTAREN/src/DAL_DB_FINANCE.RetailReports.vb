' Wraps a set of retail and finance report stored procedures, each exposed as one public function
' that takes a BASE_FILTER and returns a DataTable or a DataSet. Every function follows the same
' sequence on members inherited from DAL_Common. It creates an empty result, writes the procedure
' name into SQL, sets Command to Nothing and calls InitializeCommand, then may raise the timeout.
' It then adds parameters read from the filter and hands the result to FillDataTable or
' FillDataSet. Each call overwrites SQL and Command, so calls that use these members have to run
' one after another. Each function rethrows any failure from its Catch block.
Imports DRATATO

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common


    ''' <summary>
    ''' Runs the item-card procedure for one warehouse and one article.
    ''' </summary>
    Public Function MP_KARTICA_ARTIKLA(oFilter As BASE_FILTER) As DataTable
        Try
            ' Inside the function, the bare name refers to this return value rather than calling
            ' the function again, so the FillDataTable call below is given the variable that this
            ' function returns.
            MP_KARTICA_ARTIKLA = New DataTable

            SQL = "MP_KARTICA_ARTIKLA"
            ' Command is set to Nothing just before InitializeCommand, so any use of Command has
            ' to come after that call; in the methods below that raise the timeout, CommandTimeout
            ' is set only once InitializeCommand has run.
            Command = Nothing
            InitializeCommand()

            ' Size 25 has no effect on Int, BigInt, DateTime or Bit parameters. ADO.NET uses Size
            ' only for variable-length types such as the NVarChar search string.
            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))

            ' If FillDataTable throws, the Catch below rethrows instead of returning, so the
            ' caller never gets this table back from a failed call.
            FillDataTable(MP_KARTICA_ARTIKLA)

        Catch ex As Exception
            ' Callers get a plain Exception holding only the message and inner exception of the
            ' failure, so catch clauses for a specific type such as SqlException will not match
            ' it. A Nothing oFilter also ends up here, carrying the NullReferenceException
            ' message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Reads only BILL_ID from the filter, so every other filter field has no effect on this
    ''' result.
    ''' </summary>
    Public Function FIN_BILL_Get_NC(oFilter As BASE_FILTER) As DataTable
        Try
            FIN_BILL_Get_NC = New DataTable

            SQL = "FIN_BILL_Get_NC"
            Command = Nothing
            InitializeCommand()

            AddParameter("@BL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.BILL_ID))

            FillDataTable(FIN_BILL_Get_NC)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function MP_DNEVNI_UTRZAK_REKAPITULACIJA(oFilter As BASE_FILTER) As DataSet
        Try
            MP_DNEVNI_UTRZAK_REKAPITULACIJA = New DataSet

            ' This is the only method here that sends @PP_ID and @NU_ID without @YEAR, and like
            ' the item card it leaves the timeout as InitializeCommand set it.
            SQL = "MP_DNEVNI_UTRZAK_REKAPITULACIJA"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            ' Nothing here checks that DateFrom comes before DateTo, so a reversed range reaches
            ' the procedure as given.
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            ' The second argument to FillDataSet is "DU" here, while
            ' MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter passes "DS", so the two DataSets are not
            ' filled under the same name.
            FillDataSet(MP_DNEVNI_UTRZAK_REKAPITULACIJA, "DU")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The parameter list here is identical, line for line, to the one in
    ''' MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ARTIKAL, and a change to one list is not carried
    ''' over to the other.
    ''' </summary>
    Public Function MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP(oFilter As BASE_FILTER) As DataTable
        Try
            MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP = New DataTable

            ' The method name differs from the procedure it runs. When tracing, search for this
            ' procedure string, not the method name.
            SQL = "FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP"
            Command = Nothing
            InitializeCommand()

            ' CommandTimeout is in seconds, so 600 allows 10 minutes, where the ADO.NET default is
            ' 30 seconds. Methods without this line keep whatever timeout the command has after
            ' InitializeCommand.
            Command.CommandTimeout = 600

            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            ' @YEAR is sent alongside the date range, and nothing here checks that DateFrom and
            ' DateTo fall within that year.
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            ' INDEX is sent as given, without the CheckInteger step that the ID filters pass
            ' through. ARTIKL_IS_KOMISIJA and ARTIKL_WITH_NORMATIV below are sent the same way.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            ' The two company IDs are declared BigInt while every other ID in this file is Int,
            ' though all of them pass through the same CheckInteger call.
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@COMPANY_DOBAVLJAC_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            ' @USER_ID takes its value from KorisnikID, so the filter field and the parameter
            ' carry different names when tracing.
            AddParameter("@USER_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' The warehouse goes as @SKLADISTE_ID in the _PP methods, while the other methods in
            ' this file that send the warehouse name it @SKL_ID.
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))

            FillDataTable(MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends the same parameters, values and timeout as MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP; only
    ''' the procedure differs, and the procedure name begins with FIN_IZV_ where the method name
    ''' begins with MP_.
    ''' </summary>
    Public Function MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ARTIKAL(oFilter As BASE_FILTER) As DataTable
        Try
            MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ARTIKAL = New DataTable

            SQL = "FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ARTIKAL"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@COMPANY_DOBAVLJAC_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            AddParameter("@USER_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))

            FillDataTable(MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ARTIKAL)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER(oFilter As BASE_FILTER) As DataTable
        Try
            FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER = New DataTable

            SQL = "FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@COMPANY_DOBAVLJAC_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            AddParameter("@USER_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' Like INDEX, CHOSED_OPTION is sent unchanged.
            AddParameter("@CHOSED_OPTION", SqlDbType.Int, 25, oFilter.CHOSED_OPTION)
            ' ADO.NET applies the NVarChar size of 50, so a longer search string is cut to its
            ' first 50 characters before it reaches the procedure.
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))
            ' @AGM_ID comes from GROUP_MAIN_ID, a separate filter field from the GROUP_ID already
            ' sent as @GROUP_ID, so the two are set independently.
            AddParameter("@AGM_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))

            FillDataTable(FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_WITHOUT_NC(oFilter As BASE_FILTER) As DataTable
        Try
            FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_WITHOUT_NC = New DataTable

            SQL = "FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_WITHOUT_NC"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            ' This variant sends the shared recapitulation parameters minus @USER_ID and
            ' @SKLADISTE_ID, plus @FIND_STRING.
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@COMPANY_DOBAVLJAC_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            ' The search string goes through the same CheckString call and the same 50-character
            ' NVarChar declaration as in FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER.
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))

            FillDataTable(FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_WITHOUT_NC)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Only the date range reaches this procedure, so every ID, flag and search field on the filter
    ''' is ignored for this report.
    ''' </summary>
    Public Function IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE(oFilter As BASE_FILTER) As DataTable
        Try
            IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE = New DataTable

            SQL = "IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            FillDataTable(IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MP_REKAPITULACIJA_PRODAJE_ARTIKALA(oFilter As BASE_FILTER) As DataTable
        Try
            MP_REKAPITULACIJA_PRODAJE_ARTIKALA = New DataTable

            SQL = "MP_REKAPITULACIJA_PRODAJE_ARTIKALA"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)

            FillDataTable(MP_REKAPITULACIJA_PRODAJE_ARTIKALA)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MP_ZAPISNICI_O_PROMJENI_CIJENA_FILTER(oFilter As BASE_FILTER) As DataTable
        Try
            MP_ZAPISNICI_O_PROMJENI_CIJENA_FILTER = New DataTable

            SQL = "MP_ZAPISNICI_O_PROMJENI_CIJENA_FILTER"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            FillDataTable(MP_ZAPISNICI_O_PROMJENI_CIJENA_FILTER)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MP_KNJIGA_POPISA(oFilter As BASE_FILTER) As DataTable
        Try
            MP_KNJIGA_POPISA = New DataTable

            ' Both procedures get the same five parameters below. A parameter added to only one of
            ' them makes SQL Server reject the call on the other branch.
            If (oFilter.IS_GROUP_BY) Then
                ' Reached when IS_GROUP_BY is True; otherwise the Else branch selects
                ' MP_KNJIGA_POPISA, and the rest of the method is the same for both.
                SQL = "MP_KNJIGA_POPISA_GROUP_DNEVNI_PROMET"
            Else
                SQL = "MP_KNJIGA_POPISA"
            End If

            ' The If block above only picks the SQL string, so clearing Command,
            ' InitializeCommand, the timeout and the parameters that follow are common to both
            ' branches.
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            ' This is declared Bit, so the CheckInteger result goes as a bit value here. The sales
            ' recapitulations send the same ARTIKL_IS_KOMISIJA as a plain Int.
            AddParameter("@SKLIP_KOM_ART", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.ARTIKL_IS_KOMISIJA))

            FillDataTable(MP_KNJIGA_POPISA)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MP_KNJIGA_POPISA_GROUPED(oFilter As BASE_FILTER) As DataTable
        Try
            MP_KNJIGA_POPISA_GROUPED = New DataTable

            ' Unlike MP_KNJIGA_POPISA, this sends no @YEAR and adds @TAX_ID, so the two methods
            ' cannot share one parameter list.
            SQL = "MP_KNJIGA_POPISA_GROUP_DOKUMENTI"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@SKLIP_KOM_ART", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.ARTIKL_IS_KOMISIJA))
            ' @TAX_ID is sent by no other method in this file, so TAX_ID on the filter matters
            ' only for this grouped book.
            AddParameter("@TAX_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.TAX_ID))


            FillDataTable(MP_KNJIGA_POPISA_GROUPED)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MP_KNJIGA_PROMETA(oFilter As BASE_FILTER) As DataTable
        Try
            MP_KNJIGA_PROMETA = New DataTable

            SQL = "MP_KNJIGA_PROMETA"
            Command = Nothing
            InitializeCommand()

            ' This procedure gets the 600-second timeout even though it receives only two
            ' parameters.
            Command.CommandTimeout = 600

            ' Only the business premises and the year filter this book. The date range on the
            ' filter is not sent.
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))

            FillDataTable(MP_KNJIGA_PROMETA)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends the same five parameters as MP_KNJIGA_POPISA, including the Bit conversion of
    ''' ARTIKL_IS_KOMISIJA, but returns a DataSet and sets no longer timeout.
    ''' </summary>
    Public Function MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter(oFilter As BASE_FILTER) As DataSet
        Try
            MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter = New DataSet

            SQL = "MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter"
            Command = Nothing
            InitializeCommand()

            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@SKLIP_KOM_ART", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.ARTIKL_IS_KOMISIJA))

            ' "DS" is the name passed to FillDataSet here; MP_DNEVNI_UTRZAK_REKAPITULACIJA passes
            ' "DU" for its DataSet.
            FillDataSet(MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter, "DS")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class

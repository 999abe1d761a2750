' Runs a set of stored procedures and returns their rows as a DataTable or, for several summaries,
' a DataSet. Every method follows the same sequence on members inherited from DAL_Common: set SQL
' to the procedure name and clear Command, call InitializeCommand, optionally raise
' Command.CommandTimeout, add named parameters, then fill a newly created result object. Most
' filter values pass through mod_Global.CheckInteger or CheckDate before binding, while a few ids,
' options and flags go in unchanged. Any failure is rethrown as a plain Exception carrying the
' original message and inner exception.
Imports DRATATO

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common
    ''' <summary>
    ''' Looks up rows for one company and one article from BASE_FILTER, binding both ids as Int
    ''' after CheckInteger has normalised them.
    ''' </summary>
    Public Function CJENICI_GetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            ' Command is cleared so no command or parameters left from an earlier call on this
            ' instance are carried into this one. Because SQL and Command belong to the instance,
            ' calls on one instance have to run one after another.
            Command = Nothing
            dtReturn = New DataTable
            SQL = "FIN_CJENICI_GetBy_FILTER"
            ' InitializeCommand has to run after SQL holds the procedure name and before any
            ' AddParameter or use of Command, since Command was just set to Nothing.
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@ART_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            ' The table is filled only after all parameters are added; if the procedure returns no
            ' rows, the empty table is returned rather than Nothing.
            FillDataTable(dtReturn)
        Catch ex As Exception
            ' The new Exception keeps the message and the inner exception but not the original
            ' exception's type or stack trace, so callers that catch a specific exception type
            ' will only see Exception here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function
    ''' <summary>
    ''' The id is bound exactly as given, with no CheckInteger pass, unlike the filter-based lookups
    ''' in this class.
    ''' </summary>
    Public Function CJENICI_GetByTaskID(ByVal iID As Integer) As DataTable
        Dim dtReturn As DataTable
        Try
            Command = Nothing
            dtReturn = New DataTable
            SQL = "FIN_CJENICI_GetByTaskID"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 50, iID)
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function
    ''' <summary>
    ''' Returns rows for one user and one date; both values are normalised by CheckInteger and
    ''' CheckDate before they are bound.
    ''' </summary>
    Public Function CJENICI_GetByUserDate(ByVal iID As Integer, ByVal datImput As Date) As DataTable
        Dim dtReturn As DataTable
        Try
            Command = Nothing
            dtReturn = New DataTable
            SQL = "FIN_CJENICI_GetByUserDate"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iID))
            ' The parameter name is spelled @DATE_IMPUT, and it must match the procedure's
            ' declaration exactly for the call to bind.
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, mod_Global.CheckDate(datImput))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function

    ''' <summary>
    ''' Reports over a warehouse and a date range taken from the filter.
    ''' </summary>
    Public Function IZV_PROMJENA_CIJENA(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "MP_IZV_PROMJENA_CIJENA"
            Command = Nothing
            InitializeCommand()

            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            ' CHOSED_OPTION is bound as an Int without CheckInteger, so whatever number the caller
            ' stored reaches the procedure unchanged.
            AddParameter("@ONLY_WITH_CURRENT_MPC", SqlDbType.Int, 10, oFilter.CHOSED_OPTION)


            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function


    ''' <summary>
    ''' Returns a DataSet for one business premises and one payment device over a date range that is
    ''' shifted by a configured number of hours.
    ''' </summary>
    Public Function FIN_DNEVNI_UTRZAK(ByVal oFilter As BASE_FILTER) As DataSet
        Dim dsReturn As DataSet
        Try
            dsReturn = New DataSet
            SQL = "FIN_DNEVNI_UTRZAK"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            ' Both bounds are moved forward by G_Postavke_DB.FIN_SATI_RADA_U_SLIJEDECEM_DANU hours
            ' before CheckDate runs. With a setting of 6, a DateFrom at 00:00 becomes 06:00 that
            ' day, and a DateTo at 00:00 becomes 06:00 of its own day. The other summaries here
            ' pass the dates unshifted.
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom.AddHours(mod_Global.G_Postavke_DB.FIN_SATI_RADA_U_SLIJEDECEM_DANU)))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo.AddHours(mod_Global.G_Postavke_DB.FIN_SATI_RADA_U_SLIJEDECEM_DANU)))

            ' FillDataSet receives "DU" as its name argument, and every DataSet method in this
            ' class passes that same name.
            FillDataSet(dsReturn, "DU")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dsReturn
    End Function

    ''' <summary>
    ''' Takes the same premises, device and date filter as FIN_DNEVNI_UTRZAK, but uses the dates as
    ''' given and adds the transaction flag.
    ''' </summary>
    Public Function FIN_DNEVNI_UTRZAK_REKAPITULACIJA(ByVal oFilter As BASE_FILTER) As DataSet
        Dim dsReturn As DataSet
        Try
            dsReturn = New DataSet
            SQL = "FIN_DNEVNI_UTRZAK_REKAPITULACIJA"
            Command = Nothing
            InitializeCommand()
            ' CommandTimeout is counted in seconds, so 600 lets the command run for up to ten
            ' minutes. It can only be set once InitializeCommand has rebuilt Command.
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            ' IS_TRANSAKCIJSKI goes through CInt and then CheckInteger before it is bound as a
            ' Bit. The same conversion feeds @SKIP_TRANSAKCIJSKI in each summary here that takes
            ' it.
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(CInt(oFilter.IS_TRANSAKCIJSKI)))
            FillDataSet(dsReturn, "DU")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dsReturn
    End Function

    ''' <summary>
    ''' Binds exactly the same five parameters as FIN_DNEVNI_UTRZAK_REKAPITULACIJA, so only the
    ''' procedure name, FIN_REKAPITULACIJA_PRODAJE, separates the two results.
    ''' </summary>
    Public Function FIN_FINANCIJSKA_REKAPITULACIJA_PRODAJE(ByVal oFilter As BASE_FILTER) As DataSet
        Dim dsReturn As DataSet
        Try
            dsReturn = New DataSet
            SQL = "FIN_REKAPITULACIJA_PRODAJE"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(CInt(oFilter.IS_TRANSAKCIJSKI)))
            FillDataSet(dsReturn, "DU")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dsReturn
    End Function
    ''' <summary>
    ''' Uses the premises, device and date filter without the transaction flag, and allows the same
    ''' ten-minute timeout.
    ''' </summary>
    Public Function FIN_MATERIALS_BY_NORMATIVS_GetBy_SOLED_ARTICALS(ByVal oFilter As BASE_FILTER) As DataSet
        Dim dsReturn As DataSet
        Try
            dsReturn = New DataSet
            SQL = "FIN_MATERIALS_BY_NORMATIVS_GetBy_SOLED_ARTICALS"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataSet(dsReturn, "DU")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dsReturn
    End Function

    ''' <summary>
    ''' Only the date range is sent. The procedure name starts with RM_ rather than the FIN_ used in
    ''' the method name, so searching the database by the method name will not find it.
    ''' </summary>
    Public Function FIN_MATERIALS_BY_NORMATIVS_GetBy_OTPREMNICE(ByVal oFilter As BASE_FILTER) As DataSet
        Dim dsReturn As DataSet
        Try
            dsReturn = New DataSet
            SQL = "RM_MATERIALS_BY_NORMATIVS_GetBy_OTPREMNICE"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataSet(dsReturn, "DU")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dsReturn
    End Function

    ''' <summary>
    ''' Binds user, company, date range, premises, device, transaction flag and payment type, all
    ''' normalised, and returns a single table.
    ''' </summary>
    Public Function IZV_ZBIRNO_NACINIPLACANJA(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "IZV_ZBIRNO_NACINIPLACANJA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' @COMPANY_ID is declared BigInt here but Int in CJENICI_GetByFilter, so a change to
            ' how one procedure declares it does not carry over to the other.
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(CInt(oFilter.IS_TRANSAKCIJSKI)))
            AddParameter("@PAYMENT_TYPE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function

    ''' <summary>
    ''' Sends the same eight parameters as IZV_ZBIRNO_NACINIPLACANJA; only the procedure name
    ''' differs.
    ''' </summary>
    Public Function IZV_ZBIRNO_NACINIPLACANJA_PO_DANIMA(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "IZV_ZBIRNO_NACINIPLACANJA_PO_DANIMA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(CInt(oFilter.IS_TRANSAKCIJSKI)))
            AddParameter("@PAYMENT_TYPE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function


    ''' <summary>
    ''' Filters by payment type and date range only.
    ''' </summary>
    Public Function IZV_NAPOJNICE(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "FIN_IZV_NAPOJNICE"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            ' The payment type goes in under the name @PAY_ID here, while the summaries above bind
            ' it as @PAYMENT_TYPE_ID.
            AddParameter("@PAY_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function


    ''' <summary>
    ''' Sends the same parameters as IZV_ZBIRNO_NACINIPLACANJA except payment type, which is left
    ''' out.
    ''' </summary>
    Public Function IZV_ZBIRNO_TAX_PO_DANIMA(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "IZV_ZBIRNO_TAX_PO_DANIMA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(CInt(oFilter.IS_TRANSAKCIJSKI)))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function

    ''' <summary>
    ''' Binds user, company, dates and premises, but no device or transaction flag.
    ''' </summary>
    Public Function IZV_ZBIRNO_KORISNIK(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "IZV_ZBIRNO_KORISNIK"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function

    ''' <summary>
    ''' Mixes normalised values with raw ones: INDEX and the three Bit flags are passed without any
    ''' Check call.
    ''' </summary>
    Public Function IZV_REKAPITULACIJA_AVANSI(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "IZV_REKAPITULACIJA_AVANSI"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            ' INDEX is bound as an Int exactly as the filter holds it.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PAY_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            ' @NO_STORNED_AVANS takes its value from the filter's NO_STORNED_BILL member, so the
            ' two names differ on purpose of this mapping, and renaming either side breaks the
            ' link.
            AddParameter("@NO_STORNED_AVANS", SqlDbType.Bit, 25, oFilter.NO_STORNED_BILL)
            AddParameter("@INCLUDE_ARTICAL_AVANSI", SqlDbType.Bit, 25, oFilter.INCLUDE_ARTICAL_AVANSI)
            AddParameter("@INCLUDE_RACUNI_AVANSI", SqlDbType.Bit, 25, oFilter.INCLUDE_RACUNI_AVANSI)
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function
    ''' <summary>
    ''' Binds the widest filter in this class: ten parameters covering premises, device, document,
    ''' company, dates, user, the R1 option, cost centre and warehouse.
    ''' </summary>
    Public Function IZV_RUC_Get_By_Filter(ByVal oFilter As BASE_FILTER) As DataTable
        Dim dtReturn As DataTable
        Try
            dtReturn = New DataTable
            SQL = "IZV_RUC_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            ' @PP_ID is declared BigInt here, while every other method in this class binds it as
            ' Int.
            AddParameter("@PP_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DOCUMENT_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' RACUNI_R1 goes through CInt and then CheckInteger, and unlike the transaction flag
            ' it is bound as an Int rather than a Bit.
            AddParameter("@RACUNI_R1", SqlDbType.Int, 25, mod_Global.CheckInteger(CInt(oFilter.RACUNI_R1)))
            AddParameter("@MT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            FillDataTable(dtReturn)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtReturn
    End Function

End Class

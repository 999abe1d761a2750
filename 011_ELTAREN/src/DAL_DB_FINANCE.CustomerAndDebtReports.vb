' Runs finance and sales report stored procedures and returns their rows as a DataTable, or as a
' DataSet for the two offer and statement reports. Every method follows the same sequence on the
' shared SQL and Command members: it names the procedure in SQL, drops and re-initializes Command,
' optionally sets a timeout, binds parameters with AddParameter, then fills the result. Because
' SQL and Command are instance state reused by every method, two reports must not run at the same
' time on one object. Most filter values pass through the DRATATO.mod_Global Check helpers before
' binding. Any failure comes back to the caller as a plain Exception.
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Builds the per-article report from the widest filter in this class: location, device,
    ''' document, customer and supplier company, user, article groups, cost place, warehouse,
    ''' importer and payment type, all bounded by DateFrom and DateTo.
    ''' </summary>
    Public Function IZV_RUC_ARTIKLI(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_RUC_ARTIKLI"
            ' Command is dropped before InitializeCommand, so this report starts from a new
            ' command rather than the one left behind by the previous call, along with its
            ' parameters.
            Command = Nothing
            InitializeCommand()
            ' The timeout is in seconds. The 600-second limit lets a report over a long date range
            ' finish instead of being cut off.
            Command.CommandTimeout = 600

            ' Location and document IDs are bound as BigInt here.
            ' IZV_IRA_BILLS_Get_By_Filter_GROUP and the customer and debtor reports bind @PP_ID as
            ' Int.
            AddParameter("@PP_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DOCUMENT_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))
            ' The filter's IS_GROUP_BY flag is what switches grouping through @GROUP_GR.
            AddParameter("@GROUP_GR", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.IS_GROUP_BY))
            AddParameter("@ART_GROUP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@ART_GROUP_MAIN_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            AddParameter("@RACUNI_R1", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.RACUNI_R1))
            ' Filter property names and parameter names differ from here on: CompanyID_DOBAVLJAC,
            ' MJESTO_TROSKA_ID and CompanyID_Uvoznik feed @COMPANY_ID_DOBAVLJAC, @MT_ID and
            ' @ART_UVOZNIK_ID.
            AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            AddParameter("@MT_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@ART_UVOZNIK_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID_Uvoznik))
            AddParameter("@PAYMENT_TYPE_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))

            ' The procedure runs only here, after every parameter is bound, and its result set
            ' fills oData.
            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            ' The rethrow keeps only the message and the original inner exception, so the caller
            ' loses the caught exception's own type and stack trace and sees a plain Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Runs IZV_FIN_IOS for one payment type and date range, narrowed by the OIB string from the
    ''' filter.
    ''' </summary>
    Public Function IZV_FIN_IOS(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_IOS"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@PAY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            ' OIB is the only text parameter here, bound as NVarChar of size 50 after CheckString.
            AddParameter("@OIB", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.OIB))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes a single DateTime rather than a filter and reports on that one day.
    ''' </summary>
    Public Function IZV_NACINIPLACANJA_FISK(datDAY As DateTime) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_NACINIPLACANJA_FISK"
            Command = Nothing
            InitializeCommand()
            ' A single day is a small query, so the limit is 10 seconds. This is the shortest
            ' timeout in the class, and the report fails if the procedure runs longer.
            Command.CommandTimeout = 10

            AddParameter("@DATE_DAY", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(datDAY))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function IZV_UTRSCI_TOTAL_PERIOD(datDAY_START As DateTime, datDAY_STOP As DateTime) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_UTRSCI_TOTAL_PERIOD"
            Command = Nothing
            InitializeCommand()
            ' The period between the two dates can span many days, so this report gets the same
            ' 600 seconds as the other long period reports.
            Command.CommandTimeout = 600

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(datDAY_START))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(datDAY_STOP))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' No timeout is set, so this report runs with whatever timeout InitializeCommand leaves on the
    ''' command.
    ''' </summary>
    Public Function IZV_IRA_BILLS_Get_By_Filter_GROUP(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_IRA_BILLS_Get_By_Filter_GROUP"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            ' @PP_ID and @NU_ID are Int here, not the BigInt used for @PP_ID in IZV_RUC_ARTIKLI.
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function IZV_FIN_KARTICA_KUPCA(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_KARTICA_KUPCA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@PAY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@OIB", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.OIB))
            ' INDEX is bound raw, without a Check helper, so whatever the filter holds reaches the
            ' procedure unchanged.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The method name and the procedure name differ: the procedure called is
    ''' IZV_REKAKLULACIJA_MP_RACUNA_Get_By_Filter.
    ''' </summary>
    Public Function IZV_REKAKLULACIJA_RACUNA_Get_By_Filter(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_REKAKLULACIJA_MP_RACUNA_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@PP_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DOCUMENT_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            ' @USR_ID is always bound as 0 here, so oFilter.KorisnikID has no effect on this
            ' report.
            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(0))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.GROUP_ID))
            ' GROUP_ID and GROUP_ID_NO are bound side by side, so callers can set both.
            AddParameter("@GROUP_ID_NO", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.GROUP_ID_NO))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.SKLADISTE_ID))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Fills a DataTable from EXPORT_BILL_By_Filter. Unlike the article report, it has no device
    ''' parameter and no timeout override.
    ''' </summary>
    Public Function EXPORT_BILL_By_Filter(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "EXPORT_BILL_By_Filter"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PP_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@DOCUMENT_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))
            ' As in IZV_FIN_KARTICA_KUPCA, INDEX goes through without a Check helper.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs IZV_FIN_KUPCI with only a date range and location, under the default timeout left by
    ''' InitializeCommand.
    ''' </summary>
    Public Function IZV_FIN_KUPCI(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_KUPCI"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reuses the filter's two dates for two separate cut-off dates rather than a start and end
    ''' range.
    ''' </summary>
    Public Function IZV_FIN_OTVORENI_RACUNI_ZADUZENJA(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_OTVORENI_RACUNI_ZADUZENJA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            ' DateFrom feeds @DATE_PAYD_TO and DateTo feeds @DATE_INDEX_TO, so a caller filling
            ' them as a range passes the wrong meaning to each.
            AddParameter("@DATE_PAYD_TO", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_INDEX_TO", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@BL_PAY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))

            ' DATE_INDEX is bound raw as Int with size 50, with no Check helper applied.
            AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes a FIN_Bill rather than a filter, so the query is driven by one bill's company and
    ''' document date.
    ''' </summary>
    Public Function IZV_FIN_OTVORENI_IZNOS(oBill As FIN_Bill) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_OTVORENI_IZNOS"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@COMPANY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oBill.COMPANY_ID))
            ' The bill's DATE_DOCUMENT is the cut-off passed as @DATE_PAYD_TO.
            AddParameter("@DATE_PAYD_TO", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oBill.DATE_DOCUMENT))
            ' The bill's own ID goes to @WITHOUT_BILL_ID, which lets the procedure leave that bill
            ' out.
            AddParameter("@WITHOUT_BILL_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oBill.ID))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' IZV_FIN_DUZNICI and IZV_FIN_DUG_DOBAVLJACIMA bind identical parameters from the filter and
    ''' differ only in the procedure they call.
    ''' </summary>
    Public Function IZV_FIN_DUZNICI(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_DUZNICI"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            ' FindString is bound as NVarChar of size 50 after CheckString.
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            AddParameter("@BL_PAY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same parameter set as IZV_FIN_DUZNICI: date range, location, search text and payment type.
    ''' </summary>
    Public Function IZV_FIN_DUG_DOBAVLJACIMA(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim oData As New DataTable

            SQL = "IZV_FIN_DUG_DOBAVLJACIMA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            AddParameter("@BL_PAY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataSet instead of a DataTable, filled from IZV_FIN_OFFER_ARTICALS by group,
    ''' article, year, date range and the IS_RESERVED flag.
    ''' </summary>
    Public Function IZV_FIN_OFFER_ARTICALS(oFilter As DRATATO.BASE_FILTER) As DataSet
        Try
            Dim oData As New DataSet

            SQL = "IZV_FIN_OFFER_ARTICALS"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@GROUP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@ART_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@RESERVED", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.IS_RESERVED))

            ' The result is stored under the table name "ART", which callers must use to read it
            ' from the DataSet.
            FillDataSet(oData, "ART")

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataSet filtered by year and date range. The default timeout applies, since none
    ''' is set here.
    ''' </summary>
    Public Function IZV_FIN_IZVODI(oFilter As DRATATO.BASE_FILTER) As DataSet
        Try
            Dim oData As New DataSet

            SQL = "IZV_FIN_IZVODI"
            Command = Nothing
            InitializeCommand()

            AddParameter("@YEAR", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))

            ' This report also lands under the table name "ART", the same name
            ' IZV_FIN_OFFER_ARTICALS uses.
            FillDataSet(oData, "ART")

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class

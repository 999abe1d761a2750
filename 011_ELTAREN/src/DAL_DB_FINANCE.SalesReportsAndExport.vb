' Wraps a set of report and export stored procedures behind methods that each take a BASE_FILTER
' and return a DataTable or a DataSet. Every method follows one sequence on the inherited SQL and
' Command members: clear Command, put the procedure name in SQL, call InitializeCommand,
' optionally raise CommandTimeout, bind filter fields as typed parameters, then fill a new table
' or set and return it. Most filter values pass through mod_Global.CheckInteger, CheckDate or
' CheckGUID before binding; the raw INDEX and PLACANJE_INDEX values are the exceptions. SQL and
' Command live on the instance and each call overwrites them, so every method rebuilds its command
' from the start. Any failure reaches the caller as a plain Exception built from the caught
' message and inner exception.
Imports DRATATO

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Binds the widest filter in this file, thirteen parameters covering groups, year, dates,
    ''' article, company, contact, payment type, document, location, device and importer, and
    ''' returns the result as a DataSet rather than a DataTable.
    ''' </summary>
    Public Function IZV_FIN_BILL_ARTICALS(ByVal oFilter As BASE_FILTER) As DataSet
        Try
            Dim ds As New DataSet
            SQL = "IZV_FIN_BILL_ARTICALS"
            ' Command is cleared before InitializeCommand so this call does not start from the
            ' command, and its parameters, left by the previous method run on this instance.
            Command = Nothing
            InitializeCommand()

            AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            ' CompanyID is bound as BigInt although its value comes from CheckInteger, the same
            ' pairing used for @PP_ID and @ART_UVOZNIK_ID below.
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            ' ContactID is the only GUID filter in the file, checked with CheckGUID and given size
            ' 50 instead of the 25 used everywhere else.
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oFilter.ContactID))

            AddParameter("@PAY_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@DOKUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))

            AddParameter("@PP_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            ' The importer company is a separate filter field from CompanyID, so both @COMPANY_ID
            ' and @ART_UVOZNIK_ID are sent on every call.
            AddParameter("@ART_UVOZNIK_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_Uvoznik))
            ' The set is filled under the label "ART", which IZV_FIN_PRODAJA_UVOZNIK also uses, so
            ' callers of either method read the same label.
            FillDataSet(ds, "ART")

            Return ds
        Catch ex As Exception
            ' Callers get a plain Exception carrying the message and the caught exception's own
            ' InnerException, not the caught exception itself, so a catch for a specific type such
            ' as SqlException will not match it.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends a subset of the IZV_FIN_BILL_ARTICALS filter: groups, dates, article, location and
    ''' device, with no year, company, contact, payment or document.
    ''' </summary>
    Public Function IZV_FIN_PRODAJA_UVOZNIK(ByVal oFilter As BASE_FILTER) As DataSet
        Try
            Dim ds As New DataSet
            SQL = "IZV_FIN_PRODAJA_UVOZNIK"
            Command = Nothing
            InitializeCommand()

            AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))

            AddParameter("@PP_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            FillDataSet(ds, "ART")

            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Binds ten parameters and fills a single DataTable; the parameter list matches
    ''' IZV_REKAKLULACIJA_POPUSTA_Get_By_FilterGroupByDate line for line, so a change to one usually
    ''' belongs in both.
    ''' </summary>
    Public Function IZV_REKAKLULACIJA_POPUSTA_Get_By_Filter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "IZV_REKAKLULACIJA_POPUSTA_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            ' The timeout is raised to 600 seconds and can only be set after InitializeCommand,
            ' since Command was set to Nothing just before and would throw here otherwise.
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DOCUMENT_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' INDEX is passed as it stands without CheckInteger, unlike the other integer filters,
            ' so whatever the filter holds goes straight to @INDEX.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            ' Both skip flags are Bit parameters fed from CheckInteger on the filter fields.
            AddParameter("@SKIP_KOM_ART", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.ARTIKL_IS_KOMISIJA))
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.IS_TRANSAKCIJSKI))
            FillDataTable(dt)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Needs only a storage location (SKLADISTE_ID) and a date range, and still runs with the long
    ''' 600-second timeout.
    ''' </summary>
    Public Function MP_IZV_PROMJENA_CIJENA(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "MP_IZV_PROMJENA_CIJENA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@SKL_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataTable(dt)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function IZV_REKAKLULACIJA_POPUSTA_Get_By_FilterGroupByDate(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "IZV_REKAKLULACIJA_POPUSTA_Get_By_FilterGroupByDate"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DOCUMENT_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@SKIP_KOM_ART", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.ARTIKL_IS_KOMISIJA))
            AddParameter("@SKIP_TRANSAKCIJSKI", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.IS_TRANSAKCIJSKI))
            FillDataTable(dt)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The procedure name starts with FIN_IZV_ while the method name starts with IZV_FIN_, so a
    ''' search for the method name will not find the procedure in the database.
    ''' </summary>
    Public Function IZV_FIN_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "FIN_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            ' @PP_ID is declared Int here and in the two period reports below, while the methods
            ' above declare it BigInt.
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@MT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            FillDataTable(dt)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Adds a time-of-day window: TimeFrom and TimeTo go through CheckDate and are bound as
    ''' DateTime next to the date range.
    ''' </summary>
    Public Function IZV_FIN_PRODAJE_GRUPNI_PERIOD(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "FIN_IZV_PRODAJE_GRUPNI_PERIOD"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@TIME_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.TimeFrom))
            AddParameter("@TIME_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.TimeTo))
            AddParameter("@MT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            ' The filter's INDEX field is sent as @DAY and goes through CheckInteger here, unlike
            ' the raw INDEX sent as @INDEX above.
            AddParameter("@DAY", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.INDEX))
            FillDataTable(dt)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function IZV_FIN_PRODAJE_GRUPNI_PERIOD_MJESEC(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "FIN_IZV_PRODAJE_GRUPNI_PERIOD_MJESEC"
            Command = Nothing
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@TIME_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.TimeFrom))
            AddParameter("@TIME_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.TimeTo))
            AddParameter("@MT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            FillDataTable(dt)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Selects by date range plus BILL_ID and keeps the timeout set by InitializeCommand, because
    ''' CommandTimeout is not raised.
    ''' </summary>
    Public Function FIN_BILLS_GetUplatnicaData(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_BILLS_GetUplatnicaData"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@BL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.BILL_ID))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same shape as FIN_BILLS_GetUplatnicaData, keyed on SO_ID instead of BILL_ID.
    ''' </summary>
    Public Function FIN_SELLERORDER_GetUplatnicaData(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_SELLERORDER_GetUplatnicaData"
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@SO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SO_ID))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Filters by date range only; the procedure carries an XX_ prefix that the method name leaves
    ''' out.
    ''' </summary>
    Public Function EXPORT_GET_COMPANIES_WITHOUT_COUNTRY(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "XX_EXPORT_GET_COMPANIES_WITHOUT_COUNTRY"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataSet filled under the label "EXP" from a date range alone.
    ''' </summary>
    Public Function EXPORT_GET_DATA(ByVal oFilter As BASE_FILTER) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "EXPORT_GET_DATA"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataSet(ds, "EXP")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function EXPORT_DO_SPEC(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "XX_EXPORT_DO_SPEC"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            ' When IS_PLACANJE is True, PLACANJE_INDEX is sent as it stands; when it is False, a
            ' PLACANJE_INDEX of 3 is ignored and CheckInteger(0) is sent instead.
            If oFilter.IS_PLACANJE = True Then
                AddParameter("@PAY_INDEX", SqlDbType.Int, 25, oFilter.PLACANJE_INDEX)
            Else
                AddParameter("@PAY_INDEX", SqlDbType.Int, 25, mod_Global.CheckInteger(0))
            End If

            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EXPORT_DO_SPEC_ULAZNI(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "XX_EXPORT_DO_SPEC_ULAZNI"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same two date parameters and 600-second timeout as EXPORT_DO_SPEC_ULAZNI, against a
    ''' different XX_ procedure.
    ''' </summary>
    Public Function EXPORT_ULAZNI_SYNESIS(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "XX_EXPORT_ULAZNI_SYNESIS"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class

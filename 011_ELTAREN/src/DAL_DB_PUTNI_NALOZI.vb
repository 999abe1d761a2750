' Wraps SQL Server stored procedures, one public method per procedure, for PN records and four
' groups tied to them: the PNP settings, PNA rows, PNT rows and REL rows. Every call goes through
' the DAL_Common base. Each method builds a command, adds named parameters, then runs it through
' ExecuteStoredProcedure, ExecuteScalar, FillDataTable or FillDataSet from the base. PNA and PNT
' rows carry a PN_ID that points at a PN record, and their GetByPN_ID methods take that same key.
' Any error is rethrown as a plain Exception.
Imports System.Data.SqlClient

''' <summary>
''' Every method clears Command, sets SQL and rebuilds the parameters on this one instance. An
''' instance therefore serves one call at a time, and calls from several threads on the same
''' instance would overwrite each other's command.
''' </summary>
Public Class DAL_DB_PUTNI_NALOZI

    Inherits DAL_Common

    ''' <summary>
    ''' The connection string is passed to DAL_Common unchanged; this class declares no fields, so
    ''' it keeps no copy and does no setup of its own.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Only forwards to the base Dispose; this class declares no fields of its own to release.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' No key is passed, so which settings rows change is decided by the procedure alone. The
    ''' procedure's result is returned as Integer.
    ''' </summary>
    Public Function PN_PUTNINALOGPOSTAVKE_Update(oPN As PN_PutniNalogPostavke) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGPOSTAVKE_Update"
            ' Every method keeps this order: Command cleared, SQL set, InitializeCommand called,
            ' and only then the AddParameter calls and the execute or fill call.
            Me.InitializeCommand()
            ' Only COMPANY_ID and TROSAK_TERETI pass through Check helpers; the other settings
            ' go in raw.
            Me.AddParameter("@PNP_DRZ_ID", SqlDbType.Int, 50, oPN.DRZAVA_ID)
            Me.AddParameter("@PNP_KN_KM", SqlDbType.Decimal, 50, oPN.KN_KM)
            Me.AddParameter("@PNP_IZVJESTAJ_DANA", SqlDbType.Int, 50, oPN.IZVJESTAJ_DANA)
            ' @PNP_DNEVNICA_HALF reads oPN.DNEVNICE_HALF, a property spelled differently from the
            ' parameter, while @PNP_DNEVNICA_FOOL reads DNEVNICA_FOOL, and @PNP_DRZ_ID reads
            ' DRZAVA_ID; check the property names before renaming anything here.
            Me.AddParameter("@PNP_DNEVNICA_HALF", SqlDbType.Int, 50, oPN.DNEVNICE_HALF)
            Me.AddParameter("@PNP_DNEVNICA_FOOL", SqlDbType.Int, 50, oPN.DNEVNICA_FOOL)
            Me.AddParameter("@PNP_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oPN.COMPANY_ID))
            Me.AddParameter("@PNP_COMPANY_MULTI", SqlDbType.Bit, 50, oPN.COMPANY_MULTI)
            Me.AddParameter("@PNP_TROSAK_TERETI", SqlDbType.NVarChar, 50, CheckString(oPN.TROSAK_TERETI))
            Me.AddParameter("@PNP_ISPIS_NAPOMENA", SqlDbType.Bit, 50, oPN.ISPIS_NAPOMENA)
            ' Returns the value ExecuteStoredProcedure gives back; the other Update methods in
            ' this class are Subs that call it and discard that value.
            Return Me.ExecuteStoredProcedure()
        Catch ex As Exception
            ' Callers get a new plain Exception that carries the original message and inner
            ' exception. The original exception's type and stack trace are not passed on, so a
            ' SqlException cannot be caught by type above this layer. Every method here wraps
            ' errors the same way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The DataTable is created before the Try, so a successful call never returns Nothing, even
    ''' when the procedure yields no rows; a failure throws instead of returning a partly filled
    ''' table.
    ''' </summary>
    Public Function PN_PUTNINALOGPOSTAVKE_GET() As DataTable
        Dim result = New DataTable
        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGPOSTAVKE_GET"
            Me.InitializeCommand()
            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return result
    End Function


    Public Function PN_PUTNINALOG_Insert(oPN As PN_PutniNalog) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOG_Insert"
            Me.InitializeCommand()
            ' G_Korisnik_Logged must be set before this call. The creator is always the
            ' logged-in user and never a value taken from oPN.
            Me.AddParameter("@PN_KOR_ID_CREATED", SqlDbType.Int, 50, G_Korisnik_Logged.ID)
            Me.AddParameter("@PN_STATUS_ID", SqlDbType.Int, 50, CheckInteger(0))
            ' TIP_ID is passed as it is, while COMPANY_ID on the next line goes through
            ' CheckInteger, so the two handle an unset value differently.
            Me.AddParameter("@PN_TIP_ID", SqlDbType.Int, 50, oPN.TIP_ID)
            Me.AddParameter("@PN_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oPN.COMPANY_ID))
            Me.AddParameter("@PN_KONTAKT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oPN.CONTACT_ID))
            ' SQL Server datetime starts in 1753, so Date.MinValue can only reach the database
            ' in whatever form CheckDate gives it. A new order always starts with this
            ' processing date and status 0.
            Me.AddParameter("@PN_DATUM_OBRADE", SqlDbType.DateTime, 50, CheckDate(Date.MinValue))
            ' Now is the local time of the machine running this code at the moment of the
            ' call, not a server timestamp.
            Me.AddParameter("@PN_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(Now))
            ' Property and parameter names differ here: DATE_PUTNI_NALOG feeds @PN_DATE_START,
            ' VOZILO_ID feeds @PN_RESOURCE_ID, CONTACT_ID feeds @PN_KONTAKT_ID above, and ZADATAK
            ' feeds @PN_OPIS below.
            Me.AddParameter("@PN_DATE_START", SqlDbType.DateTime, 50, CheckDate(oPN.DATE_PUTNI_NALOG))
            Me.AddParameter("@PN_RESOURCE_ID", SqlDbType.Int, 50, CheckInteger(oPN.VOZILO_ID))

            ' DURATION and DNEVNICA go in without a Check helper, unlike the IDs, dates and
            ' strings around them. A missing value reaches AddParameter as it is.
            Me.AddParameter("@PN_DURATION", SqlDbType.Decimal, 50, oPN.DURATION)
            Me.AddParameter("@PN_DNEVNICA", SqlDbType.Decimal, 50, oPN.DNEVNICA)
            ' OPIS, IZVJESTAJ and DESCRIPTION are given size 1000, ODREDISTE 100 and TROSAK_TERETI
            ' 50; what happens to longer text depends on AddParameter and the procedure, not on
            ' this method.
            Me.AddParameter("@PN_OPIS", SqlDbType.NVarChar, 1000, CheckString(oPN.ZADATAK))
            Me.AddParameter("@PN_IZVJESTAJ", SqlDbType.NVarChar, 1000, CheckString(oPN.IZVJESTAJ))
            Me.AddParameter("@PN_TROSAK_TERETI", SqlDbType.NVarChar, 50, CheckString(oPN.TROSAK_TERETI))
            Me.AddParameter("@PN_ODREDISTE", SqlDbType.NVarChar, 100, CheckString(oPN.ODREDISTE))
            ' The duration text is always sent empty, on both insert and update.
            Me.AddParameter("@PN_DURATION_STRING", SqlDbType.NVarChar, 50, CheckString(""))
            Me.AddParameter("@PN_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oPN.PN_DESCRIPTION))
            Me.AddParameter("@PN_DATE_ISPLATA", SqlDbType.DateTime, 50, CheckDate(oPN.PN_DATE_ISPLATA))

            ' Returns the single value the procedure selects, converted to Integer.
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub PN_PUTNINALOG_Update(oPN As PN_PutniNalog)

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOG_Update"
            Me.InitializeCommand()
            ' @PN_ID goes through CheckInteger here, while PN_PUTNINALOG_GetByID and
            ' PN_PUTNINALOG_Delete pass their iID raw.
            Me.AddParameter("@PN_ID", SqlDbType.Int, 50, CheckInteger(oPN.ID))
            ' Update sends the current user, status 0, Date.MinValue and Now exactly as Insert
            ' does. Whether these replace the stored creator, status and dates is decided by
            ' the procedure.
            Me.AddParameter("@PN_KOR_ID_CREATED", SqlDbType.Int, 50, G_Korisnik_Logged.ID)
            Me.AddParameter("@PN_STATUS_ID", SqlDbType.Int, 50, CheckInteger(0))
            Me.AddParameter("@PN_TIP_ID", SqlDbType.Int, 50, oPN.TIP_ID)
            Me.AddParameter("@PN_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oPN.COMPANY_ID))
            Me.AddParameter("@PN_KONTAKT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oPN.CONTACT_ID))
            Me.AddParameter("@PN_DATUM_OBRADE", SqlDbType.DateTime, 50, CheckDate(Date.MinValue))
            Me.AddParameter("@PN_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(Now))
            Me.AddParameter("@PN_DATE_START", SqlDbType.DateTime, 50, CheckDate(oPN.DATE_PUTNI_NALOG))
            Me.AddParameter("@PN_RESOURCE_ID", SqlDbType.Int, 50, CheckInteger(oPN.VOZILO_ID))

            Me.AddParameter("@PN_DURATION", SqlDbType.Decimal, 50, oPN.DURATION)
            Me.AddParameter("@PN_DNEVNICA", SqlDbType.Decimal, 50, oPN.DNEVNICA)
            Me.AddParameter("@PN_OPIS", SqlDbType.NVarChar, 1000, CheckString(oPN.ZADATAK))
            Me.AddParameter("@PN_IZVJESTAJ", SqlDbType.NVarChar, 1000, CheckString(oPN.IZVJESTAJ))
            Me.AddParameter("@PN_TROSAK_TERETI", SqlDbType.NVarChar, 50, CheckString(oPN.TROSAK_TERETI))
            Me.AddParameter("@PN_ODREDISTE", SqlDbType.NVarChar, 100, CheckString(oPN.ODREDISTE))
            Me.AddParameter("@PN_DURATION_STRING", SqlDbType.NVarChar, 50, CheckString(""))
            Me.AddParameter("@PN_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oPN.PN_DESCRIPTION))
            Me.AddParameter("@PN_DATE_ISPLATA", SqlDbType.DateTime, 50, CheckDate(oPN.PN_DATE_ISPLATA))

            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Sends only the ID and the IZVJESTAJ text, so a caller can save that one field without
    ''' resending the eighteen values that PN_PUTNINALOG_Update needs, including the user, status
    ''' and dates it always overwrites in its parameters.
    ''' </summary>
    Public Sub PN_PUTNINALOG_UpdateIzvjestaj(oPN As PN_PutniNalog)

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOG_UpdateIzvjestaj"
            Me.InitializeCommand()
            Me.AddParameter("@PN_ID", SqlDbType.Int, 50, CheckInteger(oPN.ID))
            Me.AddParameter("@PN_IZVJESTAJ", SqlDbType.NVarChar, 1000, CheckString(oPN.IZVJESTAJ))
            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Looks up one PN record by iID, passed without CheckInteger. The DataSet is created before
    ''' the Try, so success never returns Nothing.
    ''' </summary>
    Public Function PN_PUTNINALOG_GetByID(iID As Integer) As DataSet
        Dim result = New DataSet

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOG_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@PN_ID", SqlDbType.Int, 15, iID)
            ' The result table is named "PN" here and in every other GetByID and GetByPN_ID
            ' method, including the ones for advances and expenses. Callers read it as
            ' Tables("PN").
            Me.FillDataSet(result, "PN")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' LOCO VOZNJE GET BY FILTER
    ''' </summary>
    Public Function PN_LOCOVOZNJE_Get_By_Filter(oFilter As PN_BASE_FILTER) As DataTable
        Dim result = New DataTable

        Try
            Me.Command = Nothing
            Me.SQL = "PN_LOCOVOZNJE_Get_By_Filter"
            Me.InitializeCommand()
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            ' COMPANY_ID goes in raw while the other filter values pass through Check helpers.
            ' INDEX is always 0.
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, oFilter.CompanyID)
            ' DateFrom and DateTo are sent as two separate bounds; whether either end is
            ' inclusive, and how an unset date from CheckDate is read, is decided by the
            ' procedure.
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, CheckInteger(0))
            Me.AddParameter("@TIP", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))
            ' Only this method, its _Ispis twin and PN_PUTNINALOG_Get_By_Filter send @TIP and
            ' @VOZILO_ID; the PNA and PNT filter methods stop after @INDEX.
            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' LOCO VOZNJE GET BY FILTER ISPIS (za ispis na print preview)
    ''' </summary>
    Public Function PN_LOCOVOZNJE_Get_By_Filter_Ispis(oFilter As PN_BASE_FILTER) As DataTable
        ' Same parameters as PN_LOCOVOZNJE_Get_By_Filter; only the procedure name differs.
        Dim result = New DataTable

        Try
            Me.Command = Nothing
            Me.SQL = "PN_LOCOVOZNJE_Get_By_Filter_Ispis"
            Me.InitializeCommand()
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, oFilter.CompanyID)
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, CheckInteger(0))
            Me.AddParameter("@TIP", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))
            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Sends the same eight parameters as the two trip filter methods above. A change to the
    ''' filter has to be made in all three.
    ''' </summary>
    Public Function PN_PUTNINALOG_Get_By_Filter(oFilter As PN_BASE_FILTER) As DataTable
        Dim result = New DataTable

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOG_Get_By_Filter"
            Me.InitializeCommand()
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, oFilter.CompanyID)
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, CheckInteger(0))
            Me.AddParameter("@TIP", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))
            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function


    Public Function PN_PUTNINALOG_Delete(iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOG_Delete"
            Me.InitializeCommand()
            ' The size argument is 35 here and in the other Delete methods and DUPLICATE, except
            ' PN_RELACIJE_Delete, which uses 15.
            Me.AddParameter("@PN_ID", SqlDbType.Int, 35, iID)
            ' Returns the procedure's scalar as Integer; the other Delete methods discard it.
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Links the new PNA row to its parent through PN_ID, the same key
    ''' PN_PUTNINALOGAKONTACIJE_GetByPN_ID later reads back. VALUTA_ID, IZNOS and TECAJ go in
    ''' without Check helpers.
    ''' </summary>
    Public Function PN_PUTNINALOGAKONTACIJE_Insert(oPN As PN_Akontacija) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGAKONTACIJE_Insert"
            Me.InitializeCommand()
            Me.AddParameter("@PNA_VALUTA_ID", SqlDbType.Int, 50, oPN.VALUTA_ID)
            Me.AddParameter("@PNA_IZNOS", SqlDbType.Decimal, 50, oPN.IZNOS)
            Me.AddParameter("@PNA_TECAJ", SqlDbType.Decimal, 1000, oPN.TECAJ)
            Me.AddParameter("@PNA_PN_ID", SqlDbType.Int, 1000, CheckInteger(oPN.PN_ID))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub PN_PUTNINALOGAKONTACIJE_Update(oPN As PN_Akontacija)

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGAKONTACIJE_Update"
            Me.InitializeCommand()
            ' The row is chosen by @PNA_ID, and @PNA_PN_ID is sent again, so the parent link is
            ' resent from oPN on every update; whether the procedure writes it is its own choice.
            Me.AddParameter("@PNA_ID", SqlDbType.Int, 50, CheckInteger(oPN.ID))
            Me.AddParameter("@PNA_VALUTA_ID", SqlDbType.Int, 50, oPN.VALUTA_ID)
            Me.AddParameter("@PNA_IZNOS", SqlDbType.Decimal, 50, oPN.IZNOS)
            Me.AddParameter("@PNA_TECAJ", SqlDbType.Decimal, 1000, oPN.TECAJ)
            ' Unlike Insert, PN_ID goes in here without CheckInteger.
            Me.AddParameter("@PNA_PN_ID", SqlDbType.Int, 1000, oPN.PN_ID)

            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Function PN_PUTNINALOGAKONTACIJE_GetByID(iID As Integer) As DataSet
        Dim result = New DataSet

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGAKONTACIJE_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@PNA_ID", SqlDbType.Int, 15, iID)
            Me.FillDataSet(result, "PN")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    Public Function PN_PUTNINALOGAKONTACIJE_GetByPN_ID(iID As Integer) As DataSet
        Dim result = New DataSet

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGAKONTACIJE_GetByPN_ID"
            Me.InitializeCommand()
            Me.AddParameter("@PN_ID", SqlDbType.Int, 15, iID)
            Me.FillDataSet(result, "PN")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Sends six of the eight filter values: oFilter.TIP_ID and VoziloID are not passed, so setting
    ''' them has no effect on this result.
    ''' </summary>
    Public Function PN_PUTNINALOGAKONTACIJE_Get_By_Filter(oFilter As PN_BASE_FILTER) As DataTable
        Dim result = New DataTable

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGAKONTACIJE_Get_By_Filter"
            Me.InitializeCommand()
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, oFilter.CompanyID)
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, CheckInteger(0))
            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' The scalar the procedure returns is discarded.
    ''' </summary>
    Public Sub PN_PUTNINALOGAKONTACIJE_Delete(iID As Integer)
        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGAKONTACIJE_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@PNA_ID", SqlDbType.Int, 35, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Every ID here, including TIP_ID, DRZAVA_ID and VALUTA_ID, goes through CheckInteger, while
    ''' the eight Decimal values go in raw. TOTAL_IZNOS is passed as oPN holds it; nothing here
    ''' derives it from IZNOS, TECAJ or the KM values.
    ''' </summary>
    Public Function PN_PUTNINALOGTROSKOVI_Insert(oPN As PN_Trosak) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_Insert"
            Me.InitializeCommand()
            Me.AddParameter("@PNT_PN_ID", SqlDbType.Int, 1000, CheckInteger(oPN.PN_ID))
            Me.AddParameter("@PNT_TIP_ID", SqlDbType.Int, 1000, CheckInteger(oPN.TIP_ID))
            Me.AddParameter("@PNT_DRZ_ID", SqlDbType.Int, 1000, CheckInteger(oPN.DRZAVA_ID))
            Me.AddParameter("@PNT_VAL_ID", SqlDbType.Int, 1000, CheckInteger(oPN.VALUTA_ID))
            ' If BR_SATI holds a fraction, CInt rounds half to even, so 6.5 becomes 6 and 7.5
            ' becomes 8. A value outside the Int32 range throws OverflowException, which the
            ' Catch below wraps like any other error.
            Me.AddParameter("@PNT_BR_SATI", SqlDbType.Int, 1000, CheckInteger(CInt(oPN.BR_SATI)))
            ' DateStart and DateStop map to @PNT_DATE_ULAZ and @PNT_DATE_IZLAZ; this code does not
            ' compare them, so their order is left to the caller or the procedure.
            Me.AddParameter("@PNT_DATE_ULAZ", SqlDbType.DateTime, 50, CheckDate(oPN.DateStart))
            Me.AddParameter("@PNT_DATE_IZLAZ", SqlDbType.DateTime, 50, CheckDate(oPN.DateStop))
            Me.AddParameter("@PNT_BR_DNEVNICA", SqlDbType.Decimal, 50, oPN.BR_DNEVNICA)
            Me.AddParameter("@PNT_KM_SAT_START", SqlDbType.Decimal, 50, oPN.KM_SAT_START)
            Me.AddParameter("@PNT_KM_SAT_STOP", SqlDbType.Decimal, 50, oPN.KM_SAT_STOP)
            Me.AddParameter("@PNT_KM_IZNOS", SqlDbType.Decimal, 50, oPN.KM_IZNOS)
            Me.AddParameter("@PNT_TOTAL_IZNOS", SqlDbType.Decimal, 50, oPN.TOTAL_IZNOS)
            Me.AddParameter("@PNT_TECAJ", SqlDbType.Decimal, 50, oPN.TECAJ)
            Me.AddParameter("@PNT_DNEVNICA", SqlDbType.Decimal, 50, oPN.DNEVNICA)
            Me.AddParameter("@PNT_IZNOS", SqlDbType.Decimal, 50, oPN.IZNOS)
            Me.AddParameter("@PNT_OPIS_TROSKA", SqlDbType.NVarChar, 100, CheckString(oPN.OPIS_TROSKA))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub PN_PUTNINALOGTROSKOVI_Update(oPN As PN_Trosak)

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_Update"
            Me.InitializeCommand()
            Me.AddParameter("@PNT_ID", SqlDbType.Int, 50, CheckInteger(oPN.ID))
            Me.AddParameter("@PNT_PN_ID", SqlDbType.Int, 1000, CheckInteger(oPN.PN_ID))
            Me.AddParameter("@PNT_TIP_ID", SqlDbType.Int, 1000, CheckInteger(oPN.TIP_ID))
            Me.AddParameter("@PNT_DRZ_ID", SqlDbType.Int, 1000, CheckInteger(oPN.DRZAVA_ID))
            Me.AddParameter("@PNT_VAL_ID", SqlDbType.Int, 1000, CheckInteger(oPN.VALUTA_ID))
            ' Same CInt rounding as in Insert: 6.5 hours is stored as 6 and 7.5 as 8.
            Me.AddParameter("@PNT_BR_SATI", SqlDbType.Int, 1000, CheckInteger(CInt(oPN.BR_SATI)))
            Me.AddParameter("@PNT_DATE_ULAZ", SqlDbType.DateTime, 50, CheckDate(oPN.DateStart))
            Me.AddParameter("@PNT_DATE_IZLAZ", SqlDbType.DateTime, 50, CheckDate(oPN.DateStop))
            Me.AddParameter("@PNT_BR_DNEVNICA", SqlDbType.Decimal, 50, oPN.BR_DNEVNICA)
            Me.AddParameter("@PNT_KM_SAT_START", SqlDbType.Decimal, 50, oPN.KM_SAT_START)
            Me.AddParameter("@PNT_KM_SAT_STOP", SqlDbType.Decimal, 50, oPN.KM_SAT_STOP)
            Me.AddParameter("@PNT_KM_IZNOS", SqlDbType.Decimal, 50, oPN.KM_IZNOS)
            Me.AddParameter("@PNT_TOTAL_IZNOS", SqlDbType.Decimal, 50, oPN.TOTAL_IZNOS)
            Me.AddParameter("@PNT_TECAJ", SqlDbType.Decimal, 50, oPN.TECAJ)
            Me.AddParameter("@PNT_DNEVNICA", SqlDbType.Decimal, 50, oPN.DNEVNICA)
            Me.AddParameter("@PNT_IZNOS", SqlDbType.Decimal, 50, oPN.IZNOS)
            Me.AddParameter("@PNT_OPIS_TROSKA", SqlDbType.NVarChar, 100, CheckString(oPN.OPIS_TROSKA))
            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Function PN_PUTNINALOGTROSKOVI_GetByID(iID As Integer) As DataSet
        Dim result = New DataSet

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@PNT_ID", SqlDbType.Int, 15, iID)
            Me.FillDataSet(result, "PN")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    Public Function PN_PUTNINALOGTROSKOVI_GetByPN_ID(iID As Integer) As DataSet
        Dim result = New DataSet

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_GetByPN_ID"
            Me.InitializeCommand()
            Me.AddParameter("@PN_ID", SqlDbType.Int, 15, iID)
            Me.FillDataSet(result, "PN")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    Public Function PN_PUTNINALOGTROSKOVI_Get_By_Filter(oFilter As PN_BASE_FILTER) As DataTable
        Dim result = New DataTable

        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_Get_By_Filter"
            Me.InitializeCommand()
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, oFilter.CompanyID)
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, CheckInteger(0))
            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' The scalar from the procedure is discarded, so the caller gets no count back; only an
    ''' exception signals a problem.
    ''' </summary>
    Public Sub PN_PUTNINALOGTROSKOVI_Delete(iID As Integer)
        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@PNT_ID", SqlDbType.Int, 35, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub PN_PUTNINALOGTROSKOVI_DUPLICATE(iPN_ID As Integer, iPN_ORGIN_ID As Integer, iTrosakTipID As Integer)
        Try
            Me.Command = Nothing
            Me.SQL = "PN_PUTNINALOGTROSKOVI_DUPLICATE"
            Me.InitializeCommand()
            Me.AddParameter("@PN_ID", SqlDbType.Int, 35, iPN_ID)
            Me.AddParameter("@PN_ID_ORGIN", SqlDbType.Int, 35, iPN_ORGIN_ID)
            Me.AddParameter("@PNT_TIP_ID", SqlDbType.Int, 35, iTrosakTipID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function PN_RELACIJE_GetAll() As DataTable
        Dim result As New DataTable
        Try
            ' SQL is set before Command is cleared, the reverse of every other method; both still
            ' happen before InitializeCommand. The unqualified SQL is the same inherited member as
            ' Me.SQL.
            SQL = "PN_RELACIJE_GetAll"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return result
    End Function

    Public Function PN_RELACIJE_Insert(ByVal oImput As PN_Relacija) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "PN_RELACIJE_Insert"
            Me.InitializeCommand()
            ' REL_NAZIV goes in raw and does not pass through CheckString like the other
            ' strings in this class.
            Me.AddParameter("@REL_NAZIV", SqlDbType.NVarChar, 100, oImput.RELACIJA)
            ' REL_KM is a Decimal with size argument 5, where the other Decimal parameters in this
            ' class use 50 or 1000; what that size does is up to AddParameter.
            Me.AddParameter("@REL_KM", SqlDbType.Decimal, 5, oImput.KM)
            ' Written without parentheses; in Visual Basic this still calls ExecuteScalar, just as
            ' the other methods do with ().
            Return Me.ExecuteScalar
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub PN_RELACIJE_Update(ByVal oImput As PN_Relacija)

        Try
            Me.Command = Nothing
            Me.SQL = "PN_RELACIJE_Update"
            Me.InitializeCommand()
            Me.AddParameter("@REL_NAZIV", SqlDbType.NVarChar, 100, oImput.RELACIJA)
            Me.AddParameter("@REL_KM", SqlDbType.Decimal, 5, oImput.KM)
            Me.AddParameter("@REL_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Returns a DataTable, while the other GetByID methods fill a DataSet table named "PN";
    ''' callers use the result directly, not through Tables("PN").
    ''' </summary>
    Public Function PN_RELACIJE_GetByID(iID As Integer) As DataTable
        Dim result = New DataTable

        Try
            Me.Command = Nothing
            Me.SQL = "PN_RELACIJE_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@REL_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(result)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return result
    End Function


    ''' <summary>
    ''' Uses size 15 for the ID, as the GetByID methods do, and drops the procedure's scalar like
    ''' the other void Delete methods.
    ''' </summary>
    Public Sub PN_RELACIJE_Delete(iID As Integer)
        Try
            Me.Command = Nothing
            Me.SQL = "PN_RELACIJE_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@REL_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

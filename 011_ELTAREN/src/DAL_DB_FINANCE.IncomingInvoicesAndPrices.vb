' Stores and reads incoming invoices, their article lines and price-list entries by calling stored
' procedures through the inherited command helpers. Every method follows the same sequence on
' shared inherited state: it clears Command, names the procedure in SQL, calls InitializeCommand,
' adds parameters with AddParameter and then executes or fills a DataSet or DataTable. Invoice
' headers and lines are linked through the header id, which each line sends as @URA_UR_ID.
' Price-list writes set the global G_ARTICAL_STANJE_CHANHED flag once the procedure returns. Any
' error is rethrown as a new exception with the original message and the original's inner
' exception.
Imports System.Data
Imports System.Data.SqlClient

Imports System.Web
Imports Newtonsoft
Imports Newtonsoft.Json
Imports DRATATO
Imports DRATATO.mod_Global
Imports System.Web.HttpUtility

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "ULAZNI RACUN"

    ''' <summary>
    ''' Sends one invoice header to FIN_ULAZNIRACUN_Insert and returns whatever ExecuteScalar
    ''' yields, converted to Integer.
    ''' </summary>
    Public Function ULAZNIRACUN_Insert(oImput As FIN_UlazniRacun) As Integer
        Try
            ' VB "And" evaluates both sides. A posting date in 2023 or later is refused while the
            ' base currency is HRK, and this happens before any command is built. For example,
            ' DATE_KNJIZENJA 2023-01-05 with base currency HRK throws; the same date with another
            ' base currency continues.
            If oImput.DATE_KNJIZENJA.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu HRK!")
            End If
            SQL = "FIN_ULAZNIRACUN_Insert"
            ' Command is shared inherited state, so it is cleared here before InitializeCommand
            ' builds the command for the procedure named in SQL.
            Command = Nothing
            InitializeCommand()

            AddParameter("@UR_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))

            AddParameter("@UR_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))

            AddParameter("@UR_DESCRIPTION", SqlDbType.NVarChar, 1250, CheckString(oImput.DESCRIPTION))

            ' The creating user comes from the logged-in user G_Korisnik_Logged, not from the
            ' input object.
            AddParameter("@UR_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@UR_USR_ID_FACTURED", SqlDbType.Int, 35, CheckInteger(oImput.USR_ID_FACTURED))
            AddParameter("@UR_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@UR_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@UR_DATE_VALUTA", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_VALUTA))
            AddParameter("@UR_DATE_DELIVERED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DELIVERED))
            AddParameter("@UR_DATE_KNJIZENJA", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_KNJIZENJA))

            ' The payment type is passed through CheckInteger twice, with a CInt in between.
            AddParameter("@UR_NP_ID", SqlDbType.Int, 35, CheckInteger(CInt(CheckInteger(oImput.PAYMENT_TYPE_ID))))
            AddParameter("@UR_PARTNER_BROJ", SqlDbType.VarChar, 30, CheckString(oImput.PARTNER_BROJ))
            AddParameter("@UR_NAME", SqlDbType.VarChar, 70, CheckString(oImput.NAZIV))
            ' The storno reference is always sent as 0 from this method.
            AddParameter("@UR_ID_STORNED", SqlDbType.BigInt, 35, CheckInteger(0))
            AddParameter("@UR_BS_ID", SqlDbType.Int, 35, CheckInteger(oImput.BILL_VRSTA_ID))

            AddParameter("@UR_SDZ_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKL_DOC_ID))
            AddParameter("@UR_POZIV_NA_BROJ", SqlDbType.VarChar, 30, CheckString(oImput.POZIV_NA_BROJ))

            ' TOTAL_MPC_EUR is converted to its string form with CStr, although the parameter is
            ' declared Decimal.
            AddParameter("@UR_PRICE_EURO", SqlDbType.Decimal, 30, CheckString(CStr(oImput.TOTAL_MPC_EUR)))
            AddParameter("@UR_SN_ID", SqlDbType.Int, 35, CheckInteger(oImput.SN_ID))

            AddParameter("@UR_PROFITNI_CENTAR_ID", SqlDbType.Int, 35, CheckInteger(oImput.PROFITNI_CENTAR_ID))

            ' The scalar result is converted to Integer implicitly on assignment.
            Dim iId As Integer = ExecuteScalar()
            Return iId
        Catch ex As Exception
            ' The new exception keeps ex.Message and ex.InnerException but not ex itself, so the
            ' original stack trace is not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates the header identified by oImput.ID with the same field set as the insert, and runs
    ''' the same HRK posting-date check first.
    ''' </summary>
    Public Function ULAZNIRACUN_Update(oImput As FIN_UlazniRacun) As Integer
        Try
            If oImput.DATE_KNJIZENJA.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu HRK!")
            End If
            SQL = "FIN_ULAZNIRACUN_Update"
            Command = Nothing
            InitializeCommand()

            ' The id is passed as it stands, without CheckInteger, unlike the other integer
            ' fields.
            AddParameter("@UR_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@UR_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@UR_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))

            AddParameter("@UR_DESCRIPTION", SqlDbType.NVarChar, 1250, CheckString(oImput.DESCRIPTION))

            ' @UR_USR_ID_CREATED is sent again on update, again taken from the logged-in user.
            AddParameter("@UR_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@UR_USR_ID_FACTURED", SqlDbType.Int, 35, CheckInteger(oImput.USR_ID_FACTURED))
            AddParameter("@UR_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@UR_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@UR_DATE_VALUTA", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_VALUTA))
            AddParameter("@UR_DATE_DELIVERED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DELIVERED))
            AddParameter("@UR_DATE_KNJIZENJA", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_KNJIZENJA))

            AddParameter("@UR_NP_ID", SqlDbType.Int, 35, CheckInteger(CInt(CheckInteger(oImput.PAYMENT_TYPE_ID))))
            AddParameter("@UR_PARTNER_BROJ", SqlDbType.VarChar, 30, CheckString(oImput.PARTNER_BROJ))
            AddParameter("@UR_NAME", SqlDbType.VarChar, 70, CheckString(oImput.NAZIV))

            AddParameter("@UR_ID_STORNED", SqlDbType.BigInt, 35, CheckInteger(0))
            AddParameter("@UR_BS_ID", SqlDbType.Int, 35, CheckInteger(oImput.BILL_VRSTA_ID))
            AddParameter("@UR_POZIV_NA_BROJ", SqlDbType.VarChar, 30, CheckString(oImput.POZIV_NA_BROJ))

            AddParameter("@UR_PRICE_EURO", SqlDbType.Decimal, 30, CheckString(CStr(oImput.TOTAL_MPC_EUR)))
            AddParameter("@UR_SN_ID", SqlDbType.Int, 35, CheckInteger(oImput.SN_ID))

            AddParameter("@UR_PROFITNI_CENTAR_ID", SqlDbType.Int, 35, CheckInteger(oImput.PROFITNI_CENTAR_ID))
            AddParameter("@UR_SDZ_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKL_DOC_ID))

            ' The scalar result is discarded, so a call that does not throw always returns 1.
            ExecuteScalar()
            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one header by id into a new DataSet, filling its table under the name "ALL".
    ''' </summary>
    Public Function ULAZNIRACUN_GetByID(iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "FIN_ULAZNIRACUN_GetByID"
            InitializeCommand()
            AddParameter("@UR_ID", SqlDbType.Int, 15, iID)
            FillDataSet(ds, "ALL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes a header by id and returns the procedure's scalar result converted to Integer.
    ''' </summary>
    Public Function ULAZNIRACUN_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ULAZNIRACUN_Delete"
            InitializeCommand()
            AddParameter("@UR_ID", SqlDbType.Int, 15, iID)
            Dim iReturn As Integer = ExecuteScalar()

            Return iReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one article line. BILL_ID ties the line to its invoice header, so the header must
    ''' already exist to supply that id.
    ''' </summary>
    Public Function ULAZNIRACUN_ARTICALS_Insert(oImput As FIN_UlazniRacunArticalItem) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ULAZNIRACUNARTICALS_Insert"
            InitializeCommand()

            AddParameter("@URA_UR_ID", SqlDbType.Int, 50, CheckInteger(oImput.BILL_ID))
            AddParameter("@URA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@URA_STAVKA_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.STAVKA_OPIS))

            ' The decimal amounts (count, price, discount, tax adjustment, tax, line amount) are
            ' passed as they stand, without any Check* helper.
            AddParameter("@URA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@URA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)

            AddParameter("@URA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))

            AddParameter("@URA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)

            ' The @URA_TOP_ID value is fixed at 0 on every insert.
            AddParameter("@URA_TOP_ID", SqlDbType.Int, 50, CheckInteger(0))
            AddParameter("@URA_STAVKA_TAX_USKL", SqlDbType.Decimal, 50, oImput.TAX_USKLADJENJE)

            AddParameter("@URA_STAVKA_TAX", SqlDbType.Decimal, 50, oImput.STAVKA_TAX)
            AddParameter("@URA_STAVKA_VPC", SqlDbType.Decimal, 50, oImput.STAVKA_IZNOS)
            ' The unit field is always sent as an empty string and is not taken from the item.
            AddParameter("@URA_MJERA", SqlDbType.NVarChar, 50, CheckString(""))

            ' Two tax ids are sent: TAXES_ID for the line and TAXES_ID_ARTICAL for the article.
            AddParameter("@URA_ART_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID_ARTICAL))

            Dim iId As Integer = ExecuteScalar()
            Return iId
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub ULAZNIRACUNARTICALS_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_ULAZNIRACUNARTICALS_Delete"
            InitializeCommand()
            AddParameter("@URA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites an existing line identified by oImput.ID with the same field set as the insert. It
    ''' runs through ExecuteStoredProcedure and returns nothing.
    ''' </summary>
    Public Sub ULAZNIRACUN_ARTICALS_Update(oImput As FIN_UlazniRacunArticalItem)
        Try
            Command = Nothing
            SQL = "FIN_ULAZNIRACUNARTICALS_Update"
            InitializeCommand()

            AddParameter("@URA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@URA_UR_ID", SqlDbType.Int, 50, CheckInteger(oImput.BILL_ID))
            AddParameter("@URA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@URA_STAVKA_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.STAVKA_OPIS))

            AddParameter("@URA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@URA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)

            AddParameter("@URA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))

            AddParameter("@URA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)

            ' As on insert, @URA_TOP_ID and @URA_MJERA are fixed values here rather than item
            ' data.
            AddParameter("@URA_TOP_ID", SqlDbType.Int, 50, CheckInteger(0))
            AddParameter("@URA_STAVKA_TAX_USKL", SqlDbType.Decimal, 50, oImput.TAX_USKLADJENJE)

            AddParameter("@URA_STAVKA_TAX", SqlDbType.Decimal, 50, oImput.STAVKA_TAX)

            AddParameter("@URA_STAVKA_VPC", SqlDbType.Decimal, 50, oImput.STAVKA_IZNOS)

            AddParameter("@URA_MJERA", SqlDbType.NVarChar, 50, CheckString(""))
            AddParameter("@URA_ART_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID_ARTICAL))
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function ULAZNIRACUNARTICALS_GetBy_UR_ID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_ULAZNIRACUNARTICALS_GetBy_UR_ID"
            InitializeCommand()
            AddParameter("@UR_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ULAZNIRACUNARTICALS_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_ULAZNIRACUNARTICALS_GetByID"
            InitializeCommand()
            AddParameter("@URA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Report query that loads article lines for one company over a date range into a DataSet table
    ''' named "ART".
    ''' </summary>
    Public Function IZV_FIN_ULAZNI_RACUN_ARTICALS(oFilter As BASE_FILTER) As DataSet
        Try
            Dim ds As New DataSet
            SQL = "IZV_FIN_ULAZNI_RACUN_ARTICALS"
            Command = Nothing
            InitializeCommand()
            ' The timeout must be set after InitializeCommand, because Command was set to Nothing
            ' just above and reading it earlier would raise a null reference error. The value is
            ' 600 seconds.
            Command.CommandTimeout = 600

            ' CompanyID is sent as Int here, whereas the invoice procedures send the company id as
            ' BigInt.
            AddParameter("@COMPANY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))

            FillDataSet(ds, "ART")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "CJENICI"

    ''' <summary>
    ''' Inserts a price-list entry for a company, article and article group, and returns the scalar
    ''' result as Integer.
    ''' </summary>
    Public Function CJENICI_Insert(oImput As FIN_CjenikItem) As Integer
        Try
            Command = Nothing
            SQL = "FIN_CJENICI_Insert"
            InitializeCommand()

            AddParameter("@CJ_COMPANY_ID", SqlDbType.BigInt, 50, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@CJ_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID))
            AddParameter("@CJ_ART_GROUP_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_GROUP_ID))

            AddParameter("@CJ_DESC", SqlDbType.NVarChar, 50, CheckString(oImput.DESC))
            AddParameter("@CJ_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@CJ_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@CJ_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_CREATED))
            AddParameter("@CJ_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            ' TYPE_ID is sent only on insert; CJENICI_Update has no type parameter.
            AddParameter("@CJ_TYPE_ID", SqlDbType.Int, 50, CheckInteger(oImput.TYPE_ID))

            Dim iId As Integer = ExecuteScalar()
            ' The flag is set only after ExecuteScalar returns, so a failed insert leaves it
            ' unchanged.
            G_ARTICAL_STANJE_CHANHED = True
            Return iId
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates the price-list entry identified by oImput.ID. Its creation date and creating user
    ''' come from the item, not from the logged-in user.
    ''' </summary>
    Public Sub CJENICI_Update(oImput As FIN_CjenikItem)

        Try
            Command = Nothing
            SQL = "FIN_CJENICI_Update"
            InitializeCommand()
            AddParameter("@CJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@CJ_COMPANY_ID", SqlDbType.BigInt, 50, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@CJ_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID))
            AddParameter("@CJ_ART_GROUP_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_GROUP_ID))

            AddParameter("@CJ_DESC", SqlDbType.NVarChar, 50, CheckString(oImput.DESC))
            AddParameter("@CJ_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@CJ_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@CJ_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_CREATED))
            AddParameter("@CJ_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            ExecuteStoredProcedure()
            ' As on insert, the global flag is raised only after the procedure completes without
            ' error.
            G_ARTICAL_STANJE_CHANHED = True

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Reads one price-list entry by id. A read does not touch G_ARTICAL_STANJE_CHANHED.
    ''' </summary>
    Public Function CJENICI_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_CJENICI_GetByID"
            InitializeCommand()
            AddParameter("@CJ_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes a price-list entry by id. The scalar result is ignored, and the flag is raised once
    ''' the delete returns.
    ''' </summary>
    Public Sub CJENICI_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_CJENICI_Delete"
            InitializeCommand()
            AddParameter("@CJ_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
            G_ARTICAL_STANJE_CHANHED = True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class

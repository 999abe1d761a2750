' Wraps SQL stored procedures for warehouse documents, their items and their dependent costs. Each
' public method names a procedure, binds values from a filter, a document object or plain
' arguments as typed parameters, and then either fills a DataTable or DataSet or executes the
' procedure for a scalar. The methods share the inherited SQL and Command fields of one instance,
' so each call resets Command, sets SQL, calls InitializeCommand and then adds parameters, and the
' next call replaces that command. Saving a header runs the header procedure first and stores the
' returned id on the document. It then walks the document's item rows and cost rows and lets
' RM_DocumentStavka or RM_DocumentZavisniTrosak insert, update or delete each one. Every method
' except RM_SKL_DOK_ZAGLAVLJE_SET_EXPORTED rethrows a failure as a new Exception that keeps the
' original message and inner exception.
Imports DRATATO
''' <summary>
''' Data access for warehouse documents. All connection and command handling (SQL, Command,
''' InitializeCommand, AddParameter, the fill and execute helpers, and the Check converters) comes
''' from DAL_Common, and this class only decides which procedure runs with which parameters.
''' </summary>
Public Class DAL_DB_SKL_DOC
    Inherits DAL_Common

    ''' <summary>
    ''' The connection string is passed straight to DAL_Common, which owns the connection for the
    ''' life of this object.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads hides the base Dispose signature but only forwards to it, so disposing through
    ''' either type releases the same base resources.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#Region "SQL RM_"
#Region "RM_DNEVNIK_SKLADISTA_Get_By_Filter"
    ''' <summary>
    ''' Returns the warehouse journal rows for one company, warehouse, date range and user. Each
    ''' filter value goes through CheckInteger or CheckDate before binding, so unset filter fields
    ''' reach the procedure in whatever form those converters produce.
    ''' </summary>
    Public Function RM_DNEVNIK_SKLADISTA_Get_By_Filter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_DNEVNIK_SKLADISTA_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            ' The size argument of 25 on Int and DateTime parameters has no effect on fixed-size
            ' SQL types. It is kept only to fit the AddParameter signature.
            AddParameter("@COMPANY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            ' The new Exception keeps only ex.Message and ex.InnerException, so callers catching
            ' this see a plain Exception rather than the original exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region
#Region "RM_SKL_DOK_GetBy_FILTER"
    ''' <summary>
    ''' Looks up warehouse documents linked to a sales order, bill, service order or work order. All
    ''' four ids are always sent, and the procedure decides how zero or empty ones are matched.
    ''' </summary>
    Public Function RM_SKL_DOK_GetBy_FILTER(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_SKL_DOK_GetBy_FILTER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SO_ID))
            AddParameter("@BILL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.BILL_ID))
            AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@WO_ID", SqlDbType.Int, 25, CheckInteger(oFilter.WO_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "RM_GET_MEDJUSKLADISNICE_FOR_IMPORT"
    ''' <summary>
    ''' The procedure name differs from the method name: it runs RM_SKL_DOK_FOR_IMPORT and returns
    ''' the documents offered for import for one service order.
    ''' </summary>
    Public Function RM_GET_MEDJUSKLADISNICE_FOR_IMPORT(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_SKL_DOK_FOR_IMPORT"
            Command = Nothing
            InitializeCommand()
            ' Unlike the sibling methods, SERVISNI_NALOG_ID is bound raw without CheckInteger, so
            ' it reaches the parameter exactly as the filter holds it.
            AddParameter("@SN_ID", SqlDbType.Int, 25, oFilter.SERVISNI_NALOG_ID)
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_NEFAKTURIRANO_GetBy_SO_ID"
    ''' <summary>
    ''' Returns the not-yet-invoiced rows for one sales order. Only SO_ID is read from the filter,
    ''' and every other filter field is ignored.
    ''' </summary>
    Public Function RM_NEFAKTURIRANO_GetBy_SO_ID(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_NEFAKTURIRANO_GetBy_SO_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SO_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region
#Region "RM_SkladDoc_GetBy_SO_ID"
    ''' <summary>
    ''' Returns warehouse documents for one sales order. It has the same single-parameter shape as
    ''' the not-invoiced query but calls a different procedure.
    ''' </summary>
    Public Function RM_SkladDoc_GetBy_SO_ID(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_SkladDoc_GetBy_SO_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SO_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_SKL_DOK_UPDATE_OTPREMNICA_BY_BILL_ID"
    ''' <summary>
    ''' Despite the UPDATE in the procedure name, this fills and returns a DataTable, so any rows
    ''' the procedure selects after its update are handed back to the caller. It binds only SO_ID
    ''' even though the name mentions a bill id.
    ''' </summary>
    Public Function RM_SKL_DOK_UPDATE_OTPREMNICA_BY_BILL_ID(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_SKL_DOK_UPDATE_OTPREMNICA_BY_BILL_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SO_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_OTPREMLJENO_FACTURIRANO_GetBy_FILTER"
    ''' <summary>
    ''' Returns shipped and invoiced quantities filtered by sales order, bill and service order.
    ''' Like the other filter queries, it sends all three ids and leaves matching to the procedure.
    ''' </summary>
    Public Function RM_OTPREMLJENO_FACTURIRANO_GetBy_FILTER(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_OTPREMLJENO_FACTURIRANO_GetBy_FILTER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SO_ID))
            AddParameter("@BILL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.BILL_ID))
            AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_ArtikliDostupnost"
    Public Function RM_ArtikliDostupnost(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_ArtikliDostupnost"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@ARTIKAL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ARTIKL_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_ArtikliDostupnost_Rezervacije"
    ''' <summary>
    ''' Returns availability including reservations, with the same parameters as
    ''' RM_ArtikliDostupnost. Only the procedure name differs, so keep the two parameter lists in
    ''' step.
    ''' </summary>
    Public Function RM_ArtikliDostupnost_Rezervacije(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_ArtikliDostupnost_Rezervacije"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@ARTIKAL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ARTIKL_ID))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_SKL_DOK_ARTIKLI_GET_BY_EXTERNAL_DOC"
    ''' <summary>
    ''' Returns the document articles for an external document reference passed as a plain string
    ''' rather than a filter.
    ''' </summary>
    Public Function RM_SKL_DOK_ARTIKLI_GET_BY_EXTERNAL_DOC(ByVal sDOC As String) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_SKL_DOK_ARTIKLI_GET_BY_EXTERNAL_DOC"
            Command = Nothing
            InitializeCommand()
            ' The parameter is declared NVarChar of size 50, so a longer reference will not fit
            ' the declared size.
            AddParameter("@EXTERNAL_DOC", SqlDbType.NVarChar, 50, CheckString(sDOC))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_ArtikliDostupnost_Rezervacije_BY_SIFRA"
    ''' <summary>
    ''' The same reservation-aware availability query, keyed by article code (SIFRA, up to 50
    ''' characters) instead of article id.
    ''' </summary>
    Public Function RM_ArtikliDostupnost_Rezervacije_BY_SIFRA(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim tbl As New DataTable
            SQL = "RM_ArtikliDostupnost_Rezervacije_BY_SIFRA"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@SIFRA", SqlDbType.NVarChar, 50, CheckString(oFilter.SIFRA))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "FIN_PRODAJA_TOTAL"
    ''SKL_ID, ART_ID, DATE_TO
    Public Function FIN_PRODAJA_TOTAL(ByVal oFilter As BASE_FILTER) As DataTable
        ' Returns sales totals for a warehouse and article up to DateTo. Only DateTo is sent, with
        ' no start date, so the range is open at the start as far as this call is concerned.
        Try
            Dim tbl As New DataTable
            SQL = "FIN_PRODAJA_TOTAL"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SKL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            ' The article id is sent as text: CStr turns an ARTIKL_ID of 15 into "15" before
            ' CheckString. The procedure's @ART_ID is therefore NVarChar, not Int.
            AddParameter("@ART_ID", SqlDbType.NVarChar, 50, CheckString(CStr(oFilter.ARTIKL_ID)))

            AddParameter("@DATE_TO", SqlDbType.DateTime, 15, CheckDate(oFilter.DateTo))
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_SKL_DOK_INSERT"
    ''' <summary>
    ''' Saves a new document header and then its items and costs. It returns the new header id
    ''' produced by ExecuteScalar, and the id is also written back to oImput.DOC_ZAGLAVLJE_ID.
    ''' </summary>
    Public Function RM_SKL_DOK_ZAGLAVLJE_Insert(ByVal oImput As RM_Document) As Integer
        Try
            ' Ties the document year to the base currency. With base currency HRK, a document
            ' dated in a year above 2022 is rejected. With EUR, one dated before 2023 is rejected.
            ' Any other currency code passes both checks. Both checks use And, so both sides are
            ' always evaluated.
            If oImput.DATE_DOCUMENT.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu HRK!")
            End If
            If oImput.DATE_DOCUMENT.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu EUR!")
            End If

            SQL = "RM_SKL_DOK_ZAGLAVLJE_Insert"
            Command = Nothing
            InitializeCommand()
            ' The company id is declared BigInt but still passes through CheckInteger. The contact
            ' id is a GUID converted by CheckGUID.
            AddParameter("@SDZ_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@SDZ_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))

            AddParameter("@SDZ_SKL_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID))
            AddParameter("@SDZ_SKL_ID_2", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID_2))

            AddParameter("@SDZ_DOCUMENT_ID", SqlDbType.Int, 35, CheckInteger(oImput.DOCUMENT_ID))
            ' The creating user is always the logged-in user from G_Korisnik_Logged, not a value
            ' held on the document.
            AddParameter("@SDZ_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@SDZ_BILL_ID", SqlDbType.Int, 35, CheckInteger(oImput.BILL_ID))
            ' The URA id and, further down, the TEMELJNICA id are always sent as 0 from here, so
            ' these links are never set by this insert.
            AddParameter("@SDZ_URA_ID", SqlDbType.Int, 35, CheckInteger(0))

            AddParameter("@SDZ_WO_ID", SqlDbType.Int, 35, CheckInteger(oImput.WO_ID))
            AddParameter("@SDZ_SN_ID", SqlDbType.Int, 35, CheckInteger(oImput.SERVISNI_NALOG_ID))

            AddParameter("@SDZ_SO_ID", SqlDbType.Int, 35, CheckInteger(oImput.SO_ID))

            AddParameter("@SDZ_TEMELNJICA_ID", SqlDbType.Int, 35, CheckInteger(0))
            AddParameter("@SDZ_PC_ID", SqlDbType.Int, 35, CheckInteger(oImput.PROFITNI_CENTAR_ID))

            AddParameter("@SDZ_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oImput.DESCRIPTION))
            AddParameter("@SDZ_PARTNER_DOCUMENT_NAME", SqlDbType.VarChar, 50, CheckString(oImput.PARTNER_DOCUMENT_NAZIV))

            AddParameter("@SDZ_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@SDZ_DATE_DOCUMENT_PARTNER", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_PARTNER_DOCUMENT))
            AddParameter("@SDZ_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))

            AddParameter("@SDZ_STORN_DOCUMENT_ID", SqlDbType.Int, 35, CheckInteger(oImput.DOC_ZAGLAVLJE_STORNED_ID))

            ' PRICE and VALUTA_TECAJ are bound as Decimal without a Check converter, so their
            ' values go to the procedure as the document holds them.
            AddParameter("@SDZ_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@SDZ_INV_ID", SqlDbType.Int, 35, CheckInteger(oImput.INVENTURA_ID))


            AddParameter("@SDZ_VALUTA_TECAJ", SqlDbType.Decimal, 18, oImput.VALUTA_TECAJ)
            AddParameter("@SDZ_VALUTA_ID", SqlDbType.Int, 35, CheckInteger(oImput.VALUTA_ID))
            AddParameter("@SDZ_MT_ID", SqlDbType.Int, 35, CheckInteger(oImput.MJESTO_TROSKA_ID))
            ' IS_OTKUPNI_BLOK and IS_OTPREMNICA are bound directly as Bit flags.
            AddParameter("@SDZ_IS_OB", SqlDbType.Bit, 35, oImput.IS_OTKUPNI_BLOK)
            AddParameter("@SDZ_STROJ_ID", SqlDbType.Int, 35, CheckInteger(oImput.STROJ_ID))

            ' The logged-in user id is sent a second time as @USER_ID, which is separate from the
            ' created-by column.
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)

            AddParameter("@SDZ_IS_OTPREMNICA", SqlDbType.Bit, 15, oImput.IS_OTPREMNICA)

            AddParameter("@SDZ_DELIVERY_LOCATION", SqlDbType.NVarChar, 100, CheckString(oImput.DELIVERY_LOCATION))

            ' The header procedure must return the new header id as its scalar. Everything below
            ' depends on it.
            Dim iID As Integer
            iID = ExecuteScalar()
            ' The id must be on oImput before the child loops run. Each RM_DocumentStavka and
            ' RM_DocumentZavisniTrosak is built with oImput.DOC_ZAGLAVLJE_ID, so if the header
            ' returns 57, every new item and cost row is saved under header 57.
            oImput.DOC_ZAGLAVLJE_ID = iID
            ''INSERT STAVKE
            DOCUMENT_Stavke_InsertUpdateDelete(oImput)
            ' Costs are saved after items. A failure in either loop is rethrown from here, after
            ' the header has already been stored.
            DOCUMENT_Troskovi_InsertUpdateDelete(oImput)
            ' Returns the header id, not a row count or status.
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_SKL_DOK_UPDATE"
    ''' <summary>
    ''' Updates an existing header and then re-saves its changed items and costs. It applies the
    ''' same currency and year rules as the insert and always returns 1 when nothing throws.
    ''' </summary>
    Public Function RM_SKL_DOK_ZAGLAVLJE_Update(ByVal oImput As RM_Document) As Integer
        Try
            If oImput.DATE_DOCUMENT.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu HRK!")
            End If
            If oImput.DATE_DOCUMENT.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu EUR!")
            End If


            SQL = "RM_SKL_DOK_ZAGLAVLJE_Update"
            Command = Nothing
            InitializeCommand()
            ' The header id is bound raw from oImput.DOC_ZAGLAVLJE_ID, so the document must
            ' already carry the id of the header being updated.
            AddParameter("@SDZ_ID", SqlDbType.Int, 150, oImput.DOC_ZAGLAVLJE_ID)
            AddParameter("@SDZ_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@SDZ_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))

            AddParameter("@SDZ_SKL_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID))
            AddParameter("@SDZ_SKL_ID_2", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID_2))

            AddParameter("@SDZ_DOCUMENT_ID", SqlDbType.Int, 35, CheckInteger(oImput.DOCUMENT_ID))
            ' The update also sends the logged-in user as the created-by user, exactly as the
            ' insert does. Unlike the insert, it has no @SDZ_INV_ID parameter.
            AddParameter("@SDZ_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@SDZ_BILL_ID", SqlDbType.Int, 35, CheckInteger(oImput.BILL_ID))
            AddParameter("@SDZ_URA_ID", SqlDbType.Int, 35, CheckInteger(0))

            AddParameter("@SDZ_WO_ID", SqlDbType.Int, 35, CheckInteger(oImput.WO_ID))
            AddParameter("@SDZ_SN_ID", SqlDbType.Int, 35, CheckInteger(oImput.SERVISNI_NALOG_ID))

            AddParameter("@SDZ_SO_ID", SqlDbType.Int, 35, CheckInteger(oImput.SO_ID))

            AddParameter("@SDZ_TEMELNJICA_ID", SqlDbType.Int, 35, CheckInteger(0))
            AddParameter("@SDZ_PC_ID", SqlDbType.Int, 35, CheckInteger(oImput.PROFITNI_CENTAR_ID))

            AddParameter("@SDZ_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oImput.DESCRIPTION))
            AddParameter("@SDZ_PARTNER_DOCUMENT_NAME", SqlDbType.VarChar, 50, CheckString(oImput.PARTNER_DOCUMENT_NAZIV))

            AddParameter("@SDZ_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@SDZ_DATE_DOCUMENT_PARTNER", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_PARTNER_DOCUMENT))
            AddParameter("@SDZ_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))

            AddParameter("@SDZ_STORN_DOCUMENT_ID", SqlDbType.Int, 35, CheckInteger(oImput.DOC_ZAGLAVLJE_STORNED_ID))

            AddParameter("@SDZ_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)

            AddParameter("@SDZ_VALUTA_TECAJ", SqlDbType.Decimal, 18, oImput.VALUTA_TECAJ)
            AddParameter("@SDZ_VALUTA_ID", SqlDbType.Int, 35, CheckInteger(oImput.VALUTA_ID))
            AddParameter("@SDZ_MT_ID", SqlDbType.Int, 35, CheckInteger(oImput.MJESTO_TROSKA_ID))
            AddParameter("@SDZ_IS_OB", SqlDbType.Bit, 35, oImput.IS_OTKUPNI_BLOK)
            AddParameter("@SDZ_STROJ_ID", SqlDbType.Int, 35, CheckInteger(oImput.STROJ_ID))

            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)

            AddParameter("@SDZ_IS_OTPREMNICA", SqlDbType.Bit, 15, oImput.IS_OTPREMNICA)

            AddParameter("@SDZ_DELIVERY_LOCATION", SqlDbType.NVarChar, 100, CheckString(oImput.DELIVERY_LOCATION))

            ' The scalar result of the update procedure is discarded, and the item and cost loops
            ' run with the id already on oImput.
            ExecuteScalar()
            '' INSERT STAVKE
            DOCUMENT_Stavke_InsertUpdateDelete(oImput)
            DOCUMENT_Troskovi_InsertUpdateDelete(oImput)
            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "DOCUMENT_Stavke_InsertUpdateDelete"
    ''' <summary>
    ''' Pushes the changed rows of oImput.dtImputStavke to the database through RM_DocumentStavka.
    ''' It returns True once every row is handled, and any error is thrown rather than returned as
    ''' False.
    ''' </summary>
    Public Function DOCUMENT_Stavke_InsertUpdateDelete(ByVal oImput As RM_Document) As Boolean
        Dim bRet As Boolean = False
        Try
            Dim intRow As Integer
            Dim oStavka As RM_DocumentStavka


            ' dtImputStavke must not be Nothing here. Unlike the cost table, it is not checked
            ' before the loop.
            For intRow = 0 To oImput.dtImputStavke.Rows.Count - 1

                ' Rows with RowState Unchanged are skipped, so only added, modified or otherwise
                ' touched rows cost a database call. A table whose changes were already accepted
                ' saves nothing.
                If oImput.dtImputStavke.Rows(intRow).RowState = DataRowState.Unchanged Then
                    Continue For
                End If
                ' Each row is wrapped together with the current header id, so a row keeps whatever
                ' header it belongs to only through this argument.
                oStavka = New RM_DocumentStavka(oImput.dtImputStavke.Rows(intRow), oImput.DOC_ZAGLAVLJE_ID)
                ' A positive ID means the item already exists. It is then deleted when its DELETED
                ' flag is set and updated otherwise. ID 0 or below means a new row.
                If oStavka.ID > 0 Then
                    ' UPDATE ILI DELETE
                    If oStavka.DELETED Then
                        oStavka.Delete()
                    Else
                        oStavka.Update()
                    End If
                Else
                    ' INSERT
                    If oStavka.DELETED = False And oStavka.ARTIKAL_ID > 0 Then
                        ' A new row is inserted only when it is not flagged deleted and has an
                        ' article id above 0. A row added and then deleted before saving, or a
                        ' blank row with article 0, is dropped silently.
                        oStavka.Insert()
                    End If
                End If
            Next
            ' bRet becomes True only after the loop finishes, which means every changed row was
            ' processed.
            bRet = True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return bRet
    End Function
#End Region
#Region "RM_SKL_DOK_UPDATE - DOCUMENT_NAME_EXTERNAL"
    ''' <summary>
    ''' Sets a document's external name, locating the document by its label, business-premises code
    ''' and company OIB rather than by header id. All four values are NVarChar of up to 50
    ''' characters.
    ''' </summary>
    Public Function RM_SKL_DOK_ZAGLAVLJE_Update_DOCUMENT_NAME_EXTERNAL(ByVal SDZ_LABEL As String, ByVal PP_OZNAKA As String, ByVal COMPANY_OIB As String, ByVal SDZ_DOCUMENT_NAME_EXTERNAL As String) As Integer
        Try
            SQL = "RM_SKL_DOK_ZAGLAVLJE_Update_DOCUMENT_NAME_EXTERNAL"
            Command = Nothing
            InitializeCommand()
            '@SDZ_LABEL AND @PP_OZNAKA AND @COMPANY_OIB AND @SDZ_DOCUMENT_NAME_EXTERNAL
            AddParameter("@SDZ_LABEL", SqlDbType.NVarChar, 50, CheckString(SDZ_LABEL))
            AddParameter("@PP_OZNAKA", SqlDbType.NVarChar, 50, CheckString(PP_OZNAKA))
            AddParameter("@COMPANY_OIB", SqlDbType.NVarChar, 50, CheckString(COMPANY_OIB))

            AddParameter("@SDZ_DOCUMENT_NAME_EXTERNAL", SqlDbType.NVarChar, 50, CheckString(SDZ_DOCUMENT_NAME_EXTERNAL))

            ' The scalar result is ignored, and 1 is returned whenever the procedure runs without
            ' throwing, even if no document matched.
            ExecuteScalar()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_SKL_DOK_ZAGLAVLJE_SET_EXPORTED"
    ''' <summary>
    ''' Marks one header as exported. It returns 1 on success.
    ''' </summary>
    Public Function RM_SKL_DOK_ZAGLAVLJE_SET_EXPORTED(ByVal SDZ_ID As Integer) As Integer
        Try
            SQL = "RM_SKL_DOK_ZAGLAVLJE_SET_EXPORTED"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SDZ_ID", SqlDbType.Int, 50, CheckInteger(SDZ_ID))
            ExecuteScalar()

            ' The catch block below is empty, so on any exception the function falls through and
            ' returns the Integer default 0. Callers can only tell failure by the 0.
            Return 1
        Catch ex As Exception

        End Try
    End Function
#End Region
#Region "DOCUMENT_Troskovi_InsertUpdateDelete"

    ''' <summary>
    ''' Works like the item loop, for the dependent-cost rows in dtImputZavisniTroskovi. It returns
    ''' True once they are all handled.
    ''' </summary>
    Public Function DOCUMENT_Troskovi_InsertUpdateDelete(ByVal oImput As RM_Document) As Boolean
        Dim bRet As Boolean = False
        Try
            ' A Nothing cost table is allowed and simply means there are no costs to save. The
            ' method still returns True in that case.
            If oImput.dtImputZavisniTroskovi IsNot Nothing Then
                Dim intRow As Integer
                Dim oStavka As RM_DocumentZavisniTrosak


                For intRow = 0 To oImput.dtImputZavisniTroskovi.Rows.Count - 1

                    ' There is no RowState check here, so every cost row is sent on each save,
                    ' including unchanged ones. A row with a positive ID is updated again even
                    ' when nothing changed.
                    oStavka = New RM_DocumentZavisniTrosak(oImput.dtImputZavisniTroskovi.Rows(intRow), oImput.DOC_ZAGLAVLJE_ID)
                    If oStavka.ID > 0 Then
                        ' UPDATE ILI DELETE
                        If oStavka.DELETED Then
                            oStavka.Delete()
                        Else
                            oStavka.Update()
                        End If
                    Else
                        ' INSERT
                        If oStavka.DELETED = False Then
                            ' New cost rows are inserted whenever they are not flagged deleted.
                            ' There is no article or price check, unlike the article check on
                            ' items.
                            oStavka.Insert()
                        End If
                    End If
                Next
            End If
            bRet = True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return bRet
    End Function
#End Region
#Region "RM_SKL_DOK_VP_ZAGLAVLJE_GetByID"
    ''' <summary>
    ''' Loads a header by id into a DataSet rather than a DataTable, so all result sets the
    ''' procedure returns become tables in that set.
    ''' </summary>
    Public Function RM_SKL_DOK_ZAGLAVLJE_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "RM_SKL_DOK_ZAGLAVLJE_GetByID"
            InitializeCommand()
            AddParameter("@SDZ_ID", SqlDbType.Int, 15, iID)
            ' "ALL" is the table name passed to FillDataSet for the filled result.
            FillDataSet(ds, "ALL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_SKL_DOK_VP_ZAGLAVLJE_Delete"
    ''' <summary>
    ''' Deletes a header by id, recording the logged-in user. It returns whatever scalar the delete
    ''' procedure produces.
    ''' </summary>
    Public Function RM_SKL_DOK_ZAGLAVLJE_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "RM_SKL_DOK_ZAGLAVLJE_Delete"
            InitializeCommand()
            AddParameter("@SDZ_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            ' This call does not remove items or costs itself. Anything beyond the header is up to
            ' the procedure or to RM_DOK_STAVKA_DeleteByZaglavljeID.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "RM_IZDATNICE_UpdateTotal"
    ''' <summary>
    ''' Runs a parameterless procedure that recalculates totals. Any scalar it returns is discarded.
    ''' </summary>
    Public Sub IZDATNICE_UpdateTotal()
        Try
            Command = Nothing
            SQL = "RM_IZDATNICE_UpdateTotal"
            InitializeCommand()
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
#End Region
#Region "SQL RM_DOK_STAVKA"
#Region "RM_DOK_STAVKA_Insert"
    ''' <summary>
    ''' Inserts one document item and returns the new item id from ExecuteScalar. It takes the
    ''' header id from oImput.DOC_ZAGLAVLJE_ID, so the header must be saved first.
    ''' </summary>
    Public Function RM_DOK_STAVKA_Insert(ByVal oImput As RM_DocumentStavka) As Integer
        Try
            Command = Nothing
            SQL = "RM_DOK_STAVKA_Insert"
            InitializeCommand()
            ' Item ids go through CheckInteger, while all prices, quantities, discount and the
            ' other Decimal fields are bound as the item holds them.
            AddParameter("@SDS_SDZ_ID", SqlDbType.Int, 50, CheckInteger(oImput.DOC_ZAGLAVLJE_ID))
            AddParameter("@SDS_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@SDS_MAT_ID", SqlDbType.Int, 50, CheckInteger(oImput.MATERIAL_ID))
            AddParameter("@SDS_STAVKA_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.STAVKA_OPIS))
            AddParameter("@SDS_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SDS_PRICE_JED", SqlDbType.Decimal, 50, oImput.PRICE_JED)
            AddParameter("@SDS_PRICE_JED_ZAVISNI", SqlDbType.Decimal, 50, oImput.PRICE_JED_ZAVISNI)
            AddParameter("@SDS_PRICE_JED_TOTAL", SqlDbType.Decimal, 50, oImput.PRICE_JED_TOTAL)
            AddParameter("@SDS_PRICE_JED_PRODAJNI", SqlDbType.Decimal, 50, oImput.PRICE_JED_PRODAJNI)
            AddParameter("@SDS_PRICE_JED_PRODAJNI_MPC", SqlDbType.Decimal, 50, oImput.PRICE_JED_PRODAJNI_MPC)
            AddParameter("@SDS_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@SDS_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@SDS_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.MJERA))
            AddParameter("@SDS_PRICE_PAKIRANJE", SqlDbType.Decimal, 50, oImput.PRICE_PAKIRANJE)
            AddParameter("@SDS_PRICE_STAVKA_TOTAL", SqlDbType.Decimal, 50, oImput.PRICE_STAVKA_TOTAL)
            AddParameter("@SDS_PP", SqlDbType.Decimal, 50, oImput.PP)
            AddParameter("@SDS_PN", SqlDbType.Decimal, 50, oImput.POVRATNA_NAKNADA_JED)
            AddParameter("@SDS_PRICE_JED_VALUTA", SqlDbType.Decimal, 50, oImput.PRICE_JED_VALUTA)
            ' NORM_ID is sent only on insert and is bound without CheckInteger. The update
            ' procedure receives no norm id.
            AddParameter("@SDS_NORM_ID", SqlDbType.Int, 50, oImput.NORM_ID)
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            AddParameter("@SDS_ADDITIONA_DATA", SqlDbType.Decimal, 50, oImput.SDS_ADDITIONA_DATA)

            Dim iID As Integer
            iID = ExecuteScalar()
            ' Raises the shared G_ARTICAL_STANJE_CHANHED flag after a successful write, as the
            ' item update and delete also do. Code elsewhere reading that flag sees that article
            ' stock may have changed.
            G_ARTICAL_STANJE_CHANHED = True
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_STAVKA_Update"
    ''' <summary>
    ''' Updates one item with the same fields as the insert plus its own id and minus NORM_ID. The
    ''' shared stock-changed flag is set afterwards.
    ''' </summary>
    Public Function RM_DOK_STAVKA_Update(ByVal oImput As RM_DocumentStavka) As Integer
        Try
            Command = Nothing
            SQL = "RM_DOK_STAVKA_Update"
            InitializeCommand()
            AddParameter("@SDS_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SDS_SDZ_ID", SqlDbType.Int, 50, CheckInteger(oImput.DOC_ZAGLAVLJE_ID))
            AddParameter("@SDS_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@SDS_MAT_ID", SqlDbType.Int, 50, CheckInteger(oImput.MATERIAL_ID))
            AddParameter("@SDS_STAVKA_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.STAVKA_OPIS))
            AddParameter("@SDS_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SDS_PRICE_JED", SqlDbType.Decimal, 50, oImput.PRICE_JED)
            AddParameter("@SDS_PRICE_JED_ZAVISNI", SqlDbType.Decimal, 50, oImput.PRICE_JED_ZAVISNI)
            AddParameter("@SDS_PRICE_JED_TOTAL", SqlDbType.Decimal, 50, oImput.PRICE_JED_TOTAL)
            AddParameter("@SDS_PRICE_JED_PRODAJNI", SqlDbType.Decimal, 50, oImput.PRICE_JED_PRODAJNI)
            AddParameter("@SDS_PRICE_JED_PRODAJNI_MPC", SqlDbType.Decimal, 50, oImput.PRICE_JED_PRODAJNI_MPC)
            AddParameter("@SDS_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@SDS_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@SDS_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.MJERA))
            AddParameter("@SDS_PRICE_PAKIRANJE", SqlDbType.Decimal, 50, oImput.PRICE_PAKIRANJE)
            AddParameter("@SDS_PRICE_STAVKA_TOTAL", SqlDbType.Decimal, 50, oImput.PRICE_STAVKA_TOTAL)
            AddParameter("@SDS_PP", SqlDbType.Decimal, 50, oImput.PP)
            AddParameter("@SDS_PN", SqlDbType.Decimal, 50, oImput.POVRATNA_NAKNADA_JED)
            AddParameter("@SDS_PRICE_JED_VALUTA", SqlDbType.Decimal, 50, oImput.PRICE_JED_VALUTA)
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            AddParameter("@SDS_ADDITIONA_DATA", SqlDbType.Decimal, 50, oImput.SDS_ADDITIONA_DATA)

            Dim iID As Integer
            ' This runs through ExecuteStoredProcedure rather than ExecuteScalar, so the returned
            ' Integer is that helper's result and not necessarily the item id.
            iID = ExecuteStoredProcedure()
            G_ARTICAL_STANJE_CHANHED = True
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_STAVKA_GetByID"
    ''' <summary>
    ''' Returns the single item row for an item id as a DataTable.
    ''' </summary>
    Public Function RM_DOK_STAVKA_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim tbl As New DataTable
            SQL = "RM_DOK_STAVKA_GetByID"
            InitializeCommand()
            AddParameter("@SDS_ID", SqlDbType.Int, 15, iID)
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_STAVKA_Delete"
    ''' <summary>
    ''' Deletes one item, passing the logged-in user, and sets the shared stock-changed flag only if
    ''' the procedure call succeeds.
    ''' </summary>
    Public Sub RM_DOK_STAVKA_Delete(ByVal iID As Integer)
        Try
            Command = Nothing

            SQL = "RM_DOK_STAVKA_Delete"
            InitializeCommand()

            AddParameter("@SDS_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)

            ExecuteScalar()
            ' The flag is set after ExecuteScalar, so a failed delete leaves it untouched.
            G_ARTICAL_STANJE_CHANHED = True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
#Region "RM_DOK_STAVKA_DeleteByZaglavljeID"
    ''' <summary>
    ''' Deletes all items of one header in a single call. Unlike the single-item delete, it sends no
    ''' user id and does not set G_ARTICAL_STANJE_CHANHED.
    ''' </summary>
    Public Sub RM_DOK_STAVKA_DeleteByZaglavljeID(ByVal iID As Integer)
        Try
            Command = Nothing

            SQL = "RM_DOK_STAVKA_DeleteByZaglavljeID"
            InitializeCommand()
            AddParameter("@SDZ_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
#End Region

#Region "SQL RM_TROSKOVI"
#Region "RM_DOK_ZAVISNI_TROSAK_Insert"
    ''' <summary>
    ''' Inserts one dependent cost for a header and returns its new id from ExecuteScalar.
    ''' </summary>
    Public Function RM_DOK_ZAVISNI_TROSAK_Insert(ByVal oImput As RM_DocumentZavisniTrosak) As Integer
        Try
            Command = Nothing
            SQL = "RM_DOK_ZAVISNI_TROSAK_Insert"
            InitializeCommand()

            AddParameter("@SDZ_SDZ_ID", SqlDbType.Int, 50, CheckInteger(oImput.DOC_ZAGLAVLJE_ID))
            ' The cost type id @SDZ_ZTV_ID is always 0 here and in the update, so no cost type is
            ' set from this class.
            AddParameter("@SDZ_ZTV_ID", SqlDbType.Int, 50, CheckInteger(0))
            AddParameter("@SDZ_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.STAVKA_OPIS))
            AddParameter("@SDZ_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SDZ_PART_OF_BILL", SqlDbType.Bit, 50, oImput.SDZ_PART_OF_BILL)
            Dim iID As Integer
            iID = ExecuteScalar()
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_ZAVISNI_TROSAK_Update"
    ''' <summary>
    ''' Updates one dependent cost by its id with the same fields as the insert.
    ''' </summary>
    Public Function RM_DOK_ZAVISNI_TROSAK_Update(ByVal oImput As RM_DocumentZavisniTrosak) As Integer
        Try
            Command = Nothing
            SQL = "RM_DOK_ZAVISNI_TROSAK_Update"
            InitializeCommand()

            AddParameter("@SDZ_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SDZ_SDZ_ID", SqlDbType.Int, 50, CheckInteger(oImput.DOC_ZAGLAVLJE_ID))
            AddParameter("@SDZ_ZTV_ID", SqlDbType.Int, 50, CheckInteger(0))
            AddParameter("@SDZ_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.STAVKA_OPIS))
            AddParameter("@SDZ_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SDZ_PART_OF_BILL", SqlDbType.Bit, 50, oImput.SDZ_PART_OF_BILL)

            Dim iID As Integer
            ' As with the item update, the returned value comes from ExecuteStoredProcedure.
            iID = ExecuteStoredProcedure()
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_ZAVISNI_TROSAK_GetByID"
    ''' <summary>
    ''' Returns one dependent cost row by its id.
    ''' </summary>
    Public Function RM_DOK_ZAVISNI_TROSAK_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim tbl As New DataTable
            SQL = "RM_DOK_ZAVISNI_TROSAK_GetByID"
            InitializeCommand()
            AddParameter("@SDZ_ID", SqlDbType.Int, 15, iID)
            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_ZAVISNI_TROSAK_Delete"
    ''' <summary>
    ''' Deletes one dependent cost by id and returns the procedure's scalar. No user id is sent.
    ''' </summary>
    Public Function RM_DOK_ZAVISNI_TROSAK_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing

            SQL = "RM_DOK_ZAVISNI_TROSAK_Delete"
            InitializeCommand()

            AddParameter("@SDZ_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "RM_DOK_ZAVISNI_TROSAK_GetByZaglavljeID"
    ''' <summary>
    ''' Despite the GetBy name, this returns a single Integer from ExecuteScalar for a header id,
    ''' not the cost rows.
    ''' </summary>
    Public Function RM_DOK_ZAVISNI_TROSAK_GetByZaglavljeID(ByVal iID As Integer) As Integer
        Try
            Command = Nothing

            SQL = "RM_DOK_ZAVISNI_TROSAK_GetByZaglavljeID"
            InitializeCommand()
            AddParameter("@SDZ_ID", SqlDbType.Int, 15, iID)
            ' The scalar comes back as an Object and is converted implicitly to Integer, so a
            ' non-numeric result throws and is rethrown below.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#End Region


#Region "XX_EXPORT_GET_IZDATNICE "
    ''' <summary>
    ''' Returns the issue documents for export that match FindString, restricted to one
    ''' business-premises code taken from the global premises settings.
    ''' </summary>
    Public Function XX_EXPORT_GET_IZDATNICE(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim tbl As New DataTable
            SQL = "XX_EXPORT_GET_IZDATNICE"
            InitializeCommand()
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            ' The premises code is chosen in order: the VP premises code when it is not empty,
            ' otherwise the MP one, otherwise an empty string. With VP "" and MP "P2", "P2" is
            ' sent.
            If G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora <> "" Then
                AddParameter("@PP_OZNAKA", SqlDbType.NVarChar, 50, CheckString(G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora))

            ElseIf G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora <> "" Then
                AddParameter("@PP_OZNAKA", SqlDbType.NVarChar, 50, CheckString(G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora))

            Else
                ' With neither code set, an empty string is sent rather than a null, and the
                ' procedure decides what an empty code matches.
                AddParameter("@PP_OZNAKA", SqlDbType.NVarChar, 50, "")
            End If

            FillDataTable(tbl)
            Return tbl
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class

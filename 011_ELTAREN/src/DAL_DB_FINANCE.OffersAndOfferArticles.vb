' Saves and reads offers and their article lines, with each method running one stored procedure
' through members inherited from DAL_Common. Every method follows the same sequence: clear
' Command, set SQL to the procedure name, call InitializeCommand, add the named parameters, then
' run ExecuteScalar, ExecuteStoredProcedure, FillDataTable or FillDataSet. OFFER_Insert and
' OFFER_Update save the offer header first. They then walk the offer's dtImput table, turning each
' row into a FIN_OfferArticalItem bound to the offer ID and inserting, updating or deleting it.
' Command and SQL are shared members of the instance, so calls on one instance must not run at the
' same time.
Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common


#Region "OFFERS..."

    ''' <summary>
    ''' Creates the offer header, then syncs its article rows, and returns the new offer ID that the
    ''' insert procedure hands back as a scalar.
    ''' </summary>
    Public Function OFFER_Insert(ByVal oImput As FIN_Offer) As Integer
        Try
            SQL = "FIN_OFFERS_Insert"
            ' Command is cleared before InitializeCommand, so each call starts from a freshly
            ' initialised command rather than one still holding the previous call's parameters.
            Command = Nothing
            InitializeCommand()

            AddParameter("@OFF_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@OFF_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@OFF_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAME))
            AddParameter("@OFF_DESCRIPTION", SqlDbType.NVarChar, 1250, CheckString(oImput.DESCRIPTION))
            AddParameter("@OFF_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(oImput.USR_ID_CREATED))
            ' A new offer is always stored with status 0, whatever status the FIN_Offer object
            ' holds.
            AddParameter("@OFF_STATUS_ID", SqlDbType.Int, 35, CheckInteger(0))
            ' The decimal amounts are passed as they are, without a Check wrapper, so whatever
            ' value the object holds goes straight to the procedure.
            AddParameter("@OFF_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@OFF_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            AddParameter("@OFF_AVANS", SqlDbType.Decimal, 18, oImput.AVANS)
            AddParameter("@OFF_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@OFF_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@OFF_DATE_VALID", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_VALID))
            AddParameter("@OFF_SN_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.SERVICE_NALOG_ID))
            AddParameter("@OFF_SKL_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID))
            AddParameter("@OFF_IS_RESERVED", SqlDbType.Bit, 35, oImput.IS_RESERVED)
            AddParameter("@OFF_PP_PERCENTAGE", SqlDbType.Decimal, 18, oImput.PP_PERCENTAGE)
            AddParameter("@OFF_PP_OSNOVICA", SqlDbType.Decimal, 18, oImput.PP_OSNOVICA)
            AddParameter("@OFF_PP_IZNOS", SqlDbType.Decimal, 18, oImput.PP_IZNOS)
            AddParameter("@OFF_TYPE_ID", SqlDbType.Int, 18, oImput.MV_TYPE_ID)
            AddParameter("@OFF_NOTE_ID", SqlDbType.UniqueIdentifier, 18, oImput.UPIT_ID)
            AddParameter("@OFF_DESC_NO_PRINT", SqlDbType.NVarChar, 1000, CheckString(oImput.DESCRIPTION_INTERN))
            AddParameter("@OFF_MPC_TOTAL", SqlDbType.Decimal, 18, oImput.MPC_TOTAL)

            ' The scalar result is taken as the new offer's ID and converted to Integer.
            Dim iID As Integer = ExecuteScalar()
            ' The new ID must be written back before the loop, because every item row is built
            ' with oImput.ID as its offer ID; without this, new lines would carry the offer's old
            ' ID value.
            oImput.ID = iID
            'update stavke...
            Dim i As Integer
            ' Each row follows these rules: a row with an ID above 0 already exists and is deleted
            ' if flagged DELETED, otherwise updated. A row without an ID is inserted only when it
            ' is not flagged and has an article. An empty table means only the header is saved.
            For i = 0 To oImput.dtImput.Rows.Count - 1
                Dim oRow As New FIN_OfferArticalItem(oImput.dtImput.Rows(i), oImput.ID)
                If oRow.ID > 0 Then
                    If oRow.DELETED Then
                        oRow.Delete()
                    Else
                        oRow.Update()
                    End If
                Else
                    ' Both conditions are evaluated here. For example, a row with ID 0 and
                    ' ArticleID 12 is inserted, but it is skipped if it is flagged DELETED or if
                    ' ArticleID is 0, such as a blank grid line.
                    If Not oRow.DELETED And oRow.ArticleID > 0 Then oRow.Insert()
                End If
            Next
            Return iID
        Catch ex As Exception
            ' Any failure, whether from the header save or from any item row, surfaces as a plain
            ' Exception with the original message. Rows processed before the failure are not
            ' undone here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the offer header identified by oImput.ID and then syncs its article rows using the
    ''' same rules as OFFER_Insert. It returns 1 once every row has been processed.
    ''' </summary>
    Public Function OFFER_Update(ByVal oImput As FIN_Offer) As Integer
        Try
            SQL = "FIN_OFFERS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@OFF_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@OFF_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@OFF_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@OFF_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAME))
            AddParameter("@OFF_DESCRIPTION", SqlDbType.NVarChar, 1250, CheckString(oImput.DESCRIPTION))
            ' The creator parameter is filled from the logged-in user in G_Korisnik_Logged, not
            ' from the offer's USR_ID_CREATED field as in OFFER_Insert.
            AddParameter("@OFF_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            ' As on insert, the status sent is always 0.
            AddParameter("@OFF_STATUS_ID", SqlDbType.Int, 35, CheckInteger(0))
            AddParameter("@OFF_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@OFF_AVANS", SqlDbType.Decimal, 18, oImput.AVANS)
            AddParameter("@OFF_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            AddParameter("@OFF_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@OFF_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@OFF_DATE_VALID", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_VALID))
            AddParameter("@OFF_SN_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.SERVICE_NALOG_ID))
            AddParameter("@OFF_SKL_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID))
            AddParameter("@OFF_IS_RESERVED", SqlDbType.Bit, 35, oImput.IS_RESERVED)
            AddParameter("@OFF_PP_PERCENTAGE", SqlDbType.Decimal, 18, oImput.PP_PERCENTAGE)
            AddParameter("@OFF_PP_OSNOVICA", SqlDbType.Decimal, 18, oImput.PP_OSNOVICA)
            AddParameter("@OFF_PP_IZNOS", SqlDbType.Decimal, 18, oImput.PP_IZNOS)
            AddParameter("@OFF_TYPE_ID", SqlDbType.Int, 18, oImput.MV_TYPE_ID)
            AddParameter("@OFF_NOTE_ID", SqlDbType.UniqueIdentifier, 18, oImput.UPIT_ID)
            AddParameter("@OFF_DESC_NO_PRINT", SqlDbType.NVarChar, 1000, CheckString(oImput.DESCRIPTION_INTERN))
            AddParameter("@OFF_MPC_TOTAL", SqlDbType.Decimal, 18, oImput.MPC_TOTAL)

            ' The procedure's scalar result is discarded; the offer ID already exists in
            ' oImput.ID.
            ExecuteScalar()
            'update stavke...
            Dim i As Integer
            For i = 0 To oImput.dtImput.Rows.Count - 1
                Dim oRow As New FIN_OfferArticalItem(oImput.dtImput.Rows(i), oImput.ID)
                If oRow.ID > 0 Then
                    If oRow.DELETED Then
                        oRow.Delete()
                    Else
                        oRow.Update()
                    End If
                Else
                    If Not oRow.DELETED And oRow.ArticleID > 0 Then oRow.Insert()
                End If
            Next
            ' The fixed 1 only signals that the header and all rows went through, since any
            ' failure throws before this point.
            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one offer by ID into a new DataSet, so every result set the procedure returns is
    ''' available to the caller.
    ''' </summary>
    Public Function OFFER_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "FIN_OFFERS_GetByID"
            InitializeCommand()
            AddParameter("@OFF_ID", SqlDbType.Int, 15, iID)
            FillDataSet(ds, "ALL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one offer by ID through a separate procedure, using the same single-parameter,
    ''' fill-a-DataSet pattern as OFFER_GetByID.
    ''' </summary>
    Public Function EXTERNAL_PRODUX_GET_OFFER(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "EXTERNAL_PRODUX_GET_OFFER"
            InitializeCommand()
            AddParameter("@OFF_ID", SqlDbType.Int, 15, iID)
            FillDataSet(ds, "ALL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes the offer with the given ID and passes back the procedure's scalar result as an
    ''' Integer.
    ''' </summary>
    Public Function OFFER_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing

            SQL = "FIN_OFFERS_Delete"
            InitializeCommand()
            AddParameter("@OFF_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function OFFER_PRINT_GetByCONTRACTID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet

            SQL = "FIN_OFFER_PRINT_GetByCONTRACTID"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataSet(ds, "ALL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Flips the reservation state of an offer and records the logged-in user as the one who made
    ''' the change.
    ''' </summary>
    Public Function FIN_OFFERS_Reserve(ByVal oImput As FIN_Offer) As Integer

        Try
            Command = Nothing

            SQL = "FIN_OFFERS_Reserve"
            InitializeCommand()
            AddParameter("@OFF_ID", SqlDbType.Int, 15, oImput.ID)
            ' The negation makes this a toggle. An offer whose IS_RESERVED is True is sent as
            ' False, and False becomes True, so the object must hold the current state before the
            ' call.
            AddParameter("@RESERVED", SqlDbType.Bit, 15, Not oImput.IS_RESERVED)
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "OFFER_ARTICAL ITEMS..."

    ''' <summary>
    ''' Inserts one article line for an offer and returns the procedure's scalar result as an
    ''' Integer. Integer IDs go through CheckInteger and text through CheckString, while decimal
    ''' amounts go through unchanged.
    ''' </summary>
    Public Function OFFERARTICAL_Insert(ByVal oImput As FIN_OfferArticalItem) As Integer

        Try
            Command = Nothing
            SQL = "FIN_OFFERARTICAL_Insert"
            InitializeCommand()
            AddParameter("@OA_OFF_ID", SqlDbType.Int, 50, CheckInteger(oImput.OFFER_ID))
            AddParameter("@OA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@OA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@OA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@OA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@OA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@OA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@OA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@OA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            ' The order label and unit of measure are sent as VarChar of size 10, unlike the
            ' NVarChar description fields.
            AddParameter("@OA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@OA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@OA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter("@OA_PN", SqlDbType.Decimal, 50, oImput.POVRATNA_NAKNADA_JED)
            AddParameter("@OA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@OA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
            AddParameter("@OA_PRICE_NABAVA", SqlDbType.Decimal, 50, oImput.PRICE_NABAVA)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Rewrites an existing article line identified by oImput.ID with the same field set as
    ''' OFFERARTICAL_Insert. Nothing is returned.
    ''' </summary>
    Public Sub OFFERARTICAL_Update(ByVal oImput As FIN_OfferArticalItem)

        Try
            Command = Nothing
            SQL = "FIN_OFFERARTICAL_Update"
            InitializeCommand()
            AddParameter("@OA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@OA_OFF_ID", SqlDbType.Int, 50, CheckInteger(oImput.OFFER_ID))
            AddParameter("@OA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@OA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@OA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@OA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@OA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@OA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@OA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@OA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@OA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@OA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@OA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter("@OA_PN", SqlDbType.Decimal, 50, oImput.POVRATNA_NAKNADA_JED)
            AddParameter("@OA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@OA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
            AddParameter("@OA_PRICE_NABAVA", SqlDbType.Decimal, 50, oImput.PRICE_NABAVA)

            ' This is the only write in the file run through ExecuteStoredProcedure; the other
            ' write methods use ExecuteScalar.
            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a single article line by its ID as a DataTable.
    ''' </summary>
    Public Function OFFERARTICAL_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_OFFERARTICAL_GetByID"
            InitializeCommand()
            AddParameter("@OA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Moves an article line within its offer, with bGoUp choosing the direction: True sends 1 and
    ''' False sends 0. The procedure's scalar result is returned as an Integer.
    ''' </summary>
    Public Function OFFERARTICAL_REORDER(ByVal iID As Integer, ByVal bGoUp As Boolean) As Integer
        Try
            Command = Nothing
            SQL = "FIN_OFFERARTICAL_REORDER"
            InitializeCommand()
            AddParameter("@OA_ID", SqlDbType.Int, 15, iID)
            AddParameter("@GO_UP", SqlDbType.Bit, 15, bGoUp)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists the article lines tied to a user for a given date, with the date passed through
    ''' CheckDate first.
    ''' </summary>
    Public Function OFFERARTICAL_GetUsersTasks(ByVal iUserID As Integer, ByVal datDate As DateTime) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_OFFERARTICAL_GetUsersTasks"
            InitializeCommand()
            AddParameter("@USR_ID", SqlDbType.Int, 15, iUserID)
            AddParameter("@DATE", SqlDbType.DateTime, 50, CheckDate(datDate))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one article line by ID. The scalar result of the delete procedure is ignored, so the
    ''' caller learns of a problem only if an exception is thrown.
    ''' </summary>
    Public Sub OFFERARTICAL_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_OFFERARTICAL_Delete"
            InitializeCommand()
            AddParameter("@OA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Filters article lines by user, company, offer and a date range taken from a BASE_FILTER,
    ''' returning the result in a DataSet.
    ''' </summary>
    Public Function OFFERARTICAL_GetByFilter(ByVal oFilter As DRATATO.BASE_FILTER) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet

            SQL = "FIN_OFFERARTICAL_GetByFilter"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@OFFER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.OFFER_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            FillDataSet(ds, "rs")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the article lines linked to the given task ID as a DataTable.
    ''' </summary>
    Public Function OFFERARTICAL_GetByTaskID(ByVal iID As Integer) As DataTable

        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_OFFERARTICAL_GetByTaskID"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 50, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns article lines for one user and one input date, with both values passed through the
    ''' Check helpers.
    ''' </summary>
    Public Function OFFERARTICAL_GetByUserDate(ByVal iID As Integer, ByVal datImput As DateTime) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_OFFERARTICAL_GetByUserDate"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(iID))
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, CheckDate(datImput))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "ARTIKLI GET NO FIS DATA..."

    ''' <summary>
    ''' Lists articles for a warehouse, a cut-off date and a tax ID, returned as a DataTable.
    ''' </summary>
    Public Function MP_NEUSKLADJENI_ARTIKLI(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable

        Try
            Dim dt As New DataTable
            SQL = "MP_NEUSKLADJENI_ARTIKLI"
            Command = Nothing
            InitializeCommand()
            ' The timeout can only be set after InitializeCommand, because Command was just
            ' cleared to Nothing. Ten times sixty gives 600 seconds, the SqlCommand timeout unit.
            Command.CommandTimeout = 10 * 60
            AddParameter("@SKL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_TO", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@TAX_ID", SqlDbType.Int, 25, CheckInteger(oFilter.TAX_ID))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function FIN_ARTIKLI_GET_NO_FIS_DATA(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable

        Try
            Dim dt As New DataTable
            SQL = "FIN_ARTIKLI_GET_NO_FIS_DATA"
            Command = Nothing
            InitializeCommand()
            ' Uses the same 600-second command timeout as MP_NEUSKLADJENI_ARTIKLI, set after
            ' InitializeCommand for the same reason.
            Command.CommandTimeout = 10 * 60
            AddParameter("@AG_ID", SqlDbType.Int, 25, CheckInteger(oFilter.GROUP_ID))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


End Class

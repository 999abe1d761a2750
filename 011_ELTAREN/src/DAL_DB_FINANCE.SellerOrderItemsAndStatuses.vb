' Data-access methods for seller order line items, seller order statuses and financial
' transactions, each wrapping one stored procedure. Every method works through the Command and SQL
' fields inherited from DAL_Common in the same order: it clears Command, names the procedure in
' SQL, calls InitializeCommand, adds parameters, and then runs the procedure through
' ExecuteScalar, ExecuteStoredProcedure or FillDataTable. Command and SQL are instance fields
' shared by all methods, so calls on one instance must not overlap. Each call begins by discarding
' the previous command. Inserts return the scalar the procedure yields, and readers return a
' DataTable they create for that call.
Imports DRATATO.mod_Global
Imports Infragistics.Documents.Excel
Imports BarcodeLib
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "SELLER ORDER ARTIKALS"
    ''' <summary>
    ''' Binds each property of the line item to the insert procedure and returns its scalar
    ''' converted to Integer. IDs and texts pass through CheckInteger and CheckString first, while
    ''' COUNT, PRICE, DISCOUNT, MPC, MPC_RABAT and VPC_VALUTA are bound as they are.
    ''' </summary>
    Public Function SELLERORDERARTICAL_Insert(ByVal oImput As FIN_SellerOrderArticalItem) As Integer
        Try
            Command = Nothing
            SQL = "FIN_SELLERORDERARTICAL_Insert"
            InitializeCommand()
            AddParameter("@SOA_SO_ID", SqlDbType.Int, 50, CheckInteger(oImput.SELLER_ORDER_ID))
            AddParameter("@SOA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@SOA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@SOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SOA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SOA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@SOA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@SOA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@SOA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@SOA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@SOA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@SOA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            ' The picture bytes go through CheckImage and AddParameter_IMAGE as an Image-typed
            ' parameter with no size, unlike every other field here.
            AddParameter_IMAGE("@SOA_IMAGE", SqlDbType.Image, CheckImage(oImput.SOA_IMAGE_BYTE_ARR))
            AddParameter("@SOA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@SOA_MPC_RABAT", SqlDbType.Decimal, 50, oImput.MPC_RABAT)
            AddParameter("@SOA_VPC_VALUTA", SqlDbType.Decimal, 50, oImput.VPC_VALUTA)
            Return ExecuteScalar()
        Catch ex As Exception
            ' Rethrows a plain Exception built from the caught message and the caught exception's
            ' own inner exception, so callers receive Exception rather than the original type.
            ' Every method in this class handles errors the same way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub SELLERORDERARTICAL_Update(ByVal oImput As FIN_SellerOrderArticalItem)
        Try
            Command = Nothing
            SQL = "FIN_SELLERORDERARTICAL_Update"
            InitializeCommand()
            AddParameter("@SOA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SOA_SO_ID", SqlDbType.Int, 50, CheckInteger(oImput.SELLER_ORDER_ID))
            AddParameter("@SOA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@SOA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@SOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SOA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SOA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@SOA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@SOA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@SOA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@SOA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@SOA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@SOA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter_IMAGE("@SOA_IMAGE", SqlDbType.Image, CheckImage(oImput.SOA_IMAGE_BYTE_ARR))
            AddParameter("@SOA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@SOA_MPC_RABAT", SqlDbType.Decimal, 50, oImput.MPC_RABAT)
            AddParameter("@SOA_VPC_VALUTA", SqlDbType.Decimal, 50, oImput.VPC_VALUTA)
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function SELLERORDERARTICAL_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim datReturn As New DataTable
            SQL = "FIN_SELLERORDERARTICAL_GetByID"
            InitializeCommand()
            AddParameter("@SOA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function SELLERORDERARTICAL_GetByID_SN(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim datReturn As New DataTable
            SQL = "FIN_SELLERORDERARTICAL_GetByID_SN"
            InitializeCommand()
            AddParameter("@SOA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends the row ID and bGoUp as a bit and returns the procedure's scalar. This method itself
    ''' changes no ORDER values on any other row.
    ''' </summary>
    Public Function SELLERORDERARTICAL_REORDER(ByVal iID As Integer, ByVal bGoUp As Boolean) As Integer
        Try
            Command = Nothing
            SQL = "FIN_SELLERORDERARTICAL_REORDER"
            InitializeCommand()
            AddParameter("@SOA_ID", SqlDbType.Int, 15, iID)
            AddParameter("@GO_UP", SqlDbType.Bit, 15, bGoUp)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub SELLERORDERARTICAL_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_SELLERORDERARTICAL_Delete"
            InitializeCommand()
            AddParameter("@SOA_ID", SqlDbType.Int, 15, iID)
            ' The delete runs through ExecuteScalar and its result is discarded.
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function SELLERORDERARTICAL_GetByTaskID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim datReturn As New DataTable
            SQL = "FIN_SELLERORDERARTICAL_GetByTaskID"
            InitializeCommand()
            ' This procedure's key parameter is named @ID, not @SOA_ID as in the other line-item
            ' lookups.
            AddParameter("@ID", SqlDbType.Int, 50, iID)
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function SELLERORDERARTICAL_GetByUserDate(ByVal iID As Integer, ByVal datImput As Date) As DataTable
        Try
            Command = Nothing
            Dim datReturn As New DataTable
            SQL = "FIN_SELLERORDERARTICAL_GetByUserDate"
            InitializeCommand()
            ' Both the user ID and the date pass through CheckInteger and CheckDate before they
            ' are bound.
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(iID))
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, CheckDate(datImput))
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "SO statuses"
    ''' <summary>
    ''' Binds no parameters and returns every row the status procedure yields.
    ''' </summary>
    Public Function SELLERORDERSTATUS_GetByAll() As DataTable
        Try
            Command = Nothing
            Dim datReturn As New DataTable
            SQL = "FIN_SELLERORDERSTATUSES_GetByAll"
            InitializeCommand()
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function SELLERORDERSTATUS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim datReturn As New DataTable
            SQL = "FIN_SELLERORDERSTATUSES_GetByID"
            InitializeCommand()
            AddParameter("@SOS_ID", SqlDbType.Int, 15, iID)
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Unlike the line-item methods, this one assigns SQL before clearing Command; both steps still
    ''' come before InitializeCommand.
    ''' </summary>
    Public Function SELLERORDERSTATUS_Insert(ByVal oImput As FIN_SO_Status) As Integer
        Try
            SQL = "FIN_SELLERORDERSTATUSES_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SOS_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            ' IS_FINAL, IS_ACTIVE and COLOR are bound directly, with no Check helper, while the
            ' name goes through CheckString.
            AddParameter("@SOS_IS_FINAL", SqlDbType.Bit, 15, oImput.IS_FINAL)
            AddParameter("@SOS_IS_ACTIVE", SqlDbType.Bit, 50, oImput.IS_ACTIVE)
            AddParameter("@SOS_COLOR", SqlDbType.Int, 50, oImput.COLOR)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Unlike the line-item update, this one runs through ExecuteScalar and returns the procedure's
    ''' scalar as Integer.
    ''' </summary>
    Public Function SELLERORDERSTATUS_Update(ByVal oImput As FIN_SO_Status) As Integer
        Try
            SQL = "FIN_SELLERORDERSTATUSES_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SOS_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@SOS_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            AddParameter("@SOS_IS_FINAL", SqlDbType.Bit, 15, oImput.IS_FINAL)
            AddParameter("@SOS_IS_ACTIVE", SqlDbType.Bit, 50, oImput.IS_ACTIVE)
            AddParameter("@SOS_COLOR", SqlDbType.Int, 50, oImput.COLOR)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub SELLERORDERSTATUS_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_SELLERORDERSTATUSES_Delete"
            InitializeCommand()
            AddParameter("@SOS_ID", SqlDbType.Int, 15, iID)
            ' As with the line-item delete, the scalar result is discarded.
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
#Region "TRANSACTIONS"
    ''' <summary>
    ''' Runs the procedure without adding any parameters and gives it a longer timeout before
    ''' filling the table.
    ''' </summary>
    Public Function TRANSACTIONS_GetAutoZatvaranja(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim datReturn As New DataTable
            SQL = "FIN_TRANSACTIONS_GetAutoZatvaranja"
            Command = Nothing
            InitializeCommand()
            ' CommandTimeout counts seconds, so 600 allows ten minutes before the call fails. It
            ' has to follow InitializeCommand, because Command was just set to Nothing and setting
            ' a property on it would throw.
            Command.CommandTimeout = 600
            FillDataTable(datReturn)
            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Binds the filter's company, year, date range, user and search text, then three optional
    ''' criteria. Company and user are declared BigInt even though they pass through CheckInteger.
    ''' </summary>
    Public Function TRANSACTIONS_Get_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim datReturn As New DataTable
            SQL = "FIN_TRANSACTIONS_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@YEAR", SqlDbType.Int, 25, CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@FIND_STRING", SqlDbType.VarChar, 50, CheckString(oFilter.FindString))
            ' Each optional criterion has its own flag: when the flag is True the index is sent
            ' unchanged, otherwise 0 is sent. For example, IS_TYPE False with TYPE_INDEX 3 sends
            ' @TIP = 0, so an index only reaches the procedure when its flag is set.
            If oFilter.IS_UPLATA Then
                AddParameter("@UPLATA", SqlDbType.Int, 25, oFilter.UPLATA_INDEX)
            Else
                AddParameter("@UPLATA", SqlDbType.Int, 25, CheckInteger(0))
            End If
            If oFilter.IS_TYPE Then
                AddParameter("@TIP", SqlDbType.Int, 25, oFilter.TYPE_INDEX)
            Else
                AddParameter("@TIP", SqlDbType.Int, 25, CheckInteger(0))
            End If
            If oFilter.IS_OZ Then
                AddParameter("@OZ", SqlDbType.Int, 25, oFilter.OZ_INDEX)
            Else
                AddParameter("@OZ", SqlDbType.Int, 25, CheckInteger(0))
            End If


            FillDataTable(datReturn)


            Return datReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a transaction built from oImput and returns the procedure's scalar as Integer. The
    ''' user fields are taken from the logged-in user, not from oImput.
    ''' </summary>
    Public Function TRANSACTIONS_Insert(ByVal oImput As FIN_Transaction) As Integer
        Try
            SQL = "FIN_TRANSACTIONS_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@TR_TIP_ID", SqlDbType.Int, 35, CheckInteger(oImput.TIP_ID))
            AddParameter("@TR_IZVOD_RACUN", SqlDbType.VarChar, 21, CheckString(oImput.IZVOD_RACUN))
            AddParameter("@TR_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.IZVOD_VLASNIK))
            AddParameter("@TR_BROJ", SqlDbType.NVarChar, 10, CheckString(oImput.IZVOD_BROJ))
            AddParameter("@TR_DATUM", SqlDbType.DateTime, 15, CheckDate(oImput.IZVOD_DATUM))
            AddParameter("@TR_IS_UPLATA", SqlDbType.Bit, 18, oImput.IS_UPLATA)
            AddParameter("@TR_RACUN_DUZ_VJER", SqlDbType.VarChar, 21, CheckString(oImput.RACUN_DUZ_VJER))
            AddParameter("@TR_NAZIV_DUZ_VJER", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV_DUZ_VJER))
            ' IZNOS and DATE_VALUTA are turned into text by CStr and CheckString, and they become
            ' Decimal and DateTime only through the declared parameter type. Their bound value
            ' therefore follows the text that CStr produces.
            AddParameter("@TR_IZNOS", SqlDbType.Decimal, 35, CheckString(CStr(oImput.IZNOS)))
            AddParameter("@TR_DATUM_VALUTE", SqlDbType.DateTime, 35, CheckString(CStr(oImput.DATE_VALUTA)))
            AddParameter("@TR_MODEL_ZADUZENJA", SqlDbType.NVarChar, 25, CheckString(oImput.MODEL_ZADUZENJA))
            AddParameter("@TR_MODEL_ODOBRENJA", SqlDbType.NVarChar, 25, CheckString(oImput.MODEL_ODOBRENJA))
            AddParameter("@TR_OPIS_TRANSAKCIJE", SqlDbType.NVarChar, 200, CheckString(oImput.OPIS_TRANSAKCIJE))
            AddParameter("@TR_COMPANY_ID", SqlDbType.BigInt, 18, CheckInteger(oImput.COMPANY_ID))
            ' CONTACT_ID goes through CheckGUID and is bound as a uniqueidentifier, the only GUID
            ' parameter in this class.
            AddParameter("@TR_CONTACT_ID", SqlDbType.UniqueIdentifier, 18, CheckGUID(oImput.CONTACT_ID))
            ' The logged-in user's ID is sent twice: once through CheckInteger as @TR_USER_ID, and
            ' once unchanged as @USER_ID below.
            AddParameter("@TR_USER_ID", SqlDbType.Int, 18, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@TR_REKLAMACIJA", SqlDbType.VarChar, 35, CheckString(oImput.REKLAMACIJA))
            AddParameter("@TR_BLG_ID", SqlDbType.Int, 35, CheckInteger(oImput.BLAGAJNA_ID))
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)

            ' The scalar is converted to Integer on assignment, so a result that cannot be
            ' converted raises an error that is rethrown by the Catch below.
            Dim iReturn As Integer = ExecuteScalar()
            Return iReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class

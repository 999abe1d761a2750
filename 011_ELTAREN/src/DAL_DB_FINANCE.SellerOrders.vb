' Seller order data access: each method runs one stored procedure through the command helpers
' inherited from DAL_Common and returns a scalar, DataSet or DataTable. Every method follows the
' same sequence: set the shared SQL field to a procedure name, clear the shared Command field,
' call InitializeCommand, add named parameters, then call ExecuteScalar, FillDataSet or
' FillDataTable. SQL and Command are instance state, so calls on one instance must run one at a
' time. Web import comes in two overloads: one for the order header, whose Integer result is
' returned to the caller, and one for a single order line, which takes an so_id and the web order
' id. SELLERORDER_Update saves the header and then walks the order's line table, deciding for each
' row whether to insert, update or delete it.
Imports DRATATO

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common


    ''' <summary>
    ''' Imports one web shop order header through BASE_IMPORT_WEB_ORDER. Strings and the two integer
    ''' ids are normalised through the mod_Global Check helpers. The five money amounts are Doubles
    ''' passed straight into Decimal parameters with no check, so the provider does the conversion.
    ''' The Integer returned is whatever single value the procedure selects, converted to Integer.
    ''' </summary>
    Public Function SELLERORDERARTICAL_Insert_WEB_DATA(virtuemart_order_id As Integer, order_number As String, customer_number As String, order_total As Double, order_subtotal As Double, order_tax As Double, order_shipment As Double, order_shipment_tax As Double, order_status As String, delivery_date As String, created_on As String, address_type As String, company As String, title As String, last_name As String, first_name As String, phone_1 As String, phone_2 As String, fax As String, address_1 As String, address_2 As String, city As String, zip As String, virtuemart_country_id As String, country_name As String, agreed As String, tos As String, customer_note As String, vm_oib As String, vm_zona1 As String, bank_iban As String, email As String, order_status_name As String, shipment_name As String, payment_desc As String, virtuemart_paymentmethod_id As String, user_id_created As Integer) As Integer

        Try

            SQL = "BASE_IMPORT_WEB_ORDER"
            ' Each method clears Command and sets SQL before InitializeCommand; keep this order in
            ' any new method so parameters are added to a command built for the right procedure.
            Command = Nothing
            InitializeCommand()
            AddParameter("@virtuemart_order_id", SqlDbType.Int, 100, mod_Global.CheckInteger(virtuemart_order_id))
            AddParameter("@order_number", SqlDbType.NVarChar, 100, mod_Global.CheckString(order_number))
            AddParameter("@customer_number", SqlDbType.NVarChar, 100, mod_Global.CheckString(customer_number))
            AddParameter("@order_total", SqlDbType.Decimal, 100, order_total)
            AddParameter("@order_subtotal", SqlDbType.Decimal, 100, order_subtotal)
            AddParameter("@order_tax", SqlDbType.Decimal, 70, order_tax)
            AddParameter("@order_shipment", SqlDbType.Decimal, 70, order_shipment)
            AddParameter("@order_shipment_tax", SqlDbType.Decimal, 70, order_shipment_tax)
            AddParameter("@order_status", SqlDbType.NVarChar, 70, mod_Global.CheckString(order_status))
            ' Both dates arrive as strings and go through CheckDate before binding as DateTime;
            ' what an empty or unparseable string becomes is decided by CheckDate.
            AddParameter("@delivery_date", SqlDbType.DateTime, 70, mod_Global.CheckDate(delivery_date))
            AddParameter("@created_on", SqlDbType.DateTime, 70, mod_Global.CheckDate(created_on))
            AddParameter("@address_type", SqlDbType.NVarChar, 70, mod_Global.CheckString(address_type))
            AddParameter("@company", SqlDbType.NVarChar, 100, mod_Global.CheckString(company))
            AddParameter("@title", SqlDbType.NVarChar, 70, mod_Global.CheckString(title))
            AddParameter("@last_name", SqlDbType.NVarChar, 100, mod_Global.CheckString(last_name))
            AddParameter("@first_name", SqlDbType.NVarChar, 100, mod_Global.CheckString(first_name))
            AddParameter("@phone_1", SqlDbType.NVarChar, 70, mod_Global.CheckString(phone_1))
            AddParameter("@phone_2", SqlDbType.NVarChar, 70, mod_Global.CheckString(phone_2))
            AddParameter("@fax", SqlDbType.NVarChar, 70, mod_Global.CheckString(fax))
            AddParameter("@address_1", SqlDbType.NVarChar, 100, mod_Global.CheckString(address_1))
            AddParameter("@address_2", SqlDbType.NVarChar, 100, mod_Global.CheckString(address_2))
            AddParameter("@city", SqlDbType.NVarChar, 100, mod_Global.CheckString(city))
            AddParameter("@zip", SqlDbType.NVarChar, 70, mod_Global.CheckString(zip))
            ' The country and payment method ids are sent as NVarChar even though their names
            ' suggest numbers, because the parameters here take them as strings.
            AddParameter("@virtuemart_country_id", SqlDbType.NVarChar, 70, mod_Global.CheckString(virtuemart_country_id))
            AddParameter("@country_name", SqlDbType.NVarChar, 70, mod_Global.CheckString(country_name))
            AddParameter("@agreed", SqlDbType.NVarChar, 70, mod_Global.CheckString(agreed))
            AddParameter("@tos", SqlDbType.NVarChar, 70, mod_Global.CheckString(tos))
            AddParameter("@customer_note", SqlDbType.NVarChar, 70, mod_Global.CheckString(customer_note))
            AddParameter("@vm_oib", SqlDbType.NVarChar, 70, mod_Global.CheckString(vm_oib))
            AddParameter("@vm_zona1", SqlDbType.NVarChar, 70, mod_Global.CheckString(vm_zona1))
            AddParameter("@bank_iban", SqlDbType.NVarChar, 70, mod_Global.CheckString(bank_iban))
            AddParameter("@email", SqlDbType.NVarChar, 70, mod_Global.CheckString(email))
            AddParameter("@order_status_name", SqlDbType.NVarChar, 100, mod_Global.CheckString(order_status_name))
            AddParameter("@shipment_name", SqlDbType.NVarChar, 100, mod_Global.CheckString(shipment_name))
            AddParameter("@payment_desc", SqlDbType.NVarChar, 100, mod_Global.CheckString(payment_desc))
            AddParameter("@virtuemart_paymentmethod_id", SqlDbType.NVarChar, 70, mod_Global.CheckString(virtuemart_paymentmethod_id))
            AddParameter("@user_id_created", SqlDbType.Int, 70, mod_Global.CheckInteger(user_id_created))
            ' The first column of the first row from the procedure is implicitly converted to
            ' Integer; a value that cannot convert throws and is rewrapped by the Catch below.
            Dim F As Integer = ExecuteScalar()
            Return F
        Catch ex As Exception
            ' The rethrow keeps the caught message and its inner exception but not the caught
            ' exception itself, so callers get a plain System.Exception without the original type
            ' or stack trace; every method in this class handles errors this way.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Overload of the header import that records one order line through
    ''' BASE_IMPORT_WEB_ORDER_ITEM, linked by so_id and by the web order id. Parameters are added in
    ''' a different order from the signature; the procedure receives them by name. Quantity and both
    ''' prices are Doubles bound directly as Decimal.
    ''' </summary>
    Public Function SELLERORDERARTICAL_Insert_WEB_DATA(so_id As Integer, virtuemart_order_id As Integer, virtuemart_product_id As String, order_item_sku As String, order_item_name As String, product_quantity As Double, product_item_price As Double, product_final_price As Double) As Integer

        Try

            SQL = "BASE_IMPORT_WEB_ORDER_ITEM"
            Command = Nothing
            InitializeCommand()
            AddParameter("@so_id", SqlDbType.Int, 100, mod_Global.CheckInteger(so_id))
            AddParameter("@virtuemart_order_id", SqlDbType.Int, 100, mod_Global.CheckInteger(virtuemart_order_id))
            AddParameter("@virtuemart_product_id", SqlDbType.NVarChar, 100, mod_Global.CheckString(virtuemart_product_id))
            AddParameter("@product_quantity", SqlDbType.Decimal, 100, product_quantity)
            AddParameter("@product_final_price", SqlDbType.Decimal, 100, product_final_price)
            AddParameter("@product_item_price", SqlDbType.Decimal, 100, product_item_price)
            AddParameter("@order_item_sku", SqlDbType.NVarChar, 200, mod_Global.CheckString(order_item_sku))
            AddParameter("@order_item_name", SqlDbType.NVarChar, 200, mod_Global.CheckString(order_item_name))
            Dim F As Integer = ExecuteScalar()
            Return F
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Saves a seller order header through FIN_SELLERORDER_Update and then synchronises its lines
    ''' from oImput.dtImput. The header call's result is ignored and the method returns 1 once every
    ''' row has been handled. Header and lines are separate calls with no transaction shown here, so
    ''' if a line fails the header update and earlier lines have already run before the exception
    ''' propagates.
    ''' </summary>
    Public Function SELLERORDER_Update(oImput As FIN_SellerOrder) As Integer

        Try

            SQL = "FIN_SELLERORDER_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 150, oImput.ID)
            ' COMPANY_ID goes through CheckInteger yet binds as BigInt; CONTACT_ID is a GUID
            ' checked with CheckGUID.
            AddParameter("@SO_COMPANY_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.COMPANY_ID))
            AddParameter("@SO_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, mod_Global.CheckGUID(oImput.CONTACT_ID))
            AddParameter("@SO_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAME))
            AddParameter("@SO_DESCRIPTION", SqlDbType.NVarChar, 1250, mod_Global.CheckString(oImput.DESCRIPTION))
            ' The created-by user is always taken from the logged-in user in mod_Global, not from
            ' oImput, so each save stamps the current user.
            AddParameter("@SO_USR_ID_CREATED", SqlDbType.Int, 35, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))
            AddParameter("@SO_USR_ID_RESPONSABLE", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.USR_ID_RESPONSABLE))
            AddParameter("@SO_SOS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.STATUS_ID))
            AddParameter("@SO_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@SO_AVANS", SqlDbType.Decimal, 18, oImput.AVANS)
            AddParameter("@SO_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            AddParameter("@SO_DATE_CREATED", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_CREATED))
            AddParameter("@SO_DATE_DOCUMENT", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@SO_DATE_PLANED_FINISH", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_PLANED_FINISH))
            AddParameter("@SO_DATUM_ZAVRSETKA", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_FINISHED))
            AddParameter("@SO_AVANS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.AVANS_ID))
            AddParameter("@SO_OFF_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.OFFER_ID))
            ' The bit flags, NUM_PRINT and the Decimal amounts are passed as they come from oImput
            ' without a Check helper.
            AddParameter("@SO_IS_PERIODICAL", SqlDbType.Bit, 35, oImput.IS_PERIODICNI)
            AddParameter("@SO_NUM_PRINT", SqlDbType.Int, 35, oImput.NUM_PRINT)
            AddParameter("@SO_SEND_MAIL_ADDRESS", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.SEND_MAIL_ADDRESS))
            AddParameter("@SO_IS_NARUDZBA_DOBAVLJACA", SqlDbType.Bit, 100, oImput.SO_IS_NARUDZBA_DOBAVLJACA)
            AddParameter("@SO_SN_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SN_ID))
            AddParameter("@SO_PARTNER_NARUDZBA_BR", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.SO_PARTNER_NARUDZBA_BR))
            AddParameter("@SO_TYPE_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.MV_TYPE_ID))
            AddParameter("@SO_MPI", SqlDbType.Decimal, 18, oImput.SO_MPI)
            AddParameter("@SO_IS_VALUTA", SqlDbType.Bit, 18, oImput.IS_VALUTA)
            AddParameter("@SO_VALUTA_ID", SqlDbType.Int, 18, mod_Global.CheckInteger(oImput.VALUTA_ID))
            AddParameter("@SO_VALUTA_TECAJ", SqlDbType.Decimal, 18, oImput.VALUTA_TECAJ)
            AddParameter("@SO_PROFITNI_CENTAR_ID", SqlDbType.Int, 18, mod_Global.CheckInteger(oImput.PROFITNI_CENTAR_ID))
            ' Only this parameter is VarChar rather than NVarChar, with size 3.
            AddParameter("@SO_FISK2_PROCES", SqlDbType.VarChar, 3, mod_Global.CheckString(oImput.SO_FISK2_PROCES))
            ExecuteScalar()
            Dim F As Integer
            Dim oArticalSO As FIN_SellerOrderArticalItem
            ' Each row of dtImput is wrapped in a FIN_SellerOrderArticalItem built with the parent
            ' order ID, and that item object saves itself.
            For F = 0 To oImput.dtImput.Rows.Count - 1
                oArticalSO = New FIN_SellerOrderArticalItem(oImput.dtImput.Rows(F), oImput.ID)
                ' Row decision: ID above 0 and DELETED marks an existing line for Delete; ID above
                ' 0 otherwise gives Update; ID of 0 or less is a new line, inserted only when not
                ' DELETED and ArticleID is above 0. Example: a row with ID 0, DELETED False and
                ' ArticleID 0 is skipped, as is a row with ID 0 and DELETED True.
                If oArticalSO.ID > 0 Then
                    If oArticalSO.DELETED = True Then
                        oArticalSO.Delete()
                    Else
                        oArticalSO.Update()
                    End If
                Else
                    If oArticalSO.DELETED = False And oArticalSO.ArticleID > 0 Then
                        oArticalSO.Insert()
                    End If
                End If
            Next
            ' Returns 1 regardless of what the procedure or the line saves returned; failures
            ' surface only as exceptions.
            Return 1
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Sets only the label of one order; the result is the procedure's scalar converted to Integer.
    ''' </summary>
    Public Function SELLERORDER_UpdateLabel(iSO_ID As Integer, sLabel As String) As Integer

        Try

            SQL = "FIN_SELLERORDER_UpdateLabel"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 150, iSO_ID)
            AddParameter("@SO_LABEL", SqlDbType.NVarChar, 100, mod_Global.CheckString(sLabel))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Sends only the order ID and STATUS_ID, leaving every other header field to the procedure.
    ''' </summary>
    Public Function SELLERORDER_UpdateStatus(oImput As FIN_SellerOrder) As Integer

        Try

            SQL = "FIN_SELLERORDER_UpdateStatus"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@SO_SOS_ID", SqlDbType.Int, 10, mod_Global.CheckInteger(oImput.STATUS_ID))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Passes just the order ID; all the work of FIN_SELLERORDER_SetRecept_BillData happens inside
    ''' the procedure.
    ''' </summary>
    Public Function SELLERORDER_SetRecept_BillData(oImput As FIN_SellerOrder) As Integer

        Try

            SQL = "FIN_SELLERORDER_SetRecept_BillData"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 150, oImput.ID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Loads one order into a new DataSet. Here Command is cleared before SQL is set, which is
    ''' still before InitializeCommand as the sequence requires. "ALL" is handed to FillDataSet
    ''' along with the DataSet, and callers read the tables from the returned DataSet.
    ''' </summary>
    Public Function SELLERORDER_GetByID(iID As Integer) As DataSet

        Try

            Command = Nothing
            Dim ds As DataSet = New DataSet()

            SQL = "FIN_SELLERORDER_GetByID"
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 15, iID)

            FillDataSet(ds, "ALL")
            Return ds
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Deletes one order by ID and returns the procedure's scalar converted to Integer.
    ''' </summary>
    Public Function SELLERORDER_Delete(iID As Integer) As Integer

        Try
            Command = Nothing
            SQL = "FIN_SELLERORDER_Delete"
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Returns a table of document counts linked to the given order, filled by
    ''' FIN_SELLERORDER_GetDocumentCountsByNalogID.
    ''' </summary>
    Public Function SO_GetDocumentCountsBy_SO_ID(iID As Integer) As DataTable

        Try
            Command = Nothing
            Dim dtItem As DataTable = New DataTable()
            SQL = "FIN_SELLERORDER_GetDocumentCountsByNalogID"
            InitializeCommand()
            AddParameter("@SO_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtItem)
            Return dtItem
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Lists order lines matching the filter through FIN_SELLERORDERARTICALS_Get_By_Filter. Most
    ''' filter fields pass through Check helpers first; INDEX is bound unchecked.
    ''' </summary>
    Public Function SELLERORDERARTICALS_Get_By_Filter(oFilter As DRATATO.BASE_FILTER) As DataTable

        Try

            Dim dt As New DataTable
            SQL = "FIN_SELLERORDERARTICALS_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            ' CompanyID, STATUS_ID and KorisnikID go through CheckInteger and bind as BigInt.
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@STATUS_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))
            AddParameter("@ORG_UNIT", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ORG_UNIT_ID))
            ' Fixed at 0, so this method always asks the procedure for the rows where the
            ' supplier-order flag is off; PURCHASEORDERARTICALS_Get_By_Filter calls the same
            ' procedure with 1.
            AddParameter("@SO_IS_NARUDZBA_DOBAVLJACA", SqlDbType.Bit, 100, 0)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            ' Cost place and main group filters are sent here only; the purchase-order variant
            ' below omits both.
            AddParameter("@MT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            AddParameter("@ART_GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function PURCHASEORDERARTICALS_Get_By_Filter(oFilter As DRATATO.BASE_FILTER) As DataTable

        Try

            Dim dt As New DataTable
            SQL = "FIN_SELLERORDERARTICALS_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@STATUS_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))
            AddParameter("@ORG_UNIT", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ORG_UNIT_ID))
            ' Fixed at 1, the only parameter value that differs from the seller-order variant.
            AddParameter("@SO_IS_NARUDZBA_DOBAVLJACA", SqlDbType.Bit, 100, 1)
            AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

End Class

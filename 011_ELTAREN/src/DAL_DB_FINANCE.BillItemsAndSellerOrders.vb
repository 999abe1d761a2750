' Wraps finance stored commands for bill article lines, bill advances, bill descriptions and
' seller orders, as part of DAL_DB_FINANCE on top of DAL_Common. Every method follows one
' sequence: clear Command, put a command name into SQL, call InitializeCommand, add typed
' parameters, then run it through FillDataTable, FillDataSet or ExecuteScalar. Command and SQL are
' inherited members that each call overwrites, so one instance must not run two of these methods
' at the same time. SELLERORDER_Insert is the one method that chains writes, saving the order
' header and then each article line. BILLARTICAL_Delete also raises a global flag after a
' successful delete.
Imports DRATATO
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "BILLARTICAL"
    ''' <summary>
    ''' Returns the bill article rows tied to one user's tasks for the given date, read into a fresh
    ''' DataTable.
    ''' </summary>
    Public Function BILLARTICAL_GetUsersTasks(iUserID As Integer, datDate As Date) As DataTable
        Try
            ' Command is cleared first so InitializeCommand builds a new command for the name in
            ' SQL, and parameters from an earlier call on this instance are not carried over.
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_BILLARTICAL_GetUsersTasks"
            InitializeCommand()
            AddParameter("@USR_ID", SqlDbType.Int, 15, iUserID)
            ' The date goes through mod_Global.CheckDate before binding, as in every other date
            ' parameter in this class.
            AddParameter("@DATE", SqlDbType.DateTime, 50, mod_Global.CheckDate(datDate))
            FillDataTable(dt)
            Return dt
        Catch ex As System.Exception
            ' The rethrow keeps the message and the caught exception's inner exception, but
            ' callers receive a plain System.Exception rather than the caught exception itself.
            ' The same pattern closes every method here.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one bill article line by its id and, only if the command succeeds, marks article
    ''' stock as changed.
    ''' </summary>
    Public Sub BILLARTICAL_Delete(iID As Integer)

        Try
            Command = Nothing

            SQL = "FIN_BILLARTICAL_Delete"
            InitializeCommand()
            AddParameter("@BA_ID", SqlDbType.Int, 15, iID)

            ' ExecuteScalar is used only to run the command. Its result is ignored.
            ExecuteScalar()

            ' Set after the delete, so if the command throws, control jumps to Catch and the flag
            ' stays as it was. Other code reading mod_Global_FIN.G_ARTICAL_STANJE_CHANHED sees
            ' True only after a real delete.
            mod_Global_FIN.G_ARTICAL_STANJE_CHANHED = True

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Loads bill article rows filtered by user, company, bill and a date range, returned as a
    ''' DataSet rather than a DataTable.
    ''' </summary>
    Public Function BILLARTICAL_GetByFilter(oFilter As BASE_FILTER) As DataSet

        Try
            Command = Nothing

            Dim ds As DataSet = New DataSet

            SQL = "FIN_BILLARTICAL_GetByFilter"
            InitializeCommand()
            ' Each filter field is passed through a mod_Global check helper before binding. Unset
            ' filter values therefore reach the command in whatever form those helpers produce.
            AddParameter("@USER_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@BILL_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.BILL_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(oFilter.DateTo))
            ' The result table is filled under the name "rs", so callers must look it up by that
            ' name in the returned DataSet.
            FillDataSet(ds, "rs")
            Return ds

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Reads bill article rows for one task id. The id is bound as given, without a mod_Global
    ''' check.
    ''' </summary>
    Public Function BILLARTICAL_GetByTaskID(iID As Integer) As DataTable

        Try
            Command = Nothing

            Dim dt As DataTable = New DataTable

            SQL = "FIN_BILLARTICAL_GetByTaskID"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 50, iID)
            FillDataTable(dt)
            Return dt

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Reads bill article rows for one user on one input date. Both values go through the
    ''' mod_Global check helpers.
    ''' </summary>
    Public Function BILLARTICAL_GetByUserDate(iID As Integer, datImput As Date) As DataTable

        Try
            Command = Nothing

            Dim dt As DataTable = New DataTable

            SQL = "FIN_BILLARTICAL_GetByUserDate"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iID))
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, mod_Global.CheckDate(datImput))
            FillDataTable(dt)
            Return dt

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function


#End Region

#Region "BILL_AVANSI"

    ''' <summary>
    ''' Saves one advance line against a bill and returns the scalar the insert command yields,
    ''' converted to Integer.
    ''' </summary>
    Public Function BILL_AVANSI_Insert(oImput As FIN_BillAvansItem) As Integer

        Try
            Command = Nothing

            SQL = "FIN_BILL_AVANS_Insert"
            InitializeCommand()
            ' The three ids go through CheckInteger, while the amounts below are bound as they
            ' are.
            AddParameter("@BAV_AVANS_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.AVANS_ID))
            AddParameter("@BAV_BL_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.BL_ID))
            AddParameter("@BAV_TAX_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.AVANS_TAX_ID))
            ' AVANS is the advance amount and PDV its tax part, both sent as Decimal.
            AddParameter("@BAV_PRICE", SqlDbType.Decimal, 50, oImput.AVANS)
            AddParameter("@BAV_PDV", SqlDbType.Decimal, 50, oImput.PDV)

            Return ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

#Region "BILL_DESCRIPTIONS"
    ''' <summary>
    ''' Reads every bill description row, with no parameters.
    ''' </summary>
    Public Function BILL_DESCRIPTIONS_GetAll() As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "BILL_DESCRIPTIONS_GetAll"
            InitializeCommand()
            FillDataTable(dt)
            Return dt
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BILL_DESCRIPTIONS_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "BILL_DESCRIPTIONS_GetByID"
            InitializeCommand()
            AddParameter("@BD_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a bill description and returns the scalar result of the command as an Integer. Here
    ''' SQL is set before Command is cleared; the order of those two lines does not matter, as long
    ''' as both come before InitializeCommand.
    ''' </summary>
    Public Function BILL_DESCRIPTIONS_Insert(oImput As FIN_BillDescription) As Integer
        Try
            SQL = "BILL_DESCRIPTIONS_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BD_NAME", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.NAZIV))
            ' The description text is bound at size 2000, the name at 50.
            AddParameter("@BD_OPIS", SqlDbType.NVarChar, 2000, mod_Global.CheckString(oImput.OPIS))
            AddParameter("@BD_TIP_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.TIP_ID))
            AddParameter("@BD_USER_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.USER_ID))
            Return ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates a description by ID. Unlike Insert, it sends no TIP_ID parameter, so only name, text
    ''' and user are passed on update.
    ''' </summary>
    Public Function BILL_DESCRIPTIONS_Update(oImput As FIN_BillDescription) As Integer
        Try
            SQL = "BILL_DESCRIPTIONS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BD_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.ID))
            AddParameter("@BD_NAME", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.NAZIV))
            AddParameter("@BD_OPIS", SqlDbType.NVarChar, 2000, mod_Global.CheckString(oImput.OPIS))
            AddParameter("@BD_USER_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.USER_ID))
            Return ExecuteScalar()
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Deletes a description by id. The scalar result is discarded, and no global flag is raised
    ''' here, unlike BILLARTICAL_Delete.
    ''' </summary>
    Public Sub BILL_DESCRIPTIONS_Delete(iID As Integer)

        Try
            Command = Nothing

            SQL = "BILL_DESCRIPTIONS_Delete"
            InitializeCommand()
            AddParameter("@BD_ID", SqlDbType.Int, 15, iID)

            ExecuteScalar()

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

#End Region

#Region "FIN_SELLERORDER"

    ''' <summary>
    ''' Reads the recapitulation rows for a single seller order, taking only SO_ID from the filter.
    ''' </summary>
    Public Function FIN_SELLERORDER_REKAPITULACIJA_GetByID(oFilter As BASE_FILTER) As DataTable

        Try
            Command = Nothing

            Dim dt As DataTable = New DataTable

            SQL = "FIN_SELLERORDER_REKAPITULACIJA_GetByID"
            InitializeCommand()
            ' This must follow InitializeCommand, because Command was set to Nothing just above.
            ' The 600 seconds (ten minutes) applies only to this call.
            Command.CommandTimeout = 600
            AddParameter("@SO_ID", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.SO_ID))
            FillDataTable(dt)
            Return dt

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Lists seller orders matching the filter fields below. The same parameter set is sent by
    ''' FIN_SELLERORDERS_EXPORT_EXCEL, so any change to one list should be made in both.
    ''' </summary>
    Public Function SELLERORDERS_Get_By_Filter(oFilter As BASE_FILTER) As DataTable

        Try
            Dim dt As DataTable = New DataTable

            SQL = "FIN_SELLERORDER_Get_By_Filter"
            Command = Nothing

            InitializeCommand()

            ' CompanyID is checked as an integer but declared BigInt to match the parameter type.
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oFilter.ContactID))

            AddParameter("@STATUS_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' INDEX and SO_IS_NARUDZBA_DOBAVLJACA are bound straight from the filter without a
            ' mod_Global check, unlike the other fields.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))


            AddParameter("@ORG_UNIT", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ORG_UNIT_ID))
            AddParameter("@SO_IS_NARUDZBA_DOBAVLJACA", SqlDbType.Bit, 100, oFilter.SO_IS_NARUDZBA_DOBAVLJACA)
            AddParameter("@SN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SERVISNI_NALOG_ID))

            FillDataTable(dt)

            Return dt

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Returns seller orders for spreadsheet export, with parameters identical to
    ''' SELLERORDERS_Get_By_Filter but a different command name.
    ''' </summary>
    Public Function FIN_SELLERORDERS_EXPORT_EXCEL(oFilter As BASE_FILTER) As DataTable

        Try
            Dim dt As DataTable = New DataTable

            SQL = "FIN_SELLERORDERS_EXPORT_EXCEL"
            Command = Nothing

            InitializeCommand()

            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oFilter.ContactID))

            AddParameter("@STATUS_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            AddParameter("@USR_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))


            AddParameter("@ORG_UNIT", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ORG_UNIT_ID))
            AddParameter("@SO_IS_NARUDZBA_DOBAVLJACA", SqlDbType.Bit, 100, oFilter.SO_IS_NARUDZBA_DOBAVLJACA)
            AddParameter("@SN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SERVISNI_NALOG_ID))


            FillDataTable(dt)

            Return dt

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Saves a new seller order header, writes the order's id back into oImput.ID, then applies
    ''' each row of oImput.dtImput as an article line. It returns the new order id.
    ''' </summary>
    Function SELLERORDER_Insert(oImput As FIN_SellerOrder) As Integer
        Try

            SQL = "FIN_SELLERORDER_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SO_COMPANY_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.COMPANY_ID))
            AddParameter("@SO_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, mod_Global.CheckGUID(oImput.CONTACT_ID))
            AddParameter("@SO_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAME))
            AddParameter("@SO_DESCRIPTION", SqlDbType.NVarChar, 1250, mod_Global.CheckString(oImput.DESCRIPTION))

            ' The creating user always comes from the logged-in user in mod_Global, never from
            ' oImput.
            AddParameter("@SO_USR_ID_CREATED", SqlDbType.Int, 35, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))
            AddParameter("@SO_USR_ID_RESPONSABLE", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.USR_ID_RESPONSABLE))

            AddParameter("@SO_SOS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.STATUS_ID))

            ' Money fields are bound as Decimal without checks. SO_MPI and VALUTA_TECAJ below
            ' follow the same rule.
            AddParameter("@SO_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@SO_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            AddParameter("@SO_AVANS", SqlDbType.Decimal, 18, oImput.AVANS)
            AddParameter("@SO_DATE_CREATED", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_CREATED))
            AddParameter("@SO_DATE_DOCUMENT", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_DOCUMENT))

            AddParameter("@SO_DATE_PLANED_FINISH", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_PLANED_FINISH))
            AddParameter("@SO_DATUM_ZAVRSETKA", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_FINISHED))

            AddParameter("@SO_AVANS_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.AVANS_ID))
            AddParameter("@SO_OFF_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.OFFER_ID))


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

            ' SO_FISK2_PROCES is bound as VarChar with size 3, the only non-Unicode string here.
            AddParameter("@SO_FISK2_PROCES", SqlDbType.VarChar, 3, mod_Global.CheckString(oImput.SO_FISK2_PROCES))

            ' The scalar returned by the insert is taken as the new order id and is needed before
            ' any line item can be saved.
            Dim ID As Integer = ExecuteScalar()

            ' The id is written back so that callers holding oImput see the saved order's id.
            oImput.ID = ID

            Dim i As Integer

            ' oImput.dtImput must be set, because its Rows are read for every call. An empty table
            ' saves the header only.
            For i = 0 To oImput.dtImput.Rows.Count - 1
                ' Each row is wrapped with the new order id, so both new and existing lines are
                ' linked to this order.
                Dim oItemArticle As New FIN_SellerOrderArticalItem(oImput.dtImput.Rows(i), oImput.ID)
                ' A positive ID means the line already exists: DELETED removes it, and otherwise
                ' it is updated. For example, row ID 12 with DELETED True calls Delete.
                If oItemArticle.ID > 0 Then
                    If oItemArticle.DELETED = True Then oItemArticle.Delete() Else oItemArticle.Update()
                Else
                    ' New lines are inserted only when not deleted and carrying an article. For
                    ' example, ID 0 with ArticleID 5 is inserted, while ID 0 with ArticleID 0, or
                    ' any new row marked deleted, is skipped.
                    If oItemArticle.DELETED = False And oItemArticle.ArticleID > 0 Then oItemArticle.Insert()
                End If
            Next

            ' If any line operation throws, the header insert above has already run before the
            ' exception reaches Catch.
            Return ID

        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


End Class

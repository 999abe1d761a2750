' Data-access methods for finance records, each wrapping one SQL Server stored procedure, covering
' touch groups and their article links, main article groups, article locations, article packaging,
' bill packaging and offers. Every method follows the same path: it clears the inherited Command,
' sets the inherited SQL field to the procedure name, calls InitializeCommand, and binds values
' through AddParameter. Writes and single-value lookups then run ExecuteScalar, while reads use
' FillDataTable or FillDataSet. SQL and Command live on the DAL_Common base rather than in locals,
' so each call rebuilds them, and overlapping calls on one instance would share them. Inputs
' arrive as entity objects or a BASE_FILTER, and most values pass through CheckString,
' CheckInteger, CheckDate or CheckGUID before binding.
Imports System.Data.SqlClient
Imports DRATATO

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "TOUCH GRUPE"
    ''' <summary>
    ''' Creates a touch group from its name and PP_ID only, and returns the procedure's scalar
    ''' result as the new ID. No ORDER value is sent here, unlike in the update.
    ''' </summary>
    Public Function ARTIKALGRUPETOUCH_Insert(oImput As FIN_ArticalGrupaTOUCH) As Integer
        Dim iOutput As Integer ' ID

        Try
            ' In every method of this class, clearing Command and setting SQL both happen before
            ' InitializeCommand. Which of the two assignments comes first varies from method to
            ' method.
            SQL = "FIN_ARTIKALGRUPETOUCH_Insert"

            Command = Nothing
            InitializeCommand()

            ' The name goes through CheckString and PP_ID through CheckInteger, the same
            ' pre-binding pass most methods here apply to their inputs.
            AddParameter("@AGT_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            AddParameter("@AGT_PP_ID", SqlDbType.Int, 50, CheckInteger(oImput.PP_ID))
            iOutput = ExecuteScalar()
            Return iOutput

        Catch ex As Exception
            ' The caller receives a new plain Exception carrying the failure's message and the
            ' caught exception's inner exception. The caught exception's own type and stack trace
            ' are not part of it, so a caller cannot catch SqlException specifically from these
            ' methods.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Sends ID, name, ORDER and PP_ID, which makes this the only touch-group method that passes a
    ''' group's ORDER. It returns the procedure's scalar result.
    ''' </summary>
    Public Function ARTIKALGRUPETOUCH_Update(oImput As FIN_ArticalGrupaTOUCH) As Integer
        Dim iOutput As Integer ' ID

        Try
            SQL = "FIN_ARTIKALGRUPETOUCH_Update"

            Command = Nothing
            InitializeCommand()

            AddParameter("@AGT_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@AGT_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            AddParameter("@AGT_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@AGT_PP_ID", SqlDbType.Int, 50, CheckInteger(oImput.PP_ID))
            iOutput = ExecuteScalar()
            Return iOutput

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Deletes a touch group by ID. The scalar result is discarded, so the caller learns of a
    ''' failure only through the rethrown exception.
    ''' </summary>
    Public Sub ARTIKALGRUPETOUCH_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPETOUCH_Delete"
            InitializeCommand()
            AddParameter("@AGT_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Takes no parameters and returns a DataSet rather than a DataTable, so callers read the
    ''' results through its Tables collection. FillDataSet receives "GA" as its second argument.
    ''' </summary>
    Public Function INITIALIZE_TOUCH_SETTINGS() As DataSet
        Dim DS As DataSet
        Try
            Command = Nothing
            DS = New DataSet
            SQL = "FIN_INITIALIZE_TOUCH_SETTINGS"
            InitializeCommand()
            FillDataSet(DS, "GA")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DS
    End Function
    ''' <summary>
    ''' Fetches one group-article link by the link's own key, AGTA_ID, rather than by group or
    ''' article.
    ''' </summary>
    Public Function ARTIKALGRUPETOUCHARTICAL_GetByID(iID As Integer) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKALGRUPETOUCHARTICAL_GetByID"
            InitializeCommand()
            AddParameter("@AGTA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Lists the links belonging to one touch group. Only the filter's GROUP_ID is read, after
    ''' CheckInteger, and every other BASE_FILTER field is ignored.
    ''' </summary>
    Public Function ARTIKALGRUPETOUCHARTICAL_GetByGroupID(oFilter As BASE_FILTER) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKALGRUPETOUCHARTICAL_GetByGroupID"
            InitializeCommand()
            AddParameter("@AGTA_AGT_ID", SqlDbType.Int, 15, CheckInteger(oFilter.GROUP_ID))
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Removes a single group-article link by the same AGTA_ID key that
    ''' ARTIKALGRUPETOUCHARTICAL_GetByID takes. Its scalar result is discarded.
    ''' </summary>
    Public Sub ARTIKALGRUPETOUCHARTICAL_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPETOUCHARTICAL_Delete"
            InitializeCommand()
            AddParameter("@AGTA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Links an article to a touch group and returns the scalar result as the link ID. That ID is
    ''' the key the GetByID, Update and Delete methods for links expect.
    ''' </summary>
    Public Function ARTIKALGRUPETOUCHARTICAL_Insert(oImput As FIN_ArticalGrupaTOUCH_ARTICAL_ITEM) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKALGRUPETOUCHARTICAL_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AGTA_AGT_ID", SqlDbType.Int, 8, CheckInteger(oImput.TOUCH_GROUP_ID))
            ' The article ID is turned into text with CStr and passed through CheckString, not
            ' CheckInteger. AddParameter therefore receives whatever CheckString returns, bound to
            ' an Int parameter.
            AddParameter("@AGTA_ARTIKAL_ID", SqlDbType.Int, 70, CheckString(CStr(oImput.ARTIKAL_ID)))
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Changes only the colour and order of an existing link, keyed by its ID. The group and
    ''' article are not sent, so a link cannot be moved to another group or article through this
    ''' method.
    ''' </summary>
    Public Function ARTIKALGRUPETOUCHARTICAL_Update(oImput As FIN_ArticalGrupaTOUCH_ARTICAL_ITEM) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKALGRUPETOUCHARTICAL_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AGTA_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@AGTA_COLOR", SqlDbType.Int, 70, CheckInteger(oImput.COLOR))
            ' ORDER is bound as is, without the CheckInteger pass that ID and COLOR get.
            AddParameter("@AGTA_ORDER", SqlDbType.Int, 70, oImput.ORDER)
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
#End Region
#Region "MAIN GRUPE"
    ''' <summary>
    ''' Reads every main group. There are no parameters, so all filtering is up to the caller.
    ''' </summary>
    Public Function ARTIKALGRUPEMAIN_GetAll() As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKALGRUPEMAIN_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Reads one main group by AGM_ID into a DataTable, which has no rows when the procedure
    ''' returns none.
    ''' </summary>
    Public Function ARTIKALGRUPEMAIN_GetByID(iID As Integer) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKALGRUPEMAIN_GetByID"
            InitializeCommand()
            AddParameter("@AGM_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Creates a main group from its name alone and returns the procedure's scalar result.
    ''' </summary>
    Public Function ARTIKALGRUPEMAIN_Insert(oImput As FIN_ArticalGrupaMain) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKALGRUPEMAIN_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AGM_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Main groups carry only an ID and a name here, so this update amounts to a rename of the row
    ''' with that ID.
    ''' </summary>
    Public Function ARTIKALGRUPEMAIN_Update(oImput As FIN_ArticalGrupaMain) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKALGRUPEMAIN_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AGM_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@AGM_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Deletes a main group by AGM_ID and discards the scalar result, matching the touch-group
    ''' delete.
    ''' </summary>
    Public Sub ARTIKALGRUPEMAIN_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPEMAIN_Delete"
            InitializeCommand()
            AddParameter("@AGM_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a main group's ID from its name. The name is bound as NVarChar of size 70 after
    ''' CheckString, and the scalar that comes back is assigned to an Integer before being returned.
    ''' </summary>
    Public Function ARTIKALGRUPEMAIN_GetByName(sGrupa As String) As Integer
        Dim iOutput As Integer ' ID

        Try
            SQL = "FIN_ARTIKALGRUPEMAIN_GetByName"

            Command = Nothing
            InitializeCommand()

            AddParameter("@AGM_NAME", SqlDbType.NVarChar, 70, CheckString(sGrupa))
            iOutput = ExecuteScalar()
            Return iOutput

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
#End Region
#Region "ARTIKAL LOKACIJA"
    ''' <summary>
    ''' Reads every article-location row with no parameters.
    ''' </summary>
    Public Function ARTIKLI_LOKACIJE_GetAll() As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKLILOKACIJE_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Reads one location row by its own key, AL_ID, not by article.
    ''' </summary>
    Public Function ARTIKLI_LOKACIJE_GetByID(iID As Integer) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKLILOKACIJE_GetByID"
            InitializeCommand()
            AddParameter("@AL_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Lists the locations of one article. It reads the filter's ARTIKL_ID and binds it directly,
    ''' without a Check call.
    ''' </summary>
    Public Function ARTIKLI_LOKACIJE_GetBy_ART_ID(oFILTER As BASE_FILTER) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKLILOKACIJE_GetbyArtikalID"
            InitializeCommand()
            AddParameter("@ART_ID", SqlDbType.Int, 15, oFILTER.ARTIKL_ID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Assigns an article to a location. Both ART_ID and AL_SL_ID go through CheckInteger, and the
    ''' scalar result is returned.
    ''' </summary>
    Public Function ARTIKLI_LOKACIJE_Insert(oImput As FIN_ArticalLokacija) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKLILOKACIJE_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AL_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID))
            AddParameter("@AL_SL_ID", SqlDbType.Int, 50, CheckInteger(oImput.AL_SL_ID))
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Unlike the touch and main group deletes, this delete hands the procedure's scalar result
    ''' back to the caller.
    ''' </summary>
    Public Function ARTIKLI_LOKACIJE_Delete(iID As Integer) As Integer
        Dim iOutput As Integer ' ID
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLILOKACIJE_Delete"
            InitializeCommand()
            AddParameter("@AL_ID", SqlDbType.Int, 15, iID)
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "ARTIKAL AMBALAZA"
    ''' <summary>
    ''' Reads every packaging row with no parameters.
    ''' </summary>
    Public Function ARTIKLI_AMBALAZA_GetAll() As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKLI_AMBALAZA_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    Public Function ARTIKLI_AMBALAZA_GetByID(iID As Integer) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKLI_AMBALAZA_GetByID"
            InitializeCommand()
            AddParameter("@AA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' The article key is read from the filter's ID field, while the location lookup reads
    ''' ARTIKL_ID, so a caller must set the field that matches the method it calls.
    ''' </summary>
    Public Function ARTIKLI_AMBALAZA_GetBy_ART_ID(oFILTER As BASE_FILTER) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_ARTIKLI_AMBALAZA_GetBy_ART_ID"
            InitializeCommand()
            AddParameter("@ART_ID", SqlDbType.Int, 15, oFILTER.ID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' The bill key is typed as Object and bound straight to an Int parameter with no Check call,
    ''' so the caller's value reaches AddParameter unchanged.
    ''' </summary>
    Public Function BILL_AMBALAZA_GetBy_BILL_ID(iBill_id As Object) As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_BILL_AMBALAZA_GetBy_BILL_ID"
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 15, iBill_id)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' Uses the same bill key as BILL_AMBALAZA_GetBy_BILL_ID but calls a different procedure and
    ''' fills a DataSet, with "DS" passed to FillDataSet.
    ''' </summary>
    Public Function BILL_AMBALAZA_Artikli_GetBy_BILL_ID(iBill_id As Object) As DataSet
        Dim DS As DataSet
        Try
            Command = Nothing
            DS = New DataSet
            SQL = "FIN_BILL_AMBALAZA_ARTIKLI_GetBy_BILL_ID"
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 15, iBill_id)
            FillDataSet(DS, "DS")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DS
    End Function
    ''' <summary>
    ''' Binds the article, the packaging article and a count. The two IDs pass through CheckInteger,
    ''' while the count is bound directly as Decimal with a declared size of 5.
    ''' </summary>
    Public Function ARTIKLI_AMBALAZA_Insert(oImput As FIN_ArticalAmbalaza) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKLI_AMBALAZA_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID))
            AddParameter("@AA_ART_ID_AMBALAZA", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID_AMBALAZA))
            AddParameter("@AA_COUNT_ART_IN_AMBALAZA", SqlDbType.Decimal, 5, oImput.COUNT_ART_IN_AMBALAZA)
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Sends the full row keyed by ID, so every stored field of that packaging entry is supplied on
    ''' each update, not just the ones that changed.
    ''' </summary>
    Public Function ARTIKLI_AMBALAZA_Update(oImput As FIN_ArticalAmbalaza) As Integer
        Dim iOutput As Integer ' ID
        Try
            SQL = "FIN_ARTIKLI_AMBALAZA_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@AA_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@AA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID))
            AddParameter("@AA_ART_ID_AMBALAZA", SqlDbType.Int, 50, CheckInteger(oImput.ART_ID_AMBALAZA))
            AddParameter("@AA_COUNT_ART_IN_AMBALAZA", SqlDbType.Decimal, 5, oImput.COUNT_ART_IN_AMBALAZA)
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return iOutput
    End Function
    ''' <summary>
    ''' Returns the procedure's scalar result, as ARTIKLI_LOKACIJE_Delete does, instead of
    ''' discarding it.
    ''' </summary>
    Public Function ARTIKLI_AMBALAZA_Delete(iID As Integer) As Integer
        Dim iOutput As Integer ' ID
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_AMBALAZA_Delete"
            InitializeCommand()
            AddParameter("@AA_ID", SqlDbType.Int, 15, iID)
            iOutput = ExecuteScalar()
            Return iOutput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "OFFERS"
    ''' <summary>
    ''' Searches offers through a BASE_FILTER. Each field passes through a Check function except
    ''' INDEX, which is bound as is. CompanyID goes through CheckInteger but is declared BigInt,
    ''' ContactID goes through CheckGUID, and the two dates go through CheckDate.
    ''' </summary>
    Public Function OFFERS_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Dim dt As New DataTable
        Try
            SQL = "FIN_OFFERS_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            AddParameter("@YEAR", SqlDbType.Int, 25, CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Writes the EUR rate for one offer and returns the same object it was given. The procedure's
    ''' scalar result is discarded, so the returned offer holds only what the caller passed in.
    ''' </summary>
    Public Function OFFER_Update_EUR_TECAJ(oImput As FIN_Offer) As FIN_Offer
        Try
            SQL = "FIN_OFFERS_Update_EUR_TECAJ"
            Command = Nothing
            InitializeCommand()
            AddParameter("@OFF_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@OFF_EUR_TECAJ", SqlDbType.Decimal, 35, oImput.OFF_EUR_TECAJ)
            ExecuteScalar()
            Return oImput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Reads all offers with no parameters, unlike OFFERS_Get_By_Filter, which narrows by company,
    ''' contact, year, dates, user and search text.
    ''' </summary>
    Public Function OFFERS_GetALL() As DataTable
        Dim DT As DataTable
        Try
            Command = Nothing
            DT = New DataTable
            SQL = "FIN_OFFERS_GetALL"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function
#End Region
End Class

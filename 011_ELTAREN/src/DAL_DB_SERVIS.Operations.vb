' Wraps the stored procedures for service-order operations and their reports, one method per
' procedure, all sharing the Command and SQL state inherited from DAL_Common. Every method runs
' the same steps in the same order: clear Command, set SQL to the procedure name, call
' InitializeCommand, add parameters, then run it with ExecuteScalar, FillDataSet or FillDataTable.
' Insert and Update first save the operation row and then walk its attached article table,
' deciding row by row whether to delete, update or insert each article against the operation's ID.
' Every caught error is rethrown as a new Exception carrying the caught message and the caught
' exception's InnerException.
Imports DRATATO
Imports DRATATO.BASE_FILTER.enums
Imports System.Data.SqlClient

Partial Public Class DAL_DB_SERVIS : Inherits DAL_Common

#Region "SER_Operacije"

#Region " INSERT "

    ''' <summary>
    ''' Saves a new operation and then its article rows, and returns the ID that the insert
    ''' procedure hands back through ExecuteScalar; that same ID becomes the parent of every new
    ''' article row.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_Insert(ByVal oImput As SER_Operacija) As Integer
        Try
            ' Command is cleared and then rebuilt by InitializeCommand from the name in SQL.
            ' Parameters can only be added after InitializeCommand, so this order must be kept in
            ' every method here.
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_OPERACIJE_Insert"
            InitializeCommand()

            AddParameter("@SNO_TEH_ID", SqlDbType.Int, 50, CheckInteger(oImput.TEH_ID))
            AddParameter("@SNO_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.SN_ID))
            AddParameter("@SNO_JM", SqlDbType.NVarChar, 10, CheckString(oImput.JM))
            ' Decimal values go through as they are, with no Check wrapper, unlike the integer,
            ' string, date and image values around them.
            AddParameter("@SNO_PRICE_SAT_VPC_STROJ", SqlDbType.Decimal, 50, oImput.SAT_VPC_STROJ)
            AddParameter("@SNO_PRICE_SAT_NABAVA_STROJ", SqlDbType.Decimal, 50, oImput.SAT_NABAVA_STROJ)
            AddParameter("@SNO_PRICE_SAT_VPC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_VPC_RADNIK)
            AddParameter("@SNO_HOURS_RADNIK", SqlDbType.Decimal, 50, oImput.HOURS_RADNIK)
            AddParameter("@SNO_HOURS_STROJ", SqlDbType.Decimal, 50, oImput.HOURS_STROJ)
            AddParameter("@SNO_USERS_COUNT", SqlDbType.Decimal, 50, oImput.USERS_COUNT)
            AddParameter("@SNO_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNO_HITNO", SqlDbType.Bit, 50, oImput.HITNO)
            AddParameter("@SNO_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.OPIS))
            AddParameter("@SNO_ACTIV_AFTER_SNO_ID", SqlDbType.Int, 10, CheckInteger(oImput.ACTIV_AFTER_SNO_ID))
            AddParameter("@SNO_DATE_PLAN_START", SqlDbType.DateTime, 500, CheckDate(oImput.DATE_PLAN_START))
            AddParameter("@SNO_DATE_PLAN_FINISHED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_PLAN_FINISHED))
            AddParameter("@SNO_DATE_FINISHED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_FINISHED))
            AddParameter("@SNO_SNS_ID", SqlDbType.Int, 50, CheckInteger(oImput.SNS_ID))
            AddParameter("@SNO_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID))
            ' The image goes through its own AddParameter_IMAGE helper, which takes no size
            ' argument.
            AddParameter_IMAGE("@SNO_IMAGE", SqlDbType.Image, CheckImage(oImput.SNO_IMAGE_BYTE_ARR))
            AddParameter("@SNO_PRICE_SAT_NC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_NC_RADNIK)

            AddParameter("@SNO_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)

            ' @SNO_NO_ID is sent only on insert; the update procedure below does not receive it.
            AddParameter("@SNO_NO_ID", SqlDbType.Int, 50, CheckInteger(oImput.SNO_NO_ID))
            ' The scalar the procedure returns is taken as the new operation's ID.
            Dim iSNO_ID As Integer = ExecuteScalar()

            ' The ID is written back onto the caller's object, so after saving, the caller holds
            ' the key that the database assigned.
            oImput.ID = iSNO_ID

            Dim iRB As Integer

            ' With no article table, article handling is skipped. An empty table makes the loop
            ' run zero times.
            If Not oImput.dtImput Is Nothing Then
                Try
                    Dim oItem As SER_OperacijaArticleItem
                    For iRB = 0 To oImput.dtImput.Rows.Count - 1
                        ' Each row is wrapped with the fresh operation ID as its parent, so new
                        ' articles attach to the row that was just inserted.
                        oItem = New SER_OperacijaArticleItem(oImput.dtImput.Rows(iRB), iSNO_ID)

                        ' Rows with an ID above zero already exist and are either deleted or
                        ' updated by their DELETED flag. For example, a row with ID 15 and DELETED
                        ' False is updated, and a row with ID 15 and DELETED True is deleted.
                        If oItem.ID > 0 Then
                            If oItem.DELETED Then
                                oItem.Delete()
                            Else
                                oItem.Update()
                            End If
                        Else
                            ' A new row is inserted only when it is not flagged deleted and has an
                            ' ArticleID above zero. A row with ID 0 and DELETED True, or with
                            ' ArticleID 0, writes nothing. VB's And evaluates both sides here.
                            If Not oItem.DELETED And oItem.ArticleID > 0 Then
                                oItem.Insert()
                            End If
                        End If
                    Next
                Catch ex As Exception
                    ' The message is shown to the user and the exception is rethrown, so the outer
                    ' handler still wraps it and the caller sees the failure instead of a returned
                    ' ID.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Throw
                End Try
            End If

            Return iSNO_ID
        Catch exp As Exception
            ' The wrapper keeps only the message and the caught exception's InnerException, not
            ' the caught exception itself.
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Function

#End Region

#Region " UPDATE "

    Public Function SERVISNINALOZI_OPERACIJE_Update(ByVal oImput As SER_Operacija) As Integer
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_OPERACIJE_Update"
            InitializeCommand()


            AddParameter("@SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SNO_TEH_ID", SqlDbType.Int, 50, CheckInteger(oImput.TEH_ID))
            AddParameter("@SNO_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.SN_ID))
            AddParameter("@SNO_JM", SqlDbType.NVarChar, 10, CheckString(oImput.JM))
            AddParameter("@SNO_PRICE_SAT_VPC_STROJ", SqlDbType.Decimal, 50, oImput.SAT_VPC_STROJ)
            AddParameter("@SNO_PRICE_SAT_NABAVA_STROJ", SqlDbType.Decimal, 50, oImput.SAT_NABAVA_STROJ)
            AddParameter("@SNO_PRICE_SAT_VPC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_VPC_RADNIK)
            AddParameter("@SNO_HOURS_RADNIK", SqlDbType.Decimal, 50, oImput.HOURS_RADNIK)
            AddParameter("@SNO_HOURS_STROJ", SqlDbType.Decimal, 50, oImput.HOURS_STROJ)
            AddParameter("@SNO_USERS_COUNT", SqlDbType.Decimal, 50, oImput.USERS_COUNT)
            AddParameter("@SNO_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNO_HITNO", SqlDbType.Bit, 50, oImput.HITNO)
            AddParameter("@SNO_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.OPIS))
            AddParameter("@SNO_ACTIV_AFTER_SNO_ID", SqlDbType.Int, 10, CheckInteger(oImput.ACTIV_AFTER_SNO_ID))
            AddParameter("@SNO_DATE_PLAN_START", SqlDbType.DateTime, 500, CheckDate(oImput.DATE_PLAN_START))
            AddParameter("@SNO_DATE_PLAN_FINISHED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_PLAN_FINISHED))
            AddParameter("@SNO_DATE_FINISHED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_FINISHED))
            AddParameter("@SNO_SNS_ID", SqlDbType.Int, 50, CheckInteger(oImput.SNS_ID))
            AddParameter("@SNO_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID))
            AddParameter_IMAGE("@SNO_IMAGE", SqlDbType.Image, CheckImage(oImput.SNO_IMAGE_BYTE_ARR))
            AddParameter("@SNO_PRICE_SAT_NC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_NC_RADNIK)
            AddParameter("@SNO_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            ' The scalar result is returned unchanged; this method never assigns it to oImput.ID.
            Dim iSNO_ID As Integer = ExecuteScalar()


            Dim iRB As Integer
            If Not oImput.dtImput Is Nothing Then
                Try
                    Dim oItem As SER_OperacijaArticleItem
                    For iRB = 0 To oImput.dtImput.Rows.Count - 1
                        ' Article rows are parented by oImput.ID, the caller's existing operation
                        ' ID, not by the scalar just returned.
                        oItem = New SER_OperacijaArticleItem(oImput.dtImput.Rows(iRB), oImput.ID)

                        If oItem.ID > 0 Then
                            If oItem.DELETED Then
                                oItem.Delete()
                            Else
                                oItem.Update()
                            End If
                        Else
                            If Not oItem.DELETED And oItem.ArticleID > 0 Then
                                oItem.Insert()
                            End If
                        End If
                    Next
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Throw
                End Try
            End If
            Return iSNO_ID
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Function

    Public Function SERVISNINALOZI_OPERACIJE_Update_SNO_ACTIV_AFTER_SNO_ID(ByVal iNO_ID As Integer, ByVal iSN_ID As Integer, ByVal iACTIV_AFTER_SNO_ID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_OPERACIJE_Update_SNO_ACTIV_AFTER_SNO_ID"
            InitializeCommand()

            AddParameter("@SNO_NO_ID", SqlDbType.Int, 50, iNO_ID)
            AddParameter("@SNO_SN_ID", SqlDbType.Int, 50, iSN_ID)
            AddParameter("@SNO_ACTIV_AFTER_SNO_ID", SqlDbType.Int, 10, iACTIV_AFTER_SNO_ID)

            Dim iSNO_ID As Integer = ExecuteScalar()
            Return iSNO_ID
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Changes an operation's status, taking the operation and status IDs from the filter. The
    ''' acting user comes from the global logged-in user, so mod_Global.G_Korisnik_Logged must be
    ''' set before this is called.
    ''' </summary>
    Public Function SRV_SERVISNINALOZI_OPERACIJE_UpdateStatus(ByVal oImput As DRATATO.BASE_FILTER) As Integer
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_OPERACIJE_UpdateStatus"
            InitializeCommand()


            AddParameter("@SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@SNO_SNS_ID", SqlDbType.Int, 50, CheckInteger(oImput.STATUS_ID))
            ' The user ID is read from global state, not from the filter, so every status change
            ' is recorded against whoever is logged in.
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(mod_Global.G_Korisnik_Logged.ID))
            Dim iID As Integer = ExecuteScalar()
            Return iID
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Function
#End Region

#Region " DELETE "

    ''' <summary>
    ''' Deletes one operation by ID. ExecuteScalar runs the procedure and its result is thrown away.
    ''' </summary>
    Public Sub SERVISNINALOZI_OPERACIJE_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_OPERACIJE_Delete"
            InitializeCommand()

            AddParameter("@SNO_ID", SqlDbType.Int, 15, iID)

            ExecuteScalar()
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Sub

#End Region

#Region " SELECT "

    ''' <summary>
    ''' Loads one operation into a DataSet under the table name "SO", which callers look up by that
    ''' name.
    ''' </summary>
    Function SERVISNINALOZI_OPERACIJE_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim oDataSet As New DataSet

            SQL = "SRV_SERVISNINALOZI_OPERACIJE_GetByID"
            InitializeCommand()

            AddParameter("@SNO_ID", SqlDbType.Int, 15, iID)

            FillDataSet(oDataSet, "SO")

            Return oDataSet
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Filters by user, company, BILL_ID and a date range taken from the filter, and returns the
    ''' result in a DataSet under the table name "rs".
    ''' </summary>
    Function SERVISNINALOZI_OPERACIJE_GetBy_Nalog_ID(ByVal oFilter As DRATATO.BASE_FILTER) As DataSet
        Try
            Command = Nothing
            Dim oDataSet As New DataSet

            SQL = "SRV_SERVISNINALOZI_OPERACIJE_GetBy_Nalog_ID"
            InitializeCommand()

            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@BILL_ID", SqlDbType.Int, 50, CheckInteger(oFilter.BILL_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            FillDataSet(oDataSet, "rs")

            Return oDataSet
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Lists articles for ordering, filtered only by the supplier company ID (CompanyID_DOBAVLJAC),
    ''' not by CompanyID.
    ''' </summary>
    Function SER_ArtikliToOrderFromOperacije(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable

            SQL = "SER_ArtikliToOrderFromOperacije"
            InitializeCommand()
            ' The 600-second timeout can only be set after InitializeCommand, because Command is
            ' Nothing until then.
            Command.CommandTimeout = 600

            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID_DOBAVLJAC))

            FillDataTable(dt)

            Return dt
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Runs the broad operation search and returns a single DataTable. Its parameter list matches
    ''' the V2 method below, so a change to one usually needs the same change in the other.
    ''' </summary>
    Function SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable

            SQL = "SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter"
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            ' @INDEX is passed straight from the filter, without CheckInteger, unlike the other
            ' integer parameters.
            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))
            AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            ' The search text is declared with a size of 50.
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))


            AddParameter("@NALOG_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@TEH_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TEHNOLOGIJA_ID))
            ' @OPER_ID_NO is filled from the filter's general ID property.
            AddParameter("@OPER_ID_NO", SqlDbType.Int, 50, CheckInteger(oFilter.ID))


            FillDataTable(dt)

            Return dt
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Same parameters as the method above, but fills a DataSet under the name "DS". A DataSet can
    ''' hold more than one table, while the method above returns just one.
    ''' </summary>
    Function SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter_V2(ByVal oFilter As DRATATO.BASE_FILTER) As DataSet
        Try
            Command = Nothing
            Dim dt As New DataSet

            SQL = "SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter_V2"
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))
            AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))


            AddParameter("@NALOG_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@TEH_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TEHNOLOGIJA_ID))
            AddParameter("@OPER_ID_NO", SqlDbType.Int, 50, CheckInteger(oFilter.ID))


            FillDataSet(dt, "DS")

            Return dt
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Lists operations filtered only by the user ID in the filter, with the long 600-second
    ''' timeout.
    ''' </summary>
    Function SRV_SERVISNINALOZI_OPERACIJE_GetBy_KorisnikID(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable

            SQL = "SRV_SERVISNINALOZI_OPERACIJE_GetBy_KorisnikID"
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))

            FillDataTable(dt)

            Return dt
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function


#Region "Financijski izvijestaji"


#Region "Račni izvještaji"
    ''' <summary>
    ''' Builds the recapitulation report from contact, company, date range and two index selectors,
    ''' with the long 600-second timeout.
    ''' </summary>
    Function FIN_SO_IZV_REKAPITULACIJA(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable

            SQL = "FIN_SO_IZV_REKAPITULACIJA"
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            ' Both @INDEX and @DATE_INDEX are passed raw from the filter, without CheckInteger.
            AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)
            ' CInt turns the flag into an integer before CheckInteger; a Boolean True becomes -1
            ' and False becomes 0, and the Bit parameter reads any nonzero value as 1.
            AddParameter("@ADD_SN_WITHOUT_SO", SqlDbType.Bit, 50, CheckInteger(CInt(oFilter.ADD_SN_WITHOUT_SO)))

            FillDataTable(dt)

            Return dt
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function

#End Region

#End Region

#End Region

#End Region

End Class

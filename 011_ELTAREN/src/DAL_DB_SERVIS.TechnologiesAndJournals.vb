' Reads and writes records through named database routines: technology groups, technologies and
' their machine and user links, articles on work-order operations, and operation time journals.
' Every method follows one sequence on the shared members Command and SQL: clear Command, put the
' routine name in SQL, call InitializeCommand, add typed parameters with AddParameter, then run
' FillDataTable, ExecuteScalar or ExecuteStoredProcedure. Readers hand back a DataTable created
' inside the call. Writers either return the execute call's result or ignore it. Command and SQL
' belong to the instance, so two of these calls running at once on one instance would overwrite
' each other's command.
Imports DRATATO
Imports DRATATO.mod_Global
Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common

#Region "SER_TehnologijaGrupa"

    ''' <summary>
    ''' Sends the group's name and id to the update routine. Only the id goes through CheckInteger;
    ''' NAZIV is passed as given. The result is whatever ExecuteStoredProcedure returns.
    ''' </summary>
    Public Function TEHNOLOGIJA_GRUPE_Update(ByVal oItem As SER_TehnologijaGrupa) As Integer
        Try
            ' Command is cleared before InitializeCommand so this call does not begin from the
            ' command object the previous call left on the shared member.
            Command = Nothing
            SQL = "TEHNOLOGIJA_GRUPE_Update"

            InitializeCommand()
            AddParameter("@TG_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)

            AddParameter("@TG_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))

            Return ExecuteStoredProcedure()

        Catch ex As Exception
            ' The new exception copies the caught error's message and inner exception. The caught
            ' exception object, its type and its stack trace are not attached, so callers see only
            ' a plain Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a new DataTable filled with the rows the routine yields for one group id.
    ''' </summary>
    Public Function TEHNOLOGIJA_GRUPE_GetByID(ByVal iID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "TEHNOLOGIJA_GRUPE_GetByID"
            InitializeCommand()
            AddParameter("@TG_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike Update, this returns the value of ExecuteScalar rather than ExecuteStoredProcedure.
    ''' </summary>
    Public Function TEHNOLOGIJA_GRUPE_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJA_GRUPE_Delete"
            InitializeCommand()
            AddParameter("@TG_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#End Region

#Region "SER_Tehnologija"

    ''' <summary>
    ''' dt is declared outside Try so the Return after End Try can use it. Any failure is rethrown
    ''' by Catch, so Return is reached only after FillDataTable has completed.
    ''' </summary>
    Public Function TEHNOLOGIJE_GetAll() As DataTable
        Dim dt As DataTable
        Try
            dt = New DataTable
            ' Here SQL is set before Command is cleared, the reverse of the other methods. Both
            ' steps still come before InitializeCommand.
            SQL = "TEHNOLOGIJE_GetAll"

            Command = Nothing

            InitializeCommand()
            FillDataTable(dt)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Sends name, active flag, group id and two hourly prices, and returns ExecuteScalar's value.
    ''' Only GRUPA_ID passes through CheckInteger. The bit flag and both decimals go in unchanged.
    ''' </summary>
    Public Function TEHNOLOGIJE_Insert(ByVal oItem As SER_Tehnologija) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_Insert"

            InitializeCommand()
            AddParameter("@TEH_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
            AddParameter("@TEH_ACTIVE", SqlDbType.Bit, 50, oItem.IS_ACTIVE)
            AddParameter("@TEH_TG_ID", SqlDbType.Int, 50, CheckInteger(oItem.GRUPA_ID))
            AddParameter("@TEH_PRICE_USER_SAT_VPC", SqlDbType.Decimal, 50, oItem.TEH_PRICE_USER_SAT_VPC)
            AddParameter("@TEH_PRICE_USER_SAT_NC", SqlDbType.Decimal, 50, oItem.TEH_PRICE_USER_SAT_NC)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function TEHNOLOGIJE_Update(ByVal oItem As SER_Tehnologija) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_Update"

            InitializeCommand()
            AddParameter("@TEH_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
            AddParameter("@TEH_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))
            AddParameter("@TEH_ACTIVE", SqlDbType.Bit, 50, oItem.IS_ACTIVE)
            AddParameter("@TEH_TG_ID", SqlDbType.Int, 50, CheckInteger(oItem.GRUPA_ID))
            AddParameter("@TEH_PRICE_USER_SAT_VPC", SqlDbType.Decimal, 50, oItem.TEH_PRICE_USER_SAT_VPC)
            AddParameter("@TEH_PRICE_USER_SAT_NC", SqlDbType.Decimal, 50, oItem.TEH_PRICE_USER_SAT_NC)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function TEHNOLOGIJE_GetByID(ByVal iID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "TEHNOLOGIJE_GetByID"
            InitializeCommand()
            AddParameter("@TEH_ID", SqlDbType.Int, 15, iID)

            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one technology by id and returns ExecuteScalar's value.
    ''' </summary>
    Public Function TEHNOLOGIJE_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_Delete"
            InitializeCommand()
            AddParameter("@TEH_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "SER_TehnologijaStroj"

    ''' <summary>
    ''' Adds no parameters, so the table holds every row the routine returns for all technologies.
    ''' </summary>
    Public Function TEHNOLOGIJE_STROJEVI_GetAll() As DataTable
        Dim dt As DataTable
        Try
            dt = New DataTable
            SQL = "TEHNOLOGIJE_STROJEVI_GetAll"

            Command = Nothing

            InitializeCommand()
            FillDataTable(dt)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Creates one technology–machine link from two ids, each passed through CheckInteger, and
    ''' returns ExecuteScalar's value.
    ''' </summary>
    Public Function TEHNOLOGIJE_STROJEVI_Insert(ByVal ID_TEH As Integer, ByVal ID_STROJ As Integer) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_STROJEVI_Insert"

            InitializeCommand()

            AddParameter("@TS_TEH_ID", SqlDbType.Int, 50, CheckInteger(ID_TEH))
            AddParameter("@TS_STROJ_ID", SqlDbType.Int, 50, CheckInteger(ID_STROJ))


            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function TEHNOLOGIJE_STROJEVI_GetByTehID(ByVal iID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "TEHNOLOGIJE_STROJEVI_GetByTehID"
            InitializeCommand()
            AddParameter("@TEH_ID", SqlDbType.Int, 15, iID)

            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes a single link row by its own id, not every link of a technology.
    ''' </summary>
    Public Function TEHNOLOGIJE_STROJEVI_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_STROJEVI_Delete"
            InitializeCommand()
            AddParameter("@TS_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "SER_TehnologijaUSER"

    ''' <summary>
    ''' Adds no parameters and returns all technology–user link rows.
    ''' </summary>
    Public Function TEHNOLOGIJE_USERS_GetAll() As DataTable
        Dim dt As DataTable
        Try
            dt = New DataTable
            SQL = "TEHNOLOGIJE_USERS_GetAll"

            Command = Nothing

            InitializeCommand()
            FillDataTable(dt)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Creates one technology–user link from two ids, each passed through CheckInteger, and returns
    ''' ExecuteScalar's value.
    ''' </summary>
    Public Function TEHNOLOGIJE_USERS_Insert(ByVal ID_TEH As Integer, ByVal ID_USER As Integer) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_USERS_Insert"

            InitializeCommand()

            AddParameter("@TU_TEH_ID", SqlDbType.Int, 50, CheckInteger(ID_TEH))
            AddParameter("@TU_USER_ID", SqlDbType.Int, 50, CheckInteger(ID_USER))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function TEHNOLOGIJE_USERS_GetByTehID(ByVal iID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "TEHNOLOGIJE_USERS_GetByTehID"
            InitializeCommand()
            AddParameter("@TEH_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one technology–user link by its row id.
    ''' </summary>
    Public Function TEHNOLOGIJE_USERS_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "TEHNOLOGIJE_USERS_Delete"
            InitializeCommand()
            AddParameter("@TU_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "SER_OperacijaArticle"
    ''' <summary>
    ''' Adds an article line to an operation and returns ExecuteScalar's value. The editing user
    ''' comes from G_Korisnik_Logged, not from the item, so whoever is logged in when the call runs
    ''' is recorded. Text fields go through CheckString, ids through CheckInteger. Count, price and
    ''' NC are passed unchanged.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_ARTIKLI_Insert(ByVal oImput As SER_OperacijaArticleItem) As Integer
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_ARTIKLI_Insert"

            InitializeCommand()
            AddParameter("@SNOA_SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@SNOA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            ' The description is sent as NVarChar with size 1000, while the unit of measure below
            ' is VarChar with size 10.
            AddParameter("@SNOA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@SNOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SNOA_VPC", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SNOA_JM", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@USR_ID_EDIT", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@SNOA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAX_ID))
            AddParameter("@SNOA_NC", SqlDbType.Decimal, 50, oImput.NC)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub SERVISNINALOZI_OPERACIJE_ARTIKLI_Update(ByVal oImput As SER_OperacijaArticleItem)
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_ARTIKLI_Update"
            InitializeCommand()

            AddParameter("@SNOA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SNOA_SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@SNOA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@SNOA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@SNOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SNOA_VPC", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SNOA_JM", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            ' Unlike Insert, the editing user here is read from the item's USER_ID, so the caller
            ' must set it before calling.
            AddParameter("@USR_ID_EDIT", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNOA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAX_ID))
            AddParameter("@SNOA_NC", SqlDbType.Decimal, 50, oImput.NC)
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rows for one article line, looked up by its own id.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_ARTIKLI_GetByID(ByVal iID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_ARTIKLI_GetByID"
            InitializeCommand()
            AddParameter("@SNOA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function SERVISNINALOZI_OPERACIJE_ARTIKLI_GetBy_Operacija_ID(ByVal iOperacijaID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_ARTIKLI_GetBy_Operacija_ID"
            InitializeCommand()
            AddParameter("@SNO_ID", SqlDbType.Int, 15, iOperacijaID)
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one article line by id. ExecuteScalar's value is discarded because this is a Sub.
    ''' </summary>
    Public Sub SERVISNINALOZI_OPERACIJE_ARTIKLI_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_ARTIKLI_Delete"
            InitializeCommand()
            AddParameter("@SNOA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only SERVISNI_NALOG_ID and OPERACIJA_ID from the filter, each through CheckInteger,
    ''' and ignores every other filter field.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_GetRadniListData(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_GetRadniListData"
            InitializeCommand()
            AddParameter("@SN_ID", SqlDbType.Int, 15, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@SNO_ID", SqlDbType.Int, 15, CheckInteger(oFilter.OPERACIJA_ID))
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function SERVISNINALOZI_OPERACIJE_ARTIKLI_NotRelesedArticalsGetBy_SN_ID(ByVal iSN_ID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_ARTIKLI_NotRelesedArticalsGetBy_SN_ID"
            InitializeCommand()
            AddParameter("@SN_ID", SqlDbType.Int, 15, iSN_ID)
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "SER_JournalItem"
    ''' <summary>
    ''' Adds a time-journal entry to an operation and returns ExecuteScalar's value. The three dates
    ''' pass through CheckDate, ids through CheckInteger and the description through CheckString.
    ''' Hours, count, machine minutes and the checked flag go in unchanged.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_JOURNALS_Insert(ByVal oImput As SER_JournalItem) As Integer
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_JOURNALS_Insert"

            InitializeCommand()

            AddParameter("@SNOJ_SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            ' Start, stop and creation dates are each sent separately; this method does not derive
            ' HOURS from them, so the caller supplies HOURS on its own.
            AddParameter("@SNOJ_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_START))
            AddParameter("@SNOJ_DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_STOP))
            AddParameter("@SNOJ_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_CREATED))
            AddParameter("@SNOJ_HOURS", SqlDbType.Decimal, 1000, oImput.HOURS)
            AddParameter("@SNOJ_DESCRIPTION", SqlDbType.VarChar, 1000, CheckString(oImput.DESCRIPTION))
            AddParameter("@SNOJ_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNOJ_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            AddParameter("@SNOJ_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID))
            AddParameter("@SNOJ_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SNOJ_IS_CHACKED", SqlDbType.Bit, 50, oImput.IS_CHACKED)
            ' Machine minutes are a separate decimal from HOURS, so a journal line can carry both
            ' a person's hours and a machine's minutes.
            AddParameter("@SNOJ_STROJ_MINUTES_WORKED", SqlDbType.Decimal, 1000, oImput.STROJ_MINUTES_WORKED)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub SERVISNINALOZI_OPERACIJE_JOURNALS_Update(ByVal oImput As SER_JournalItem)
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_JOURNALS_Update"
            InitializeCommand()

            AddParameter("@SNOJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SNOJ_SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@SNOJ_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_START))
            AddParameter("@SNOJ_DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_STOP))
            AddParameter("@SNOJ_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_CREATED))
            AddParameter("@SNOJ_HOURS", SqlDbType.Decimal, 1000, oImput.HOURS)
            AddParameter("@SNOJ_DESCRIPTION", SqlDbType.VarChar, 1000, CheckString(oImput.DESCRIPTION))
            AddParameter("@SNOJ_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNOJ_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            AddParameter("@SNOJ_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID))
            AddParameter("@SNOJ_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SNOJ_IS_CHACKED", SqlDbType.Bit, 50, oImput.IS_CHACKED)
            AddParameter("@SNOJ_STROJ_MINUTES_WORKED", SqlDbType.Decimal, 1000, oImput.STROJ_MINUTES_WORKED)

            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rows for one journal entry, looked up by its own id.
    ''' </summary>
    Public Function SERVISNINALOZI_OPERACIJE_JOURNALS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Dim dt As New DataTable
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_JOURNALS_GetByID"
            InitializeCommand()
            AddParameter("@SNOJ_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)

            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one journal entry by id, discarding ExecuteScalar's value.
    ''' </summary>
    Public Sub SERVISNINALOZI_OPERACIJE_JOURNALS_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "SERVISNINALOZI_OPERACIJE_JOURNALS_Delete"
            InitializeCommand()
            AddParameter("@SNOJ_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class

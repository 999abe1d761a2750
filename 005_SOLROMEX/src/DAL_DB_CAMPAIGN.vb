' Wraps the CMP_ stored procedures for campaigns, campaign users, campaign contacts and their
' history, and campaign statuses in one data-access class built on DAL_Common. Every method
' follows the same sequence against state this class does not declare: clear Command, set SQL to
' the procedure name, call InitializeCommand, add parameters, then run ExecuteStoredProcedure,
' ExecuteScalar, FillDataSet or FillDataTable. Command and SQL are shared by all methods of one
' instance, so an instance builds one command at a time. Inserts, and some updates, take the
' current user from G_Korisnik_Logged.ID and times from the local clock rather than from the input
' object.
Imports DRATATO
Imports System.Data.SqlClient

Public Class DAL_DB_CAMPAIGN
    Inherits DAL_Common

    ''''''''''''''''''''''''''''''''''''''''''''''''

    Sub New(ByVal ConString As String)
        ' The connection string goes to DAL_Common unchanged, and this class keeps no connection
        ' state of its own.
        MyBase.New(ConString)
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub Dispose()

        ' Only forwards to the base Dispose, because this class declares no resources of its own.
        MyBase.Dispose()

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNS_Delete(ByVal Campaign_ID As Integer) As Integer

        ' The ID is sent as given, without the CheckInteger wrapping used by insert and update.
        ' The Integer result is whatever ExecuteStoredProcedure returns.
        Try
            ' Command and SQL are not declared in this class. Each method clears Command and sets
            ' SQL before InitializeCommand, and adds parameters only after it, so the parameters
            ' attach to the command built for this procedure.
            Command = Nothing
            SQL = "CMP_CAMPAIGNS_Delete"
            InitializeCommand()
            AddParameter("@CMP_ID", SqlDbType.Int, 15, Campaign_ID)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            ' Callers receive a new plain Exception with the caught message and the caught
            ' exception's InnerException, not the caught exception itself, so its type and stack
            ' trace do not reach them. Every method in this class wraps errors the same way.
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNS_Insert(ByVal oImput As CAMP_Campaign) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNS_Insert"
            InitializeCommand()
            ' Title and description go through CheckString with widths 150 and 1000, and the
            ' assigned user goes through CheckInteger.
            AddParameter("@CMP_NAME", SqlDbType.NVarChar, 150, CheckString(oImput.Campaign_Title))
            AddParameter("@CMP_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oImput.Description))
            AddParameter("@CMP_URS_ID_ASSIGNED", SqlDbType.Int, 50, CheckInteger((oImput.UserAssignedID)))
            ' The creator is always the logged-in user from G_Korisnik_Logged.ID, not a field of
            ' oImput. The creation date below is likewise Now from the local clock.
            AddParameter("@CMP_URS_ID_CREATED", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            ' The status ID is always the constant 0 on insert, so no status from the input object
            ' is used.
            AddParameter("@CMP_CS_ID", SqlDbType.Int, 50, CheckInteger(0))
            AddParameter("@CMP_DATE_END", SqlDbType.DateTime, 50, CheckDate(oImput.Date_End))
            AddParameter("@CMP_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.Date_Start))
            AddParameter("@CMP_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(Now))
            ' Active is passed as is, with no Check wrapper.
            AddParameter("@CMP_ACTIVE", SqlDbType.Bit, 50, oImput.Active)
            ' Insert returns the value of ExecuteScalar, while update and delete return
            ' ExecuteStoredProcedure's result.
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNS_Update(ByVal oImput As CAMP_Campaign) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNS_Update"
            InitializeCommand()
            ' Update sends the insert's fields plus @CMP_ID. The creator comes from
            ' oImput.UserCreatedID instead of the logged-in user, and no creation date is sent.
            AddParameter("@CMP_ID", SqlDbType.Int, 50, CheckInteger(oImput.Campaign_ID))
            AddParameter("@CMP_NAME", SqlDbType.NVarChar, 150, CheckString(oImput.Campaign_Title))
            AddParameter("@CMP_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oImput.Description))
            AddParameter("@CMP_URS_ID_ASSIGNED", SqlDbType.Int, 50, CheckInteger(oImput.UserAssignedID))
            AddParameter("@CMP_URS_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.UserCreatedID))
            AddParameter("@CMP_CS_ID", SqlDbType.Int, 50, CheckInteger(0))
            AddParameter("@CMP_DATE_END", SqlDbType.DateTime, 50, CheckDate(oImput.Date_End))
            AddParameter("@CMP_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.Date_Start))
            AddParameter("@CMP_ACTIVE", SqlDbType.Bit, 50, oImput.Active)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNS_GetByID(ByVal CAMPAIGN_ID As Integer) As DataSet

        Try
            ' Assigning to the function name makes this DataSet the return value, and FillDataSet
            ' loads the result into a table named "Campaign". If any step throws, the wrapped
            ' exception propagates and no DataSet is returned.
            CAMPAIGNS_GetByID = New DataSet
            SQL = "CMP_CAMPAIGNS_GetByID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@CMP_ID", SqlDbType.Int, 15, CAMPAIGN_ID)
            FillDataSet(CAMPAIGNS_GetByID, "Campaign")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function


    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNS_GetByFILTER(ByVal oFilter As BASE_FILTER) As DataTable

        Try
            CAMPAIGNS_GetByFILTER = New DataTable
            SQL = "CMP_CAMPAIGNS_GetByFILTER"
            Command = Nothing
            InitializeCommand()
            ' The filter dates and the user go through CheckDate and CheckInteger, but INDEX is
            ' passed raw.
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            FillDataTable(CAMPAIGNS_GetByFILTER)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNS_GetAll() As DataTable

        Try
            ' No parameters are added, so the full result of CMP_CAMPAIGNS_GetAll fills the
            ' returned table.
            CAMPAIGNS_GetAll = New DataTable
            SQL = "CMP_CAMPAIGNS_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(CAMPAIGNS_GetAll)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    '''''''''''''''''''''''CAMPAIGN USERS''''''''''''''''''''''''''''
    Public Function CAMPAIGNUSERS_Insert(ByVal oImput As CAMP_UrerRight) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNUSERS_Insert"
            InitializeCommand()
            ' Links a user to a campaign, with the administrate flag passed raw. The result comes
            ' from ExecuteScalar, as with the campaign insert.
            AddParameter("@CU_CAMPAIGN_ID", SqlDbType.Int, 50, CheckInteger(oImput.CAMPAIGN_ID))
            AddParameter("@CU_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@CU_CAN_ADMINISTRATE", SqlDbType.Bit, 50, oImput.CanAdministrate)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNUSERS_Update(ByVal oImput As CAMP_UrerRight) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNUSERS_Update"
            InitializeCommand()
            ' @CU_ID selects the link row, and the campaign, user and flag are all sent again.
            AddParameter("@CU_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@CU_CAMPAIGN_ID", SqlDbType.Int, 50, CheckInteger(oImput.CAMPAIGN_ID))
            AddParameter("@CU_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@CU_CAN_ADMINISTRATE", SqlDbType.Bit, 50, oImput.CanAdministrate)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNUSERS_GetByCampaign_ID(ByVal iID As Integer) As DataTable

        ' The table is declared outside the Try and returned after it. Because the catch always
        ' rethrows, the Return runs only after FillDataTable has succeeded.
        Dim nDataTable As DataTable
        Try
            Command = Nothing
            nDataTable = New DataTable
            SQL = "CMP_CAMPAIGNUSERS_GetByCampaign_ID"
            InitializeCommand()
            AddParameter("@CMP_ID", SqlDbType.Int, 15, iID)
            FillDataTable(nDataTable)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
        Return nDataTable
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNUSERS_GetByID(ByVal iID As Integer) As DataTable

        ' Same structure as the lookup by campaign, but keyed by the link's own @CU_ID.
        Dim nDataTable As DataTable
        Try
            Command = Nothing
            nDataTable = New DataTable
            SQL = "CMP_CAMPAIGNUSERS_GetByID"
            InitializeCommand()
            AddParameter("@CU_ID", SqlDbType.Int, 15, iID)
            FillDataTable(nDataTable)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
        Return nDataTable
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNUSERS_Delete(ByVal iID As Integer) As Integer
        ' Deleting a user link uses ExecuteScalar, whereas campaign and contact deletes use
        ' ExecuteStoredProcedure, so the returned Integer comes from a different base call.
        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNUSERS_Delete"
            InitializeCommand()
            AddParameter("@CU_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_Delete(ByVal CC_ID As Integer) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNSCONTACTS_Delete"
            InitializeCommand()
            ' Removes one campaign-contact row, identified by its CC_ID.
            AddParameter("@CC_ID", SqlDbType.Int, 15, CC_ID)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_Insert(ByVal oCampItem As CAMP_CampaignItem) As Integer

        Try
            SQL = "CMP_CAMPAIGNSCONTACTS_Insert"
            Command = Nothing
            InitializeCommand()
            ' Contact, company and group are each wrapped in a Check function. Company is typed
            ' BigInt but routed through CheckInteger, and the campaign ID is sent unwrapped.
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oCampItem.Contact_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oCampItem.Company_ID))
            AddParameter("@GROUP_ID", SqlDbType.Int, 15, CheckInteger(oCampItem.Grupa_ID))
            AddParameter("@CAMPAIGN_ID", SqlDbType.Int, 20, oCampItem.Campaign_ID)
            ' DATE_MODIFIED and DATE_ENTERED each call Now separately, so they can differ by a few
            ' ticks. Both the modifying user and the creating user are the logged-in user.
            AddParameter("@DATE_MODIFIED", SqlDbType.DateTime, 20, Now)
            AddParameter("@MODIFIED_USER_ID", SqlDbType.Int, 20, G_Korisnik_Logged.ID)
            AddParameter("@DATE_ENTERED", SqlDbType.DateTime, 15, Now)
            AddParameter("@CREATED_BY", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            ' New rows are sent with no status (DBNull) and a Deleted bit of 0.
            AddParameter("@STATUS_ID", SqlDbType.Int, 15, DBNull.Value)
            AddParameter("@DELETED", SqlDbType.Bit, 1, 0)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_Update(ByVal oCampItem As CAMP_CampaignItem) As Integer

        Try
            SQL = "CMP_CAMPAIGNSCONTACTS_Update"
            Command = Nothing
            InitializeCommand()
            ' Unlike insert, update targets an existing row by @CC_ID and sends no campaign ID. It
            ' uses oCampItem.StatusDate as the modification date rather than Now.
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oCampItem.Contact_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 15, CheckInteger(oCampItem.Company_ID))
            AddParameter("@GROUP_ID", SqlDbType.Int, 15, CheckInteger(oCampItem.Grupa_ID))
            AddParameter("@CC_ID", SqlDbType.Int, 15, oCampItem.CC_ID)
            AddParameter("@STATUS_ID", SqlDbType.Int, 20, CheckInteger(oCampItem.Status_ID))
            AddParameter("@DATE_MODIFIED", SqlDbType.DateTime, 20, oCampItem.StatusDate)
            AddParameter("@USER_ID_MODIFIED", SqlDbType.Int, 20, G_Korisnik_Logged.ID)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_UpdateStatus(ByVal oCampiTEM As CAMP_CampaignItem) As Integer

        Try
            SQL = "CMP_CAMPAIGNSCONTACTS_UpdateStatus"
            Command = Nothing
            InitializeCommand()
            ' Narrower than CAMPAIGNSCONTACTS_Update: it sends only the status, its date and the
            ' logged-in user, and Status_ID is passed without CheckInteger.
            AddParameter("@CC_ID", SqlDbType.Int, 15, oCampiTEM.CC_ID)
            AddParameter("@STATUS_ID", SqlDbType.Int, 20, oCampiTEM.Status_ID)
            AddParameter("@DATE_MODIFIED", SqlDbType.DateTime, 20, oCampiTEM.StatusDate)
            AddParameter("@USER_ID_MODIFIED", SqlDbType.Int, 20, G_Korisnik_Logged.ID)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_UpdateNote(ByVal oCampiTEM As CAMP_CampaignItem) As Integer

        Try
            SQL = "CMP_CAMPAIGNSCONTACTS_UpdateNote"
            Command = Nothing
            InitializeCommand()
            ' Sets the note reference on one campaign-contact row, with NoteID passed as a GUID
            ' without CheckGUID.
            AddParameter("@CC_ID", SqlDbType.Int, 15, oCampiTEM.CC_ID)
            AddParameter("@CC_NOTE_ID", SqlDbType.UniqueIdentifier, 20, oCampiTEM.NoteID)
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_GetBy_CMP_ID(ByVal Company_ID As Integer) As DataSet

        Try
            ' Despite its name, Company_ID is sent as @CMP_ID, the campaign key used elsewhere in
            ' this class. The rows land in a DataSet table named "CampaignContacts".
            CAMPAIGNSCONTACTS_GetBy_CMP_ID = New DataSet
            SQL = "CMP_CAMPAIGNSCONTACTS_GetBy_CMP_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@CMP_ID", SqlDbType.Int, 15, Company_ID)
            FillDataSet(CAMPAIGNSCONTACTS_GetBy_CMP_ID, "CampaignContacts")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSCONTACTS_GetBy_CC_ID(ByVal Company_ID As Integer) As DataTable

        Try
            ' Here Company_ID is sent as @CC_ID to CMP_CAMPAIGNSCONTACTS_GetByID, so it selects by
            ' campaign-contact key.
            CAMPAIGNSCONTACTS_GetBy_CC_ID = New DataTable
            SQL = "CMP_CAMPAIGNSCONTACTS_GetByID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@CC_ID", SqlDbType.Int, 15, Company_ID)
            FillDataTable(CAMPAIGNSCONTACTS_GetBy_CC_ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSHISTORY_GetBy_CC_ID(ByVal CAMPAIGNS_CONTACTS_ID As Integer) As DataTable

        Try
            ' Returns the history rows for one campaign-contact row, keyed by @CC_ID.
            CAMPAIGNSHISTORY_GetBy_CC_ID = New DataTable
            SQL = "CMP_CAMPAIGNSHISTORY_GetBy_CC_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@CC_ID", SqlDbType.Int, 15, CAMPAIGNS_CONTACTS_ID)
            FillDataTable(CAMPAIGNSHISTORY_GetBy_CC_ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'STATUSES
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSTATUSES_GetAll() As DataTable

        Try
            ' Takes no parameters, like CAMPAIGNS_GetAll.
            CAMPAIGNSTATUSES_GetAll = New DataTable
            SQL = "CMP_CAMPAIGNSTATUSES_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(CAMPAIGNSTATUSES_GetAll)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSTATUSES_Insert(ByVal oStatus As CAMP_Status) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNSTATUSES_Insert"
            InitializeCommand()
            ' The status name is passed unchecked with width 50, and the result comes from
            ' ExecuteScalar.
            AddParameter("@CS_NAME", SqlDbType.NVarChar, 50, oStatus.NAZIV)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSTATUSES_Update(ByVal oStatus As CAMP_Status) As Integer

        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNSTATUSES_Update"
            InitializeCommand()
            AddParameter("@CS_NAME", SqlDbType.NVarChar, 50, oStatus.NAZIV)
            ' The ID goes through CheckInteger while the name beside it is sent unchecked.
            AddParameter("@CS_ID", SqlDbType.Int, 50, CheckInteger(oStatus.ID))
            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function CAMPAIGNSTATUSES_GetByID(ByVal iID As Integer) As DataTable

        Dim nDataTable As DataTable
        Try
            Command = Nothing
            nDataTable = New DataTable
            SQL = "CMP_CAMPAIGNSTATUSES_GetByID"
            InitializeCommand()
            ' The status ID is sent as given, and the same declare-outside-Try pattern means a
            ' table is returned only on success.
            AddParameter("@CS_ID", SqlDbType.Int, 15, iID)
            FillDataTable(nDataTable)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
        Return nDataTable
    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'DELETE STATUS
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub CAMPAIGNSTATUSES_Delete(ByVal iID As Integer)

        ' As a Sub, it discards the ExecuteScalar result, so callers get no value back. Failures
        ' still surface as the wrapped exception.
        Try
            Command = Nothing
            SQL = "CMP_CAMPAIGNSTATUSES_Delete"
            InitializeCommand()
            AddParameter("@CS_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

End Class

' Wraps a set of database procedures for projects, phases, tasks, task assignees, costs, incomes,
' work journal entries, project user rights and list values, one method per procedure. Each data
' method takes the same path: it clears the inherited Command, puts the procedure name in SQL,
' calls InitializeCommand, and adds typed parameters built from an entity or a BASE_FILTER. It
' then runs FillDataTable, FillDataSet, ExecuteScalar or ExecuteStoredProcedure from DAL_Common.
' SQL and Command belong to the instance and every call rewrites them, so calls on one instance
' must run one after another, never interleaved. Several methods read G_Korisnik_Logged.ID from
' the imported mod_Global module instead of taking a user from their arguments.
Imports DRATATO.mod_Global

''' <summary>
''' Everything a call needs comes from DAL_Common: the Command and SQL members, InitializeCommand,
''' AddParameter, the Check helpers and the fill and execute routines. This class declares no fields
''' of its own, so all per-call state sits in those inherited members.
''' </summary>
Public Class DAL_DB_PROJECT
    Inherits DRATATO.DAL_Common
    ''' <summary>
    ''' Passes ConString unchanged to DAL_Common. Nothing here checks it, so an empty or wrong
    ''' connection string only shows up when a later method reaches the database.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Declared Overloads with the same signature as the base member, so it hides the base Dispose
    ''' rather than overriding it. A call made through a DAL_Common variable goes straight to the
    ''' base. Both routes end the same way only while this body just forwards to MyBase.Dispose;
    ''' cleanup added here would be skipped by base-typed callers.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#Region "PROJECTS"
    ''' <summary>
    ''' Takes no parameters and returns a DataTable created with New, so a procedure that yields no
    ''' rows gives the caller an empty table, not Nothing.
    ''' </summary>
    Public Function PROJECTS_GetALL() As DataTable
        Try
            ' Drops the reference to the command object the previous call on this instance built,
            ' together with the parameters added to it. Every data method does this, and sets SQL,
            ' before InitializeCommand; keep that order in any new method.
            Command = Nothing

            Dim dtblLocal As New DataTable

            SQL = "PM_PROJECTS_GetALL"

            InitializeCommand()
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the same message and the caught exception's
            ' InnerException. The caught exception itself is not attached, so its type (for
            ' example a SqlException) and its stack trace never reach the caller, who can only
            ' catch Exception. Every data method in this class ends with this same wrapping.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Maps a PROJ_Project onto the parameters of PM_PROJECTS_Insert. It returns the single value
    ''' the procedure yields through ExecuteScalar, converted to Integer by the function's return
    ''' type. PROJECT_Update repeats this list field for field, so a column added here usually needs
    ''' the same line there.
    ''' </summary>
    Public Function PROJECT_Insert(ByVal oImput As PROJ_Project) As Integer
        Try
            SQL = "PM_PROJECTS_Insert"
            Command = Nothing
            InitializeCommand()
            ' Text, date, integer-key and GUID fields go through CheckString, CheckDate,
            ' CheckInteger and CheckGUID. IsActive, BUDGET_PLANED and the Bit flags go in as they
            ' are. When you edit a field, keep the same wrapper in Insert and Update so both
            ' procedures receive matching values.
            AddParameter("@PROJ_NAZIV", SqlDbType.NVarChar, 150, CheckString(oImput.Title))
            AddParameter("@PROJ_START", SqlDbType.DateTime, 15, CheckDate(oImput.Date_Start))
            AddParameter("@PROJ_END", SqlDbType.DateTime, 15, CheckDate(oImput.Date_End))
            AddParameter("@PROJ_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oImput.Description))
            ' @PROJ_ACTIVE is declared Int, while the delivery flags below are declared Bit. The
            ' SqlDbType must agree with what the procedure declares for each name.
            AddParameter("@PROJ_ACTIVE", SqlDbType.Int, 25, oImput.IsActive)
            AddParameter("@PROJ_BUDGET_PLANED", SqlDbType.Decimal, 18, oImput.BUDGET_PLANED)
            AddParameter("@PROJ_USR_ID_RESPONSIBLE", SqlDbType.Int, 35, CheckInteger(oImput.UserAssignedID))
            AddParameter("@PROJ_COMP_ID", SqlDbType.Int, 35, CheckInteger(oImput.COMPANY_ID))

            ' NOTE_ID and CONTACT_ID are GUID keys and pass through CheckGUID. OFFER_ID in the
            ' next line is an integer key and passes through CheckInteger.
            AddParameter("@PROJ_NOTE_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.NOTE_ID))
            AddParameter("@PROJ_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@PROJ_OFFER_ID", SqlDbType.Int, 35, CheckInteger(oImput.OFFER_ID))

            ' The five DEL_ flags and PRYORITY are all sent as Bit with no Check wrapper. Whatever
            ' the properties hold reaches AddParameter unchanged.
            AddParameter("@PROJ_DEL_OFFICE", SqlDbType.Bit, 35, oImput.DEL_OFFICE)
            AddParameter("@PROJ_DEL_EMAIL", SqlDbType.Bit, 35, oImput.DEL_EMAIL)
            AddParameter("@PROJ_DEL_MAIL", SqlDbType.Bit, 35, oImput.DEL_MAIL)
            AddParameter("@PROJ_DEL_PERSONAL", SqlDbType.Bit, 35, oImput.DEL_PERSONAL)
            AddParameter("@PROJ_DEL_COURIER", SqlDbType.Bit, 35, oImput.DEL_COURIER)
            AddParameter("@PROJ_PRYORITY", SqlDbType.Bit, 35, oImput.PRYORITY)

            AddParameter("@PROJ_PAYMENT_ID", SqlDbType.Int, 35, CheckInteger(oImput.PAYMENT_ID))
            ' COPY_NUM and APOSTILLE are sent as NVarChar text of declared size 50, not as
            ' numbers.
            AddParameter("@PROJ_COPY_NUM", SqlDbType.NVarChar, 50, CheckString(oImput.COPY_NUM))
            AddParameter("@PROJ_APOSTILLE", SqlDbType.NVarChar, 50, CheckString(oImput.APOSTILLE))
            AddParameter("@PROJ_TYPE_ID", SqlDbType.Int, 35, CheckInteger(oImput.TYPE_ID))
            AddParameter("@PROJ_STATUS_ID", SqlDbType.Int, 35, CheckInteger(oImput.STATUS_ID))


            ' ExecuteScalar yields one value. The Integer return type converts it implicitly, so a
            ' result that cannot be read as an integer fails here and surfaces through the Catch
            ' below.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECT_Update(ByVal oImput As PROJ_Project) As Integer
        Try
            SQL = "PM_PROJECTS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PROJ_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@PROJ_NAZIV", SqlDbType.NVarChar, 150, CheckString(oImput.Title))
            AddParameter("@PROJ_START", SqlDbType.DateTime, 15, CheckDate(oImput.Date_Start))
            AddParameter("@PROJ_END", SqlDbType.DateTime, 15, CheckDate(oImput.Date_End))
            AddParameter("@PROJ_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oImput.Description))
            AddParameter("@PROJ_ACTIVE", SqlDbType.Int, 25, oImput.IsActive)
            AddParameter("@PROJ_BUDGET_PLANED", SqlDbType.Decimal, 18, oImput.BUDGET_PLANED)
            AddParameter("@PROJ_USR_ID_RESPONSIBLE", SqlDbType.Int, 35, CheckInteger(oImput.UserAssignedID))
            AddParameter("@PROJ_COMP_ID", SqlDbType.Int, 35, CheckInteger(oImput.COMPANY_ID))

            AddParameter("@PROJ_NOTE_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.NOTE_ID))
            AddParameter("@PROJ_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@PROJ_OFFER_ID", SqlDbType.Int, 35, CheckInteger(oImput.OFFER_ID))

            AddParameter("@PROJ_DEL_OFFICE", SqlDbType.Bit, 35, oImput.DEL_OFFICE)
            AddParameter("@PROJ_DEL_EMAIL", SqlDbType.Bit, 35, oImput.DEL_EMAIL)
            AddParameter("@PROJ_DEL_MAIL", SqlDbType.Bit, 35, oImput.DEL_MAIL)
            AddParameter("@PROJ_DEL_PERSONAL", SqlDbType.Bit, 35, oImput.DEL_PERSONAL)
            AddParameter("@PROJ_DEL_COURIER", SqlDbType.Bit, 35, oImput.DEL_COURIER)
            AddParameter("@PROJ_PRYORITY", SqlDbType.Bit, 35, oImput.PRYORITY)

            AddParameter("@PROJ_PAYMENT_ID", SqlDbType.Int, 35, CheckInteger(oImput.PAYMENT_ID))
            AddParameter("@PROJ_COPY_NUM", SqlDbType.NVarChar, 50, CheckString(oImput.COPY_NUM))
            AddParameter("@PROJ_APOSTILLE", SqlDbType.NVarChar, 50, CheckString(oImput.APOSTILLE))
            AddParameter("@PROJ_TYPE_ID", SqlDbType.Int, 35, CheckInteger(oImput.TYPE_ID))
            AddParameter("@PROJ_STATUS_ID", SqlDbType.Int, 35, CheckInteger(oImput.STATUS_ID))

            ' Returns the ExecuteScalar value as Integer. The user-right, task-assignee and
            ' journal updates use ExecuteStoredProcedure instead and return nothing.
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTS_GetByFILTER(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim dtblLocal As New DataTable

            SQL = "PM_PROJECTS_GetByFILTER"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_INDEX", SqlDbType.Int, 25, CheckInteger(oFilter.DATE_INDEX))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            ' INDEX is the one integer filter field here not passed through CheckInteger; its raw
            ' value reaches the procedure.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@STATUS_ID", SqlDbType.Int, 25, CheckInteger(oFilter.STATUS_ID))
            ' @COMPANY_ID is BigInt for this procedure but Int in the journal filter methods. The
            ' type follows each procedure's own declaration even though both read
            ' oFilter.CompanyID.
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oFilter.ContactID))

            FillDataTable(dtblLocal)
            Return dtblLocal

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTS_EXPENSE_INCOM_FILTER(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim dtblLocal As New DataTable

            SQL = "PM_PROJECT_EXPENSE_INCOM_FILTER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@PLACANJE_TIP", SqlDbType.Int, 25, CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@PROJECT_ID", SqlDbType.Int, 25, CheckInteger(oFilter.PROJECT_ID))
            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns a DataSet rather than a DataTable, filled through FillDataSet with "ALL" as its
    ''' second argument. Callers read the results through the set's Tables collection.
    ''' </summary>
    Public Function PROJECT_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            ' Despite the name, dtblLocal here is a DataSet. The same holds in the print,
            ' recapitulation and user-task methods below.
            Dim dtblLocal As New DataSet
            SQL = "PM_PROJECTS_GetByID"

            InitializeCommand()
            AddParameter("@PROJ_ID", SqlDbType.Int, 15, iID)
            FillDataSet(dtblLocal, "ALL")

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Runs the delete through ExecuteScalar and discards the value. Nothing here reports whether a
    ''' row matched, so deleting an ID that does not exist raises no error from this code.
    ''' </summary>
    Public Sub PROJECT_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTS_Delete"

            InitializeCommand()
            AddParameter("@PROJ_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function PROJECT_PRINT_GetByProjectID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim dtblLocal As New DataSet
            SQL = "PM_PROJECT_PRINT_GetByProjectID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataSet(dtblLocal, "ALL")

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJEKT_REKAPITULACIJA_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim dtblLocal As New DataSet
            SQL = "PM_REKAPITULACIJA_PROJEKTA_GetByID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataSet(dtblLocal, "ALL")

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "PROJECT JOURNAL"
    ''' <summary>
    ''' Sends the same five parameters as PROJECTJOURNAL_GetByFilter_GroupProject; only the
    ''' procedure name differs. A change to the filter fields usually belongs in both methods.
    ''' </summary>
    Public Function PROJECTJOURNAL_GetByFilter_GroupNarucitelj(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim dtblLocal As New DataTable

            SQL = "PM_PROJECTJOURNAL_GetByFilter_GroupNarucitelj"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USER_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CompanyID))
            ' INDEX goes in unwrapped, as in the project filter above.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)

            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Twin of the method above with an identical parameter list. The procedure named in SQL is the
    ''' only thing that separates the two results.
    ''' </summary>
    Public Function PROJECTJOURNAL_GetByFilter_GroupProject(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim dtblLocal As New DataTable

            SQL = "PM_PROJECTJOURNAL_GetByFilter_GroupProject"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USER_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)

            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "PROJECTUSERS"
    ''' <summary>
    ''' Sends a project ID, a user ID and two Bit rights for PM_PROJECTUSERS_Insert. Returns the
    ''' ExecuteScalar value as Integer.
    ''' </summary>
    Public Function PROJECTUSERS_Insert(ByVal oImput As PROJ_UserRight) As Integer
        Try
            Command = Nothing
            SQL = "PM_PROJECTUSERS_Insert"

            InitializeCommand()

            AddParameter("@PU_PROJECT_ID", SqlDbType.Int, 50, CheckInteger(oImput.PROJECT_ID))
            AddParameter("@PU_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            ' CanAdministrate and CanApproveCostsIncome are sent as Bit without a Check wrapper.
            AddParameter("@PU_CAN_ADMINISTRATE", SqlDbType.Bit, 50, oImput.CanAdministrate)
            AddParameter("@PU_CAN_APPROVE_COSTS_INCOME", SqlDbType.Bit, 50, oImput.CanApproveCostsIncome)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTUSERS_Update(ByVal oImput As PROJ_UserRight)
        Try
            Command = Nothing
            SQL = "PM_PROJECTUSERS_Update"

            InitializeCommand()
            AddParameter("@PU_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@PU_PROJECT_ID", SqlDbType.Int, 50, CheckInteger(oImput.PROJECT_ID))
            AddParameter("@PU_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@PU_CAN_ADMINISTRATE", SqlDbType.Bit, 50, oImput.CanAdministrate)
            AddParameter("@PU_CAN_APPROVE_COSTS_INCOME", SqlDbType.Bit, 50, oImput.CanApproveCostsIncome)
            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function PROJECTUSERS_GetByPROJECT_ID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTUSERS_GetByPROJECT_ID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The procedure name here is singular, PM_PROJECTUSER_GetByID, unlike the plural
    ''' PM_PROJECTUSERS_ prefix used in the rest of this region.
    ''' </summary>
    Public Function PROJECTUSERS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTUSER_GetByID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTUSERS_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTUSERS_Delete"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "PROJECT TASK"
    Public Function PROJECTTASKS_GetByProjectID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKS_GetByProjectID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKS_Insert(ByVal oImput As PROJ_Task) As Integer
        Try
            SQL = "PM_PROJECTTASKS_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PT_PROJ_ID", SqlDbType.Int, 8, CheckInteger(oImput.PROJ_ID))            'PROJECTS
            AddParameter("@PT_PF_ID", SqlDbType.Int, 8, CheckInteger(oImput.PHASE_ID))
            ' DONE_PERCENTAGE is sent unwrapped as Int; a value of 40 arrives as 40. No range
            ' check happens here, so a value outside 0 to 100 reaches the procedure as given.
            AddParameter("@PT_PERCENTAGE", SqlDbType.Int, 8, oImput.DONE_PERCENTAGE)
            AddParameter("@PT_TASK_PLANED_HOURS", SqlDbType.Int, 8, CheckInteger(oImput.PLANED_HOURS))
            AddParameter("@PT_ORDER", SqlDbType.Int, 8, CheckInteger(oImput.RedniBr))            'RedniBr
            AddParameter("@PT_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NASLOV))        'NASLOV
            AddParameter("@PT_DATE_START", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_PLANED_START))
            AddParameter("@PT_DATE_END", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_PLANED_END))
            AddParameter("@PT_DATE_FINISHED", SqlDbType.DateTime, 15, CheckDate(oImput.DAT_ZAVRSETKA))
            AddParameter("@PT_DATE_ODOBRENJA", SqlDbType.DateTime, 15, CheckDate(oImput.DAT_ODOBRENJA))
            AddParameter("@PT_DESCRIPTION", SqlDbType.NVarChar, 2500, CheckString(oImput.OPIS_ZAHTJEVA)) 'OPIS_ZAHTJEVA
            AddParameter("@PT_PLANED_BUDGET", SqlDbType.Decimal, 18, oImput.PLANED_BUDGET)
            AddParameter("@PT_PLANED_INCOME", SqlDbType.Decimal, 18, oImput.PLANED_INCOME)
            ' The user for @PT_USER_ID comes from G_Korisnik_Logged.ID, not from oImput, so the
            ' value depends on global state at call time. If G_Korisnik_Logged is an unset object
            ' reference, reading .ID fails before anything is sent.
            AddParameter("@PT_USER_ID", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@PT_USER_ID_ODGOVORAN", SqlDbType.Int, 35, CheckInteger(oImput.KOR_DOD_ID))
            AddParameter("@PT_STATUS_ID", SqlDbType.Int, 35, CheckInteger(oImput.STATUS_ID))
            AddParameter("@PT_LIST_ITEM_IN_ID", SqlDbType.Int, 35, CheckInteger(oImput.LIST_ITEM_IN_ID))
            AddParameter("@PT_LIST_ITEM_OUT_ID", SqlDbType.Int, 35, CheckInteger(oImput.LIST_ITEM_OUT_ID))

            ' The three COUNT_ values and the two planned amounts above are Decimal and go in
            ' without a Check wrapper.
            AddParameter("@PT_COUNT_ASSESSMENT", SqlDbType.Decimal, 18, oImput.COUNT_ASSESSMENT)
            AddParameter("@PT_COUNT_DONE", SqlDbType.Decimal, 18, oImput.COUNT_DONE)
            AddParameter("@PT_COUNT_FACTURED", SqlDbType.Decimal, 18, oImput.COUNT_FACTURED)
            AddParameter("@PT_TASK_TIP_ID", SqlDbType.Int, 35, CheckInteger(oImput.TASK_TIP_ID))
            ' PT_IS_CONFIRMED is sent as Bit without a wrapper. This insert sends no approver
            ' field; only the update does.
            AddParameter("@PT_IS_CONFIRMED", SqlDbType.Bit, 18, oImput.PT_IS_CONFIRMED)

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKS_Update(ByVal oImput As PROJ_Task) As Integer
        Try
            SQL = "PM_PROJECTTASKS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PT_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@PT_PROJ_ID", SqlDbType.Int, 8, CheckInteger(oImput.PROJ_ID))
            AddParameter("@PT_PF_ID", SqlDbType.Int, 8, CheckInteger(oImput.PHASE_ID))
            AddParameter("@PT_PERCENTAGE", SqlDbType.Int, 8, oImput.DONE_PERCENTAGE)
            AddParameter("@PT_TASK_PLANED_HOURS", SqlDbType.Int, 8, CheckInteger(oImput.PLANED_HOURS))
            AddParameter("@PT_ORDER", SqlDbType.Int, 8, CheckInteger(oImput.RedniBr))            'RedniBr
            AddParameter("@PT_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NASLOV))        'NASLOV
            AddParameter("@PT_DATE_START", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_PLANED_START))
            AddParameter("@PT_DATE_END", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_PLANED_END))
            AddParameter("@PT_DATE_FINISHED", SqlDbType.DateTime, 15, CheckDate(oImput.DAT_ZAVRSETKA))
            AddParameter("@PT_DATE_ODOBRENJA", SqlDbType.DateTime, 15, CheckDate(oImput.DAT_ODOBRENJA))
            AddParameter("@PT_DESCRIPTION", SqlDbType.NVarChar, 2500, CheckString(oImput.OPIS_ZAHTJEVA)) 'OPIS_ZAHTJEVA
            AddParameter("@PT_PLANED_BUDGET", SqlDbType.Decimal, 18, oImput.PLANED_BUDGET)
            AddParameter("@PT_PLANED_INCOME", SqlDbType.Decimal, 18, oImput.PLANED_INCOME)
            ' As on insert, @PT_USER_ID is G_Korisnik_Logged.ID at the time of this call. Every
            ' update therefore sends the current user, whoever first created the task.
            AddParameter("@PT_USER_ID", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@PT_USER_ID_ODGOVORAN", SqlDbType.Int, 35, CheckInteger(oImput.KOR_DOD_ID))
            AddParameter("@PT_USER_ID_ODOBRENJA", SqlDbType.Int, 35, CheckInteger(oImput.KOR_ODOBRIO_ID))
            AddParameter("@PT_STATUS_ID", SqlDbType.Int, 35, CheckInteger(oImput.STATUS_ID))
            AddParameter("@PT_LIST_ITEM_IN_ID", SqlDbType.Int, 35, CheckInteger(oImput.LIST_ITEM_IN_ID))
            AddParameter("@PT_LIST_ITEM_OUT_ID", SqlDbType.Int, 35, CheckInteger(oImput.LIST_ITEM_OUT_ID))

            AddParameter("@PT_COUNT_ASSESSMENT", SqlDbType.Decimal, 18, oImput.COUNT_ASSESSMENT)
            AddParameter("@PT_COUNT_DONE", SqlDbType.Decimal, 18, oImput.COUNT_DONE)
            AddParameter("@PT_COUNT_FACTURED", SqlDbType.Decimal, 18, oImput.COUNT_FACTURED)
            AddParameter("@PT_TASK_TIP_ID", SqlDbType.Int, 35, CheckInteger(oImput.TASK_TIP_ID))
            AddParameter("@PT_IS_CONFIRMED", SqlDbType.Bit, 18, oImput.PT_IS_CONFIRMED)

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKS_GetByID"
            InitializeCommand()
            AddParameter("@PT_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USR_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTTASKS_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTTASKS_Delete"

            InitializeCommand()
            AddParameter("@PT_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function PROJECTTASKS_GetUsersTasksByFilter(ByVal oFilter As DRATATO.BASE_FILTER) As DataSet

        Try
            Command = Nothing
            Dim dtblLocal As New DataSet
            SQL = "PM_PROJECTTASKS_GetUsersTasks"

            InitializeCommand()

            AddParameter("@USR_ID", SqlDbType.Int, 50, oFilter.KorisnikID)
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            FillDataSet(dtblLocal, "all")

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The method name carries the same PM_ prefix as its procedure, unlike its neighbours. Nine
    ''' filter fields are sent.
    ''' </summary>
    Public Function PM_PROJECTTASKS_GetByFilter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim dtblLocal As New DataTable

            SQL = "PM_PROJECTTASKS_GetByFilter"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_INDEX", SqlDbType.Int, 25, CheckInteger(oFilter.DATE_INDEX))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            ' TIP_ID and INDEX go in unwrapped, while DATE_INDEX, KorisnikID and OU_ID pass
            ' through CheckInteger.
            AddParameter("@TIP_ID", SqlDbType.Int, 25, oFilter.TIP_ID)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            ' CHOSED_OPTION is sent, unwrapped, as the Int parameter @ONLY_NOT_CONFIRMED. Whatever
            ' integer the filter holds reaches the procedure as given.
            AddParameter("@ONLY_NOT_CONFIRMED", SqlDbType.Int, 25, oFilter.CHOSED_OPTION)
            AddParameter("@OU_ID", SqlDbType.Int, 25, CheckInteger(oFilter.OU_ID))
            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "PROJECTTASKUSERS"
    ''' <summary>
    ''' Assigns a user to a task with a planned date range and planned hours. Returns the
    ''' ExecuteScalar value as Integer.
    ''' </summary>
    Public Function PROJECTTASKUSERS_Insert(ByVal oImput As PROJ_TaskUser) As Integer
        Try
            Command = Nothing
            SQL = "PM_PROJECTTASKUSERS_Insert"

            InitializeCommand()
            AddParameter("@PTU_PT_ID", SqlDbType.Int, 50, CheckInteger(oImput.TASK_ID))
            AddParameter("@PTU_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))       'UserId
            AddParameter("@PTU_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_START))
            AddParameter("@PTU_DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_STOP))
            ' Planned hours are declared Int here, while journal hours are declared Decimal, so
            ' fractional hours cannot be expressed through this parameter.
            AddParameter("@PTU_PLANED_HOURS", SqlDbType.Int, 50, CheckInteger(oImput.PLANED_HOURS))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTTASKUSERS_Update(ByVal oImput As PROJ_TaskUser)
        Try
            Command = Nothing
            SQL = "PM_PROJECTTASKUSERS_Update"

            InitializeCommand()
            AddParameter("@PTU_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@PTU_PT_ID", SqlDbType.Int, 50, CheckInteger(oImput.TASK_ID))
            AddParameter("@PTU_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))       'UserId
            AddParameter("@PTU_DATE_START", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_START))
            AddParameter("@PTU_DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oImput.DATE_STOP))
            AddParameter("@PTU_PLANED_HOURS", SqlDbType.Int, 50, CheckInteger(oImput.PLANED_HOURS))

            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function PROJECTTASKUSERS_GetByTask_ID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKUSERS_GetByTask_ID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKUSERS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKUSERS_GetByID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes through ExecuteScalar and ignores the value.
    ''' </summary>
    Public Sub PROJECTTASKUSERS_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTTASKUSERS_Delete"

            InitializeCommand()
            AddParameter("@PTU_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "PROJECTTASKCOST"
    ''' <summary>
    ''' Lists the expense rows of a whole project. The task-level variant below differs only in the
    ''' procedure it calls.
    ''' </summary>
    Public Function PROJECTTASKEXPENSES_GetByProjectID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKEXPENSES_GetByProjectID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKEXPENSES_GetByTaskID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKEXPENSES_GetByTaskID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKEXPENSES_Insert(ByVal oImput As PROJ_Expense) As Integer
        Try
            SQL = "PM_PROJECTTASKEXPENSES_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PTE_PT_ID", SqlDbType.Int, 8, CheckInteger(oImput.TASK_ID))
            AddParameter("@PTE_COMPANY_ID", SqlDbType.BigInt, 8, CheckInteger(oImput.COMPANY_ID))
            ' Now is the local date and time of the machine running this code, not the database
            ' server's clock.
            AddParameter("@PTE_DATE", SqlDbType.DateTime, 8, Now)
            AddParameter("@PTE_PAY_ID", SqlDbType.Int, 8, CheckInteger(oImput.PAYMENT_TYPE_ID))
            ' The status is fixed at CheckInteger(0). oImput carries no status into this call.
            AddParameter("@PTE_STATUS_ID", SqlDbType.Int, 8, CheckInteger(0))
            AddParameter("@PTE_PRICE_NETTO", SqlDbType.Decimal, 18, oImput.PRICE_NETTO)
            AddParameter("@PTE_PRICE_TAX", SqlDbType.Decimal, 18, oImput.PRICE_TAX)
            ' The property PRICE_PAYDS feeds @PTE_PRICE_PAYD. NASLOV feeds @PTE_NAME a line below.
            AddParameter("@PTE_PRICE_PAYD", SqlDbType.Decimal, 18, oImput.PRICE_PAYDS)
            AddParameter("@PTE_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NASLOV))        'NASLOV
            AddParameter("@PTE_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oImput.DESCRIPTION))
            AddParameter("@PTE_USER_ID_REQUEST", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_REQUEST))
            AddParameter("@PTE_USER_ID_APPROVED", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_APPROVED))
            AddParameter("@PTE_DATE_REQUEST", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_REQUEST))
            AddParameter("@PTE_DATE_APPROVED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_APPROVED))
            AddParameter("@PTE_CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@PTE_OTP_ID", SqlDbType.Int, 8, CheckInteger(oImput.OTP_ID))
            AddParameter("@PTE_DATE_EXPENSE", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_EXPENSE))
            ' BILL_ID is sent under the name @PTE_UR_ID, whereas the income methods send their
            ' bill under @PTI_BILL_ID.
            AddParameter("@PTE_UR_ID", SqlDbType.Int, 8, CheckInteger(oImput.BILL_ID))
            ' The project ID is sent on insert only. The expense update has no @PTE_PROJ_ID
            ' parameter, so it cannot move a row to another project.
            AddParameter("@PTE_PROJ_ID", SqlDbType.Int, 8, CheckInteger(oImput.PROJ_ID))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKEXPENSES_Update(ByVal oImput As PROJ_Expense) As Integer
        Try
            SQL = "PM_PROJECTTASKEXPENSES_Update"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PTE_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@PTE_PT_ID", SqlDbType.Int, 8, CheckInteger(oImput.TASK_ID))
            AddParameter("@PTE_COMPANY_ID", SqlDbType.BigInt, 8, CheckInteger(oImput.COMPANY_ID))
            ' @PTE_DATE is stamped again with Now on every update. @PTE_STATUS_ID two lines below
            ' is again a fixed 0.
            AddParameter("@PTE_DATE", SqlDbType.DateTime, 8, Now)
            AddParameter("@PTE_PAY_ID", SqlDbType.Int, 8, CheckInteger(oImput.PAYMENT_TYPE_ID))
            AddParameter("@PTE_STATUS_ID", SqlDbType.Int, 8, CheckInteger(0))
            AddParameter("@PTE_PRICE_NETTO", SqlDbType.Decimal, 18, oImput.PRICE_NETTO)
            AddParameter("@PTE_PRICE_TAX", SqlDbType.Decimal, 18, oImput.PRICE_TAX)
            AddParameter("@PTE_PRICE_PAYD", SqlDbType.Decimal, 18, oImput.PRICE_PAYDS)
            AddParameter("@PTE_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NASLOV))        'NASLOV
            AddParameter("@PTE_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oImput.DESCRIPTION))
            AddParameter("@PTE_USER_ID_REQUEST", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_REQUEST))
            AddParameter("@PTE_USER_ID_APPROVED", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_APPROVED))

            AddParameter("@PTE_DATE_REQUEST", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_REQUEST))
            AddParameter("@PTE_DATE_APPROVED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_APPROVED))
            AddParameter("@PTE_CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@PTE_OTP_ID", SqlDbType.Int, 8, CheckInteger(oImput.OTP_ID))

            AddParameter("@PTE_DATE_EXPENSE", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_EXPENSE))
            AddParameter("@PTE_UR_ID", SqlDbType.Int, 8, CheckInteger(oImput.BILL_ID))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKEXPENSES_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKEXPENSES_GetByID"

            InitializeCommand()
            AddParameter("@PTE_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USR_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTTASKEXPENSES_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTTASKEXPENSES_Delete"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "PROJECTTASKINCOME"
    Public Function PROJECTTASKINCOME_GetByProjectID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKINCOME_GetByProjectID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKINCOME_GetByTaskID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKINCOME_GetByTaskID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKINCOME_Insert(ByVal oImput As PROJ_Incom) As Integer
        Try
            SQL = "PM_PROJECTTASKINCOME_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PTI_PT_ID", SqlDbType.Int, 8, CheckInteger(oImput.TASK_ID))
            AddParameter("@PTI_COMPANY_ID", SqlDbType.BigInt, 8, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@PTI_DATE", SqlDbType.DateTime, 8, Now)
            AddParameter("@PTI_PAY_ID", SqlDbType.Int, 8, CheckInteger(oImput.PAYMENT_TYPE_ID))
            AddParameter("@PTI_STATUS_ID", SqlDbType.Int, 8, CheckInteger(0))
            AddParameter("@PTI_PRICE_NETTO", SqlDbType.Decimal, 18, oImput.PRICE_NETTO)
            AddParameter("@PTI_PRICE_TAX", SqlDbType.Decimal, 18, oImput.PRICE_TAX)
            AddParameter("@PTI_PRICE_PAYD", SqlDbType.Decimal, 18, oImput.PRICE_PAYDS)
            AddParameter("@PTI_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NASLOV))        'NASLOV
            AddParameter("@PTI_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oImput.DESCRIPTION))
            AddParameter("@PTI_USER_ID_REQUEST", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_REQUEST))
            AddParameter("@PTI_USER_ID_APPROVED", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_APPROVED))

            AddParameter("@PTI_DATE_REQUEST", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_REQUEST))
            AddParameter("@PTI_DATE_APPROVED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_APPROVED))
            ' The parameter names are spelled @PTI_PTARAM_ as they stand. PARAM_1 and PARAM_2 are
            ' Decimal, and PARAM_3 is text of declared size 70.
            AddParameter("@PTI_PTARAM_1", SqlDbType.Decimal, 18, oImput.PARAM_1)
            AddParameter("@PTI_PTARAM_2", SqlDbType.Decimal, 18, oImput.PARAM_2)
            AddParameter("@PTI_PTARAM_3", SqlDbType.NVarChar, 70, CheckString(oImput.PARAM_3))
            AddParameter("@PTI_CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oImput.CONTACT_ID))

            AddParameter("@PTI_BILL_ID", SqlDbType.Int, 8, CheckInteger(oImput.BILL_ID))
            AddParameter("@PTI_DATE_INCOM", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_INCOM))
            AddParameter("@PTI_PROJ_ID", SqlDbType.Int, 8, CheckInteger(oImput.PROJ_ID))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKINCOME_Insert_EXTERNAL(ByVal oBill As FIN_Bill, iPROJ_ID As Integer, iStatus_id As Integer) As Integer
        Try
            SQL = "PM_PROJECTTASKINCOME_Insert_EXTERNAL"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PTI_COMPANY_ID", SqlDbType.BigInt, 8, CheckInteger(oBill.COMPANY_ID))
            AddParameter("@PTI_DATE", SqlDbType.DateTime, 8, Now)
            ' Prefixes the bill number with a fixed label. For a bill number 105-2, and assuming
            ' CheckString leaves that text as it is, the name becomes "Račun: 105-2". The
            ' 7-character prefix leaves 63 of the 70 declared characters for the number.
            AddParameter("@PTI_NAME", SqlDbType.NVarChar, 70, "Račun: " + CheckString(oBill.BROJRACUNA))        'NASLOV
            ' The description is the same label, a line break, then oBill.PAYMENT_TYPE.
            ' PAYMENT_TYPE is concatenated without CheckString, so the text goes in as the
            ' property holds it.
            AddParameter("@PTI_DESCRIPTION", SqlDbType.NVarChar, 500, "Račun: " + CheckString(oBill.BROJRACUNA) + vbNewLine + oBill.PAYMENT_TYPE)
            ' The bill's PRICE is taken as the net amount, and its PDV becomes the tax amount on
            ' the next line.
            AddParameter("@PTI_PRICE_NETTO", SqlDbType.Decimal, 18, oBill.PRICE)
            AddParameter("@PTI_PRICE_TAX", SqlDbType.Decimal, 18, oBill.PDV)

            AddParameter("@PTI_CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oBill.CONTACT_ID))

            AddParameter("@PTI_DATE_INCOM", SqlDbType.DateTime, 15, CheckDate(oBill.DATE_DOCUMENT))
            AddParameter("@PTI_PROJ_ID", SqlDbType.Int, 8, CheckInteger(iPROJ_ID))
            ' This procedure takes the status as @STATUS_ID, without the PTI_ prefix used by its
            ' other parameters.
            AddParameter("@STATUS_ID", SqlDbType.Int, 8, CheckInteger(iStatus_id))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKINCOME_Update(ByVal oImput As PROJ_Incom) As Integer
        Try
            SQL = "PM_PROJECTTASKINCOME_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PTI_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@PTI_PT_ID", SqlDbType.Int, 8, CheckInteger(oImput.TASK_ID))
            AddParameter("@PTI_COMPANY_ID", SqlDbType.BigInt, 8, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@PTI_DATE", SqlDbType.DateTime, 8, Now)
            AddParameter("@PTI_PAY_ID", SqlDbType.Int, 8, CheckInteger(oImput.PAYMENT_TYPE_ID))
            AddParameter("@PTI_STATUS_ID", SqlDbType.Int, 8, CheckInteger(0))
            AddParameter("@PTI_PRICE_NETTO", SqlDbType.Decimal, 18, oImput.PRICE_NETTO)
            AddParameter("@PTI_PRICE_TAX", SqlDbType.Decimal, 18, oImput.PRICE_TAX)
            AddParameter("@PTI_PRICE_PAYD", SqlDbType.Decimal, 18, oImput.PRICE_PAYDS)
            AddParameter("@PTI_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NASLOV))        'NASLOV
            AddParameter("@PTI_DESCRIPTION", SqlDbType.NVarChar, 500, CheckString(oImput.DESCRIPTION))
            AddParameter("@PTI_USER_ID_REQUEST", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_REQUEST))
            AddParameter("@PTI_USER_ID_APPROVED", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_APPROVED))

            AddParameter("@PTI_DATE_REQUEST", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_REQUEST))
            AddParameter("@PTI_DATE_APPROVED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_APPROVED))
            AddParameter("@PTI_PTARAM_1", SqlDbType.Decimal, 18, oImput.PARAM_1)
            AddParameter("@PTI_PTARAM_2", SqlDbType.Decimal, 18, oImput.PARAM_2)
            AddParameter("@PTI_PTARAM_3", SqlDbType.NVarChar, 70, CheckString(oImput.PARAM_3))
            AddParameter("@PTI_CONTACT_ID", SqlDbType.UniqueIdentifier, 15, CheckGUID(oImput.CONTACT_ID))

            AddParameter("@PTI_BILL_ID", SqlDbType.Int, 8, CheckInteger(oImput.BILL_ID))
            AddParameter("@PTI_DATE_INCOM", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_INCOM))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTTASKINCOME_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTTASKINCOME_GetByID"

            InitializeCommand()
            AddParameter("@PTI_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USR_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)
            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTTASKINCOME_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTTASKINCOME_Delete"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "PROJECTPHASES"
    Public Function PROJECTPHASES_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTPHASES_GetByID"

            InitializeCommand()
            AddParameter("@PF_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTPHASES_GetByProjectID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTPHASES_GetByProjectID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Only PROJ_ID and NAZIV come from the PROJ_Faza. Both phase dates are set from the current
    ''' clock.
    ''' </summary>
    Public Function PROJECTPHASES_Insert(ByVal oImput As PROJ_Faza) As Integer
        Try
            SQL = "PM_PROJECTPHASES_Insert"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PF_PROJ_ID", SqlDbType.Int, 8, CheckInteger(oImput.PROJ_ID))
            AddParameter("@PF_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            ' Start and end each read Now separately. On insert they are therefore equal, or at
            ' most a few ticks apart, whatever the phase object holds.
            AddParameter("@PF_DATE_START", SqlDbType.DateTime, 15, CheckDate(Now))
            AddParameter("@PF_DATE_END", SqlDbType.DateTime, 15, CheckDate(Now))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Update also overwrites both dates with the current time. A phase's stored dates reflect its
    ''' last save, not any dates the caller set.
    ''' </summary>
    Public Function PROJECTPHASES_Update(ByVal oImput As PROJ_Faza) As Integer
        Try
            SQL = "PM_PROJECTPHASES_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PF_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@PF_PROJ_ID", SqlDbType.Int, 8, CheckInteger(oImput.PROJ_ID))
            AddParameter("@PF_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            AddParameter("@PF_DATE_START", SqlDbType.DateTime, 15, CheckDate(Now))
            AddParameter("@PF_DATE_END", SqlDbType.DateTime, 15, CheckDate(Now))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTPHASES_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTPHASES_Delete"

            InitializeCommand()
            AddParameter("@PF_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "PROJECTJOURNAL"
    ''' <summary>
    ''' Records a work entry: task, date, user, hours and a description of declared size 2000.
    ''' Returns the ExecuteScalar value as Integer.
    ''' </summary>
    Public Function PROJECTJOURNAL_Insert(ByVal oImput As PROJ_JournalItem) As Integer
        Try
            Command = Nothing
            SQL = "PM_PROJECTJOURNAL_Insert"

            InitializeCommand()
            AddParameter("@PJ_PT_ID", SqlDbType.Int, 50, CheckInteger(oImput.TASK_ID))
            AddParameter("@PJ_DATE", SqlDbType.DateTime, 50, CheckDate(oImput.DATUM))
            AddParameter("@PJ_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))       'UserId
            ' HOURS is sent as Decimal without a wrapper, so part-hours such as 1.5 pass through.
            ' Task assignees have Int planned hours instead.
            AddParameter("@PJ_HOURS", SqlDbType.Decimal, 50, oImput.HOURS)
            AddParameter("@PJ_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DESCRIPTION))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub PROJECTJOURNAL_Update(ByVal oImput As PROJ_JournalItem)
        Try
            Command = Nothing
            SQL = "PM_PROJECTJOURNAL_Update"

            InitializeCommand()
            AddParameter("@PJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@PJ_PT_ID", SqlDbType.Int, 50, CheckInteger(oImput.TASK_ID))
            AddParameter("@PJ_DATE", SqlDbType.DateTime, 50, CheckDate(oImput.DATUM))
            AddParameter("@PJ_USER_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))       'UserId
            AddParameter("@PJ_HOURS", SqlDbType.Decimal, 50, oImput.HOURS)
            AddParameter("@PJ_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DESCRIPTION))
            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function PROJECTJOURNAL_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTJOURNAL_GetByID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Takes the user and the day directly as arguments instead of a filter. The user ID goes in
    ''' unwrapped, while the date passes through CheckDate.
    ''' </summary>
    Public Function PROJECTJOURNAL_GetUsersTasks(ByVal iUserID As Integer, datDate As Date) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTJOURNAL_GetUsersTasks"


            InitializeCommand()
            AddParameter("@USR_ID", SqlDbType.Int, 15, iUserID)
            AddParameter("@DATE", SqlDbType.DateTime, 50, CheckDate(datDate))
            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes through ExecuteScalar and ignores the value.
    ''' </summary>
    Public Sub PROJECTJOURNAL_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTJOURNAL_Delete"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function PROJECTJOURNAL_GetByFilter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTJOURNAL_GetByFilter"

            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@PROJECT_ID", SqlDbType.Int, 50, CheckInteger(oFilter.PROJECT_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))

            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTJOURNAL_GetByTaskID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTJOURNAL_GetByTaskID"

            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 50, iID)

            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "PROJECT LIST DATA"
    Public Function PROJECTLISTDATA_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTLISTDATA_GetByID"

            InitializeCommand()
            AddParameter("@PL_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Takes no parameters and returns every list value from the procedure in a new table.
    ''' </summary>
    Public Function PROJECTLISTDATA_GetALL() As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_PROJECTLISTDATA_GetALL"

            InitializeCommand()
            FillDataTable(dtblLocal)

            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends a type ID, a name and two Bit flags, and returns the ExecuteScalar value as Integer.
    ''' </summary>
    Public Function PROJECTLISTDATA_Insert(ByVal oImput As PROJ_ListItem) As Integer
        Try
            SQL = "PM_PROJECTLISTDATA_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PL_TYPE_ID", SqlDbType.Int, 8, CheckInteger(oImput.TYPE_ID))
            AddParameter("@PL_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            ' IS_FINAL and IS_ACTIVE go in as Bit without a Check wrapper.
            AddParameter("@PL_FINAL", SqlDbType.Bit, 15, oImput.IS_FINAL)
            AddParameter("@PL_ACTIVE", SqlDbType.Bit, 15, oImput.IS_ACTIVE)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function PROJECTLISTDATA_Update(ByVal oImput As PROJ_ListItem) As Integer
        Try
            SQL = "PM_PROJECTLISTDATA_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PL_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@PL_TYPE_ID", SqlDbType.Int, 8, CheckInteger(oImput.TYPE_ID))
            AddParameter("@PL_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            AddParameter("@PL_FINAL", SqlDbType.Bit, 15, oImput.IS_FINAL)
            AddParameter("@PL_ACTIVE", SqlDbType.Bit, 15, oImput.IS_ACTIVE)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes through ExecuteScalar and ignores the value.
    ''' </summary>
    Public Sub PROJECTLISTDATA_Delete(ByVal iID As Integer) 'DELETE
        Try
            Command = Nothing
            SQL = "PM_PROJECTLISTDATA_Delete"

            InitializeCommand()
            AddParameter("@PL_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

    Public Function PM_GetUsersByLoad_T2(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            SQL = "PM_GetUsersByLoad_T2"

            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXTERNAL_LISTA_PROJEKATA(sSearchText As String) As DataTable
        Try
            Command = Nothing
            Dim dtblLocal As New DataTable
            ' This procedure name does not use the PM_ prefix shared by the rest of the class.
            SQL = "EXTERNAL_PRODUX_GET_OPEN_PROJECTS"

            InitializeCommand()
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, sSearchText)
            FillDataTable(dtblLocal)
            Return dtblLocal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class

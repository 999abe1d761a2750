' Supplies the CRM part of the program with its database calls for notes, note statuses, note file
' attachments, settings and group members. Each method names a stored procedure (one uses an
' inline UPDATE) and feeds it values from a CRM_Note, CRM_NoteStatus, BASE_FILTER or plain
' arguments. Every method follows the same sequence inherited from DAL_Common: clear Command, set
' SQL, call InitializeCommand, add parameters, then run ExecuteStoredProcedure, ExecuteScalar,
' FillDataSet or FillDataTable. SQL and Command are inherited members that each call overwrites,
' so one instance should run one call at a time. Errors are rethrown as a plain Exception carrying
' the original message.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Public Class DAL_DB_CRM
    Inherits DAL_Common

    ''' <summary>
    ''' The connection string is handed straight to DAL_Common, which holds it for every call made
    ''' through this instance.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub
    ''' <summary>
    ''' Declared with Overloads rather than Overrides, so it hides the base Dispose by signature. A
    ''' call through a DAL_Common reference reaches the base method directly, which gives the same
    ''' effect because this one only forwards to it.
    ''' </summary>
    Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Only the note ID is sent; the procedure in the database decides which reminder fields
    ''' change. The value from ExecuteStoredProcedure is returned as the Integer result.
    ''' </summary>
    Public Function CRM_DismissNoteReminder(ByVal gID As Guid) As Integer
        Try
            SQL = "CRM_DismissNoteReminder"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ID", SqlDbType.UniqueIdentifier, 15, gID)
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            ' The new Exception keeps ex.Message and ex.InnerException but not ex itself, so
            ' callers see neither the original exception type nor its stack trace. Every method in
            ' this class ends with the same pattern.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Maps a CRM_Note onto CRM_NOTES_Insert and returns whatever ExecuteScalar yields, converted
    ''' to Integer. Most values pass through a Check* helper first. ComunicationChanalID,
    ''' StatusIndex, IsPrivate and IZNOS are sent unchanged.
    ''' </summary>
    Public Function NOTES_Insert(ByVal oNote As CRM_Note) As Integer
        Try
            Command = Nothing
            SQL = "CRM_NOTES_Insert"
            InitializeCommand()
            AddParameter("@NOT_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.NoteID))
            ' The entry date is the local clock at the moment of the call, not a value taken from
            ' the note.
            AddParameter("@NOT_DATE_ENTERED", SqlDbType.DateTime, 50, Now())
            ' Both @NOT_TEAM_ID here and @NOT_THREAD_ID further down receive oNote.ThreadID.
            AddParameter("@NOT_TEAM_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ThreadID))
            AddParameter("@NOT_SUBJECT", SqlDbType.NVarChar, 255, CheckString(oNote.NoteTitle))
            AddParameter("@NOT_COMPANY_ID", SqlDbType.BigInt, 50, CheckInteger(oNote.CompanyID))
            AddParameter("@NOT_CONTACT_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ContactID))
            AddParameter("@NOT_DESCRIPTION", SqlDbType.NText, 8000, CheckString(oNote.Description))
            AddParameter("@NOT_COM_CHANEL_ID", SqlDbType.Int, 7, (oNote.ComunicationChanalID))
            AddParameter("@NOT_STATUS_INDEX", SqlDbType.Int, 7, oNote.StatusIndex)
            AddParameter("@NOT_THREAD_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ThreadID))
            AddParameter("@NOT_PARENT_NOTE_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ParentNoteID))
            AddParameter("@NOT_DATE_EVENT", SqlDbType.DateTime, 50, CheckDate(oNote.NoteDate))
            ' The creator is the logged-in user held in G_Korisnik_Logged, not
            ' oNote.UserCreatedID. NOTES_Update sends the note's own UserCreatedID instead.
            AddParameter("@NOT_USER_CREATED_ID", SqlDbType.Int, 7, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@NOT_ISPRIVATE", SqlDbType.Bit, 1, (oNote.IsPrivate))
            AddParameter("@NOT_DATE_REMINDER", SqlDbType.DateTime, 50, CheckDate(oNote.NoteReminder))
            AddParameter("@NOT_NT_ID", SqlDbType.Int, 50, CheckInteger(oNote.TIP_ID))
            AddParameter("@NOT_DOCUMENT_LABEL", SqlDbType.NVarChar, 50, CheckString(oNote.DOCUMENT_LABEL))
            AddParameter("@NOT_IZNOS", SqlDbType.Int, 50, oNote.IZNOS)
            AddParameter("@NOT_STATUS_ID", SqlDbType.Int, 50, CheckInteger(oNote.STATUS_ID))
            AddParameter("@NOT_USR_ASIGN_ID", SqlDbType.Int, 50, CheckInteger(oNote.USER_ASIGN_ID))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function NOTES_Update(ByVal oNote As CRM_Note) As Integer
        Try
            Command = Nothing
            SQL = "CRM_NOTES_Update"
            InitializeCommand()
            AddParameter("@NOT_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.NoteID))
            ' As in NOTES_Insert, every update sends the current time as the entry date, whatever
            ' the note held.
            AddParameter("@NOT_DATE_ENTERED", SqlDbType.DateTime, 50, Now())
            AddParameter("@NOT_TEAM_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ThreadID))
            AddParameter("@NOT_SUBJECT", SqlDbType.NVarChar, 255, CheckString(oNote.NoteTitle))
            AddParameter("@NOT_COMPANY_ID", SqlDbType.BigInt, 50, CheckInteger(oNote.CompanyID))
            AddParameter("@NOT_CONTACT_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ContactID))
            AddParameter("@NOT_DESCRIPTION", SqlDbType.NText, 8000, CheckString(oNote.Description))
            AddParameter("@NOT_COM_CHANEL_ID", SqlDbType.Int, 7, (oNote.ComunicationChanalID))
            AddParameter("@NOT_STATUS_INDEX", SqlDbType.Int, 7, oNote.StatusIndex)
            AddParameter("@NOT_THREAD_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ThreadID))
            AddParameter("@NOT_PARENT_NOTE_ID", SqlDbType.UniqueIdentifier, 16, CheckGUID(oNote.ParentNoteID))
            AddParameter("@NOT_DATE_EVENT", SqlDbType.DateTime, 50, CheckDate(oNote.NoteDate))
            AddParameter("@NOT_USER_CREATED_ID", SqlDbType.Int, 7, CheckInteger(oNote.UserCreatedID))
            AddParameter("@NOT_ISPRIVATE", SqlDbType.Bit, 1, (oNote.IsPrivate))
            AddParameter("@NOT_DATE_REMINDER", SqlDbType.DateTime, 50, CheckDate(oNote.NoteReminder))
            AddParameter("@NOT_NT_ID", SqlDbType.Int, 50, CheckInteger(oNote.TIP_ID))
            AddParameter("@NOT_DOCUMENT_LABEL", SqlDbType.NVarChar, 50, CheckString(oNote.DOCUMENT_LABEL))
            AddParameter("@NOT_IZNOS", SqlDbType.Int, 50, oNote.IZNOS)
            AddParameter("@NOT_STATUS_ID", SqlDbType.Int, 50, CheckInteger(oNote.STATUS_ID))
            AddParameter("@NOT_USR_ASIGN_ID", SqlDbType.Int, 50, CheckInteger(oNote.USER_ASIGN_ID))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Removes a note by its ID and returns the value from ExecuteStoredProcedure as an Integer.
    ''' </summary>
    Public Function NOTES_Delete(ByVal ID As Guid) As Integer
        Try
            SQL = "CRM_NOTES_Delete"
            Command = Nothing
            InitializeCommand()
            AddParameter("@NOT_ID", SqlDbType.UniqueIdentifier, 15, ID)
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Assigning to the function name creates the DataSet that FillDataSet fills and the function
    ''' returns. The name "Note" is passed to FillDataSet along with it.
    ''' </summary>
    Public Function NOTES_GetByID(ByVal NoteID As Guid) As DataSet
        Try
            NOTES_GetByID = New DataSet
            Command = Nothing
            SQL = "CRM_NOTES_GetByID"
            InitializeCommand()
            AddParameter("@NOT_ID", SqlDbType.UniqueIdentifier, 15, NoteID)
            FillDataSet(NOTES_GetByID, "Note")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Takes no parameters. The new DataSet is filled with the name "CRM" and returned.
    ''' </summary>
    Public Function CRM_GetSettings() As DataSet
        Try
            CRM_GetSettings = New DataSet
            SQL = "CRM_Settings"
            Command = Nothing
            InitializeCommand()
            FillDataSet(CRM_GetSettings, "CRM")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Every filter field is sent on each call; empty values go through the Check* helpers. The -1
    ''' values in INDEX and STATUS_FINAL are replaced before sending.
    ''' </summary>
    Public Function CRM_GET_NOTES_BY_FILTER(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            CRM_GET_NOTES_BY_FILTER = New DataTable
            SQL = "CRM_GET_NOTES_BY_FILTER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, CheckGUID(oFilter.ContactID))
            AddParameter("@USER_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            ' INDEX of -1 is never sent as -1 and becomes CheckInteger(0) instead. Any other
            ' value, for example 2, goes out as 2 unchanged.
            If oFilter.INDEX = -1 Then
                AddParameter("@STATUS_INDEX", SqlDbType.Int, 25, CheckInteger(0))
            Else
                AddParameter("@STATUS_INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            End If
            ' STATUS_FINAL goes out as a Bit. Only -1 is treated as unset and becomes
            ' CheckInteger(0); 0 or 1 pass straight through.
            If oFilter.STATUS_FINAL = -1 Then
                AddParameter("@STATUS_FINAL", SqlDbType.Bit, 25, CheckInteger(0))
            Else
                AddParameter("@STATUS_FINAL", SqlDbType.Bit, 25, oFilter.STATUS_FINAL)
            End If

            AddParameter("@TYPE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.TIP_ID))
            AddParameter("@STATUS_ID", SqlDbType.Int, 25, CheckInteger(oFilter.STATUS_ID))
            AddParameter("@USER_ASIGN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.USER_ASSIGNED_ID))

            FillDataTable(CRM_GET_NOTES_BY_FILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Removes the link between one note and one FTP file, identified by both IDs. The procedure
    ''' result is converted to the Boolean return value.
    ''' </summary>
    Public Function CRM_DeleteFTPfileFromNote(ByVal NoteID As Guid, ByVal FTP_FILE_ID As Guid) As Boolean
        Try
            Command = Nothing
            SQL = "erp_CRM_DeleteFTPfileFromNote"
            InitializeCommand()
            AddParameter("@NOTE_ID", SqlDbType.UniqueIdentifier, 15, NoteID)
            AddParameter("@FTP_FILE_ID", SqlDbType.UniqueIdentifier, 15, FTP_FILE_ID)

            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Records an uploaded file against a note: the user's original file name and the server-side
    ''' name, declared with sizes 50 and 70. The entry date comes from the caller, not from Now().
    ''' </summary>
    Public Function CRM_InsertFTPfileToNote(ByVal NoteID As Guid, ByVal FTP_FILE_ID As Guid, ByVal FILE_NAME_ORIG As String, ByVal FILE_NAME_SERVER As String, ByVal DATE_ENTERED As Date) As Boolean
        Try
            Command = Nothing
            SQL = "erp_CRM_InsertFTPfileToNote"
            InitializeCommand()
            AddParameter("@NOTE_ID", SqlDbType.UniqueIdentifier, 15, NoteID)
            AddParameter("@FTP_FILE_ID", SqlDbType.UniqueIdentifier, 15, FTP_FILE_ID)
            AddParameter("@FILE_NAME_ORIG", SqlDbType.VarChar, 50, FILE_NAME_ORIG)
            AddParameter("@FILE_NAME_SERVER", SqlDbType.VarChar, 70, FILE_NAME_SERVER)
            AddParameter("@DATE_ENTERED", SqlDbType.DateTime, 1, DATE_ENTERED)

            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Changes STATUS_INDEX on every NOTES row that shares the thread ID, not on a single note. It
    ''' uses inline SQL with bound parameters and runs through ExecuteStoredProcedure like the other
    ''' methods.
    ''' </summary>
    Public Function CRM_UpdateNoteThreadStatus(ByVal ThreadID As Guid, ByVal statusIndex As Integer) As Boolean
        Try
            Command = Nothing
            SQL = "UPDATE [NOTES] SET [STATUS_INDEX] = @statusIndex WHERE [NOTES].[THREAD_ID] = @ThreadID"
            InitializeCommand()

            AddParameter("@statusIndex", SqlDbType.Int, 15, statusIndex)
            AddParameter("@ThreadID", SqlDbType.UniqueIdentifier, 15, ThreadID)

            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sets the status ID of one note, whereas CRM_UpdateNoteThreadStatus sets the status index of
    ''' a whole thread.
    ''' </summary>
    Public Function CRM_NOTE_NOTESTATUS_UpdateByNoteID(ByVal NoteID As Guid, ByVal iStatusID As Integer) As Boolean
        Try
            Command = Nothing
            SQL = "CRM_NOTE_NOTESTATUS_UpdateByNoteID"
            InitializeCommand()

            AddParameter("@NOT_STATUS_ID", SqlDbType.Int, 15, iStatusID)
            AddParameter("@NOT_ID", SqlDbType.UniqueIdentifier, 15, NoteID)

            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the companies and contacts of one group as a new DataTable filled by FillDataTable.
    ''' </summary>
    Public Function CRM_GetCompaniesContacts_by_GroupID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            CRM_GetCompaniesContacts_by_GroupID = New DataTable
            SQL = "erp_CRM_GetCompaniesContacts_by_GroupID"
            InitializeCommand()
            AddParameter("@GROUP_ID", SqlDbType.Int, 1000, iID)
            FillDataTable(CRM_GetCompaniesContacts_by_GroupID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#Region "NOTE_STATUS "
    ''' <summary>
    ''' Runs CRM_NOTE_STATUS_GetAll with no parameters and returns the rows it yields.
    ''' </summary>
    Public Function NOTE_STATUS_GetAll(Optional oFilter As BASE_FILTER = Nothing) As DataTable
        Try
            NOTE_STATUS_GetAll = New DataTable
            SQL = "CRM_NOTE_STATUS_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(NOTE_STATUS_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' No ID is sent; the value from ExecuteScalar, converted to Integer, is the result. TYPE_ID
    ''' links the new status to a note type.
    ''' </summary>
    Public Function NOTE_STATUS_Insert(ByVal oStatus As CRM_NoteStatus) As Integer
        Try
            Command = Nothing
            SQL = "CRM_NOTE_STATUS_Insert"
            InitializeCommand()
            AddParameter("@NS_NAME", SqlDbType.NVarChar, 50, (oStatus.NAME))
            AddParameter("@NS_IS_FINAL", SqlDbType.Bit, 50, (oStatus.IS_FINAL))
            AddParameter("@NS_IS_ACTIVE", SqlDbType.Bit, 50, (oStatus.IS_ACTIVE))
            AddParameter("@NS_COLOR", SqlDbType.Int, 50, (oStatus.COLOR))
            AddParameter("@NS_NT_ID", SqlDbType.Int, 50, (oStatus.TYPE_ID))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends the ID, name, flags and color but not TYPE_ID, so this method never changes a status's
    ''' note type. The result comes from ExecuteStoredProcedure, whereas NOTE_STATUS_Insert uses
    ''' ExecuteScalar.
    ''' </summary>
    Public Function NOTE_STATUS_Update(ByVal oStatus As CRM_NoteStatus) As Integer
        Try
            Command = Nothing
            SQL = "CRM_NOTE_STATUS_Update"
            InitializeCommand()
            AddParameter("@NS_NAME", SqlDbType.NVarChar, 50, (oStatus.NAME))
            AddParameter("@NS_ID", SqlDbType.Int, 50, CheckInteger(oStatus.ID))
            AddParameter("@NS_IS_FINAL", SqlDbType.Bit, 50, (oStatus.IS_FINAL))
            AddParameter("@NS_IS_ACTIVE", SqlDbType.Bit, 50, (oStatus.IS_ACTIVE))
            AddParameter("@NS_COLOR", SqlDbType.Int, 50, (oStatus.COLOR))
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function NOTE_STATUS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            NOTE_STATUS_GetByID = New DataTable
            SQL = "CRM_NOTE_STATUS_GetByID"
            InitializeCommand()
            AddParameter("@NS_ID", SqlDbType.Int, 15, iID)
            FillDataTable(NOTE_STATUS_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes a status by ID and returns the ExecuteScalar result as an Integer, whereas
    ''' NOTES_Delete uses ExecuteStoredProcedure.
    ''' </summary>
    Public Function NOTE_STATUS_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "CRM_NOTE_STATUS_Delete"
            InitializeCommand()
            AddParameter("@NS_ID", SqlDbType.Int, 15, iID)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region
End Class

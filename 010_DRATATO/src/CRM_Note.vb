''' <summary>
''' Holds one CRM note as properties and public fields, filled either by a caller through the empty
''' constructor or, through the Guid constructor, from the data set returned by
''' DAL_DB_CRM.NOTES_GetByID. The loading constructor reads the first row of table 0 into the
''' members and keeps tables 0, 1 and 2 as DT_NOTE_DETAIL, DT_OTHER_NOTES and DT_REZERVACIJE. It
''' derives HavePrevious and HaveNext from the parent and child note ids. It also checks the global
''' logged-in user to choose between the stored Description and a placeholder, and CanChange applies
''' the same admin-or-creator rule to a user passed in. The properties are plain backing-field
''' accessors with no validation, so values set by callers are kept exactly as given.
''' </summary>
Public Class CRM_Note
    ''' <summary>
    ''' Kept by the loading constructor; DataTable is a reference type, so the DT_ fields and
    ''' dtFiles point at this data set's own table objects.
    ''' </summary>
    Private m_dsNote As DataSet
    Private m_NoteTitle As String
    Private m_Description As String
    Private m_StatusIndex As Integer
    Private m_Status_Text As String
    Private m_ComChanalIndex As Integer
    Private m_ComunicationChanal_Name As String
    Private m_ComunicationChanalID As Integer
    Private m_ThreadID As Guid
    Private m_ParentNoteID As Guid
    Private m_ChiledNoteID As Guid
    Private m_NoteEntered As Date
    Private m_NoteDate As Date
    Private m_ContactName As String
    Private m_ContactID As Guid
    Private m_CompanyName As String
    Private m_CompanyID As Integer
    Private m_NoteID As Guid
    Private m_IsPrivate As Boolean
    Private m_UserCreatedID As Integer
    Private m_UserName As String
    Private m_HaveNext As Boolean
    Private m_HavePrevious As Boolean
    Private m_dtFiles As DataTable
    Private m_NoteReminder As Date
    Private m_CampaignName As String
    Private m_CampaignContactID As Integer
    Public Property CampaignName() As String
        Get
            Return m_CampaignName
        End Get
        Set(ByVal value As String)
            m_CampaignName = value
        End Set
    End Property

    Public Property CampaignContactID() As Integer
        Get
            Return m_CampaignContactID
        End Get
        Set(ByVal value As Integer)
            m_CampaignContactID = value
        End Set
    End Property

    Public Property NoteReminder() As Date
        Get
            Return m_NoteReminder
        End Get
        Set(ByVal value As Date)
            m_NoteReminder = value
        End Set
    End Property
    ''' <summary>
    ''' The loading constructor sets this to table 1, the same object as DT_OTHER_NOTES; otherwise
    ''' it holds only what a caller assigns.
    ''' </summary>
    Public Property dtFiles() As DataTable
        Get
            Return m_dtFiles
        End Get
        Set(ByVal value As DataTable)
            m_dtFiles = value
        End Set
    End Property
    Public Property UserCreatedID() As Integer
        Get
            Return m_UserCreatedID
        End Get
        Set(ByVal value As Integer)
            m_UserCreatedID = value
        End Set
    End Property
    Public Property NoteID() As Guid
        Get
            Return m_NoteID
        End Get
        Set(ByVal Value As Guid)
            m_NoteID = Value
        End Set
    End Property
    Public Property ContactID() As Guid
        Get
            Return m_ContactID
        End Get
        Set(ByVal Value As Guid)
            m_ContactID = Value
        End Set
    End Property
    Public Property IsPrivate() As Boolean
        Get
            Return m_IsPrivate
        End Get
        Set(ByVal Value As Boolean)
            m_IsPrivate = Value
        End Set
    End Property

    Public Property NoteTitle() As String
        Get
            Return m_NoteTitle
        End Get
        Set(ByVal Value As String)
            m_NoteTitle = Value
        End Set
    End Property


    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Public Property StatusIndex() As Integer
        Get
            Return m_StatusIndex
        End Get
        Set(ByVal Value As Integer)
            m_StatusIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Loaded from the same NOT_COM_CHANEL_ID column as ComunicationChanalID, so after loading both
    ''' hold the same number until one is set separately.
    ''' </summary>
    Public Property ComChanalIndex() As Integer
        Get
            Return m_ComChanalIndex
        End Get
        Set(ByVal Value As Integer)
            m_ComChanalIndex = Value
        End Set
    End Property

    Public Property Status_Text() As String
        Get
            Return m_Status_Text
        End Get
        Set(ByVal Value As String)
            m_Status_Text = Value
        End Set
    End Property

    Public Property ComunicationChanalID() As Integer
        Get
            Return m_ComunicationChanalID
        End Get
        Set(ByVal Value As Integer)
            m_ComunicationChanalID = Value
        End Set
    End Property

    Public Property ComunicationChanal_Name() As String
        Get
            Return m_ComunicationChanal_Name
        End Get
        Set(ByVal Value As String)
            m_ComunicationChanal_Name = Value
        End Set
    End Property
    Public Property ThreadID() As Guid
        Get
            Return m_ThreadID
        End Get
        Set(ByVal Value As Guid)
            m_ThreadID = Value
        End Set
    End Property
    ''' <summary>
    ''' The default Guid value stands for no earlier note, as tested when HavePrevious is derived.
    ''' </summary>
    Public Property ParentNoteID() As Guid
        Get
            Return m_ParentNoteID
        End Get
        Set(ByVal Value As Guid)
            m_ParentNoteID = Value
        End Set
    End Property
    Public Property ChiledNoteID() As Guid
        Get
            Return m_ChiledNoteID
        End Get
        Set(ByVal Value As Guid)
            m_ChiledNoteID = Value
        End Set
    End Property
    Public Property NoteEntered() As Date
        Get
            Return m_NoteEntered
        End Get
        Set(ByVal Value As Date)
            m_NoteEntered = Value
        End Set
    End Property
    Public Property NoteDate() As Date
        Get
            Return m_NoteDate
        End Get
        Set(ByVal Value As Date)
            m_NoteDate = Value
        End Set
    End Property
    Public Property ContactName() As String
        Get
            Return m_ContactName
        End Get
        Set(ByVal Value As String)
            m_ContactName = Value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            m_UserName = Value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return m_CompanyName
        End Get
        Set(ByVal Value As String)
            m_CompanyName = Value
        End Set
    End Property
    Public Property CompanyID() As Integer
        Get
            Return m_CompanyID
        End Get
        Set(ByVal Value As Integer)
            m_CompanyID = Value
        End Set
    End Property

    ''' <summary>
    ''' HaveNext and HavePrevious are computed only by the loading constructor; later changes to
    ''' ChiledNoteID or ParentNoteID do not update them.
    ''' </summary>
    Public Property HaveNext() As Boolean
        Get
            Return m_HaveNext
        End Get
        Set(ByVal Value As Boolean)
            m_HaveNext = Value
        End Set
    End Property
    Public Property HavePrevious() As Boolean
        Get
            Return m_HavePrevious
        End Get
        Set(ByVal Value As Boolean)
            m_HavePrevious = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves every member at its default, with no database access and no logged-in user check, so
    ''' Description is whatever the caller sets.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loads a note by id through a new DAL_DB_CRM built on G_ConString. The data set needs at
    ''' least three tables, because table 2 is read before any other check. When table 0 has no
    ''' rows, the DT_ fields are still set but every property and public field keeps its default.
    ''' </summary>
    Public Sub New(ByVal Note_ID As Guid)
        Dim myDAL As New DAL_DB_CRM(G_ConString)
        Try
            m_dsNote = myDAL.NOTES_GetByID(Note_ID)
            ' Tables are taken by position, so NOTES_GetByID must keep returning the note detail
            ' at 0, the other notes at 1 and the table for DT_REZERVACIJE at 2.
            DT_OTHER_NOTES = m_dsNote.Tables(1)
            DT_NOTE_DETAIL = m_dsNote.Tables(0)
            DT_REZERVACIJE = m_dsNote.Tables(2)
            If m_dsNote.Tables(0).Rows.Count > 0 Then
                ' Only the first row of table 0 is read, and CHILED_NOTE_ID is the one column
                ' given an explicit DBNull branch before conversion.
                NoteID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_ID"), Guid)
                NoteEntered = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_DATE_ENTERED"), Date)
                NoteTitle = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_SUBJECT"), String)
                ComChanalIndex = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_COM_CHANEL_ID"), Integer)
                ComunicationChanalID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_COM_CHANEL_ID"), Integer)
                ComunicationChanal_Name = CType(GetValue(m_dsNote.Tables(0).Rows(0), "COMUNICATION_CHANNEL_NAME"), String)
                StatusIndex = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_STATUS_INDEX"), Integer)
                ThreadID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_THREAD_ID"), Guid)
                ParentNoteID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_PARENT_NOTE_ID"), Guid)
                ' A DBNull child id becomes the default Guid, which makes HaveNext come out False
                ' below.
                If GetValue(m_dsNote.Tables(0).Rows(0), "CHILED_NOTE_ID") Is DBNull.Value Then
                    ChiledNoteID = Nothing
                Else
                    ChiledNoteID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "CHILED_NOTE_ID"), Guid)
                End If

                NoteDate = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_DATE_EVENT"), Date)
                UserCreatedID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_USER_CREATED_ID"), Integer)
                UserName = CType(GetValue(m_dsNote.Tables(0).Rows(0), "USER_CREATED"), String)
                CompanyID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_COMPANY_ID"), Integer)
                ContactID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_CONTACT_ID"), Guid)
                CompanyName = CType(GetValue(m_dsNote.Tables(0).Rows(0), "CompanyName"), String)
                ContactName = CType(GetValue(m_dsNote.Tables(0).Rows(0), "CONTACT_NAME"), String)
                IsPrivate = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_ISPRIVATE"), Boolean)

                NoteReminder = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_DATE_REMINDER"), Date)

                CampaignName = CType(GetValue(m_dsNote.Tables(0).Rows(0), "CAMPAIGN_NAME"), String)
                CampaignContactID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "CC_ID"), Integer)
                ' TIP through USER_ASIGN are public fields rather than properties, filled from the
                ' same row.
                TIP = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NT_NAME"), String)
                TIP_ID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_NT_ID"), Integer)

                DOCUMENT_LABEL = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_DOCUMENT_LABEL"), String)
                LABEL = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_LABEL"), String)
                IZNOS = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_IZNOS"), Double)
                BROJ = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_BROJ"), Integer)
                STATUS_ID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_STATUS_ID"), Integer)
                STATUS = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NS_NAME"), String)

                OFFER_ID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "OFFER_ID"), Integer)
                OFFER_LABEL = CType(GetValue(m_dsNote.Tables(0).Rows(0), "OFFER_LABEL"), String)

                PROJECT_ID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "PROJECT_ID"), Integer)
                PROJECT_LABEL = CType(GetValue(m_dsNote.Tables(0).Rows(0), "PROJECT_LABEL"), String)
                USER_ASIGN_ID = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_USR_ASIGN_ID"), Integer)
                USER_ASIGN = CType(GetValue(m_dsNote.Tables(0).Rows(0), "USER_ASIGN"), String)
                ' Equals(Nothing) compares with the default Guid value, so a parent id equal to
                ' that default counts as having no previous note.
                If ParentNoteID.Equals(Nothing) Then
                    HavePrevious = False
                Else
                    HavePrevious = True
                End If
                If ChiledNoteID.Equals(Nothing) Then
                    HaveNext = False
                Else
                    HaveNext = True
                End If
                ' An admin or the creator sees the stored text. Anyone else gets the stored text
                ' for a non-private note and a fixed message naming UserName, read above, for a
                ' private one. Example: with the note created by user 7 and IsPrivate True, a
                ' non-admin user 9 gets the message, while user 7 gets NOT_DESCRIPTION. Or
                ' evaluates both operands, so IsAdmin is read every time.
                If G_Korisnik_Logged.ID.Equals(UserCreatedID) Or G_Korisnik_Logged.IsAdmin Then
                    Description = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_DESCRIPTION"), String)
                ElseIf IsPrivate Then
                    Description = "Vidljivo samo korisniku '" & UserName & "' ili administratoru!"
                Else
                    Description = CType(GetValue(m_dsNote.Tables(0).Rows(0), "NOT_DESCRIPTION"), String)
                End If
                ' dtFiles receives table 1, the same object already held in DT_OTHER_NOTES.
                If m_dsNote.Tables.Count > 1 Then
                    dtFiles = m_dsNote.Tables(1)
                End If
            End If
        Catch ex As Exception
            ' The new Exception keeps the message and the caught exception's InnerException, not
            ' the caught exception's type or stack.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for an admin or for the user whose ID equals UserCreatedID, the rule the
    ''' loading constructor uses for private descriptions. Example: with UserCreatedID 7, user 7 or
    ''' any admin gets True and non-admin user 9 gets False. On a note built with the empty
    ''' constructor, UserCreatedID stays 0 until set.
    ''' </summary>
    Public Function CanChange(ByVal myUser As BASE_User) As Boolean
        Try
            If myUser.IsAdmin Then
                Return True
            ElseIf myUser.ID.Equals(Me.UserCreatedID) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public TIP As String
    Public TIP_ID As Integer
    Public DOCUMENT_LABEL As String
    Public LABEL As String
    Public IZNOS As Double
    Public BROJ As Integer
    Public STATUS_ID As Integer
    Public STATUS As String

    Public OFFER_ID As Integer
    Public OFFER_LABEL As String

    Public PROJECT_ID As Integer
    Public PROJECT_LABEL As String

    Public USER_ASIGN_ID As Integer
    Public USER_ASIGN As String

    ''' <summary>
    ''' Tables 1, 0 and 2 of the loaded data set, assigned even when table 0 has no rows; Nothing on
    ''' a note built with the empty constructor.
    ''' </summary>
    Public DT_OTHER_NOTES As DataTable
    Public DT_NOTE_DETAIL As DataTable
    Public DT_REZERVACIJE As DataTable
End Class

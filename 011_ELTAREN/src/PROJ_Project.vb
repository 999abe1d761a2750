' Holds one project record and its user and task tables, loaded through DAL_DB_PROJECT, and
' decides whether the logged-in user (G_Korisnik_Logged) may view or administrate the project.
' Building it with an ID calls Refresh, which copies every field from the first row of table 0
' returned by PROJECT_GetByID and takes tables 1 and 2 as dtUsers and dtTasks. Insert and Update
' send the object itself to the DAL and then call Refresh, so values computed in the database,
' such as joined names, replace the local ones. Both permission checks read m_dtUsers, so the
' users table must be loaded first. GetDocumentPath builds a per-project folder from the
' configured base path, LABEL and, optionally, PARTNER_NAME, and creates that folder when it is
' missing.
Imports DRATATO
Imports System.Data.SqlClient
Public Class PROJ_Project

    Private m_Title As String
    Private m_Description As String
    Private m_Date_Start As DateTime
    Private m_Date_End As DateTime
    Private m_ID As Integer
    Private m_UserAssignedID As Integer
    Private m_UserAssigned As String
    Private m_IsActive As Boolean
    Private m_BUDGET_PLANED As Double
    ''' <summary>
    ''' Each row is matched on PU_USR_ID, and for administration also on PU_CAN_ADMINISTRATE; it
    ''' stays Nothing after New() until Refresh or GetProjectUsers runs.
    ''' </summary>
    Private m_dtUsers As DataTable 'kontakt users
    ''' <summary>
    ''' Filled from table 2 in Refresh or, on its own, by GetProjectTasks.
    ''' </summary>
    Private m_dtTasks As DataTable
    ''' <summary>
    ''' These public fields have no checks; Refresh overwrites them all from the database row.
    ''' </summary>
    Public COMPANY_ID As Integer
    Public COMPANY_NAME As String
    Public NOTE_ID As Guid
    Public NOTE_LABEL As String
    Public CONTACT_ID As Guid
    Public CONTACT_NAME As String
    Public OFFER_ID As Integer
    Public OFFER_LABEL As String
    Public OFFER_TOTAL As Double
    Public PRIHODI_TOLAL As Double
    Public DEL_OFFICE As Boolean
    Public DEL_EMAIL As Boolean
    Public DEL_MAIL As Boolean
    Public DEL_PERSONAL As Boolean
    Public DEL_COURIER As Boolean
    Public PRYORITY As Boolean
    Public PAYMENT_ID As Integer
    Public COPY_NUM As String
    Public APOSTILLE As String
    Public TYPE_ID As Integer
    Public BROJ As Integer
    ''' <summary>
    ''' Becomes the project folder name in GetDocumentPath; if it is Nothing, LABEL.ToString throws
    ''' there and the catch returns "".
    ''' </summary>
    Public LABEL As String
    Public STATUS_ID As Integer
    Public STATUS As String
    Public PARTNER_NAME As String

    Public Property BUDGET_PLANED As Double
        Get
            Return m_BUDGET_PLANED
        End Get
        Set(ByVal value As Double)
            m_BUDGET_PLANED = value
        End Set
    End Property

    Public Property IsActive As Boolean
        Get
            Return m_IsActive
        End Get
        Set(ByVal value As Boolean)
            m_IsActive = value
        End Set
    End Property

    Public Property dtUsers As DataTable
        Get
            Return m_dtUsers
        End Get
        Set(ByVal value As DataTable)
            m_dtUsers = value
        End Set
    End Property

    Public Property UserAssigned As String
        Get
            Return m_UserAssigned
        End Get
        Set(ByVal value As String)
            m_UserAssigned = value
        End Set
    End Property
    Public Property UserAssignedID As Integer
        Get
            Return m_UserAssignedID
        End Get
        Set(ByVal value As Integer)
            m_UserAssignedID = value
        End Set
    End Property
    Public Property dtTasks As DataTable
        Get
            Return m_dtTasks
        End Get
        Set(ByVal value As DataTable)
            m_dtTasks = value
        End Set
    End Property

    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property Title As String
        Get
            Return m_Title
        End Get
        Set(ByVal value As String)
            m_Title = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            m_Description = value
        End Set
    End Property
    Public Property Date_Start As DateTime
        Get
            Return m_Date_Start
        End Get
        Set(ByVal value As DateTime)
            m_Date_Start = value
        End Set
    End Property
    Public Property Date_End As DateTime
        Get
            Return m_Date_End
        End Get
        Set(ByVal value As DateTime)
            m_Date_End = value
        End Set
    End Property

    ''' <summary>
    ''' Returns "" when no base folder is configured, the base folder does not exist, the project
    ''' folder cannot be created or building the path fails.
    ''' </summary>
    Public Function GetDocumentPath() As String
        GetDocumentPath = ""
        Try
            If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then
                GetDocumentPath = G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim

                If DirectoryExists(G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim) = False Then
                    Return ""
                Else
                    ' Example: base "D:\Docs", LABEL "P-17" and the partner flag on with
                    ' PARTNER_NAME "North" gives "D:\Docs\P-17_North"; the backslash is added only
                    ' when the base lacks one.
                    If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim.EndsWith("\") = False Then GetDocumentPath = GetDocumentPath & "\"

                    GetDocumentPath = GetDocumentPath & LABEL.ToString

                    ' The partner name goes through RemoveFileIlegalCharacters before it is
                    ' appended, since it comes from the database and ends up in a path.
                    If G_Postavke_DB.PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME = True Then GetDocumentPath = GetDocumentPath & "_" & RemoveFileIlegalCharacters(PARTNER_NAME)

                    ' An existing folder is reused as is; CreateDirectory runs only when the
                    ' folder is missing.
                    If DirectoryExists(GetDocumentPath) = False Then
                        Dim rez As ResultStruct
                        rez = CreateDirectory(GetDocumentPath)
                        ' CreateDirectory reports failure through iCodeID -1, which gives ""
                        ' rather than a path to a folder that does not exist.
                        If rez.iCodeID = -1 Then Return ""
                    End If
                    Return GetDocumentPath
                End If

            End If
        Catch ex As Exception
            ' A partial path is not returned, so no document lands in the shared base folder.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetDocumentPath = ""
        End Try
    End Function

    Public Function CanUserLoggedView() As Boolean
        ' Any exception below is shown to the user and leaves the result False.
        CanUserLoggedView = False

        Try
            'Administrator
            If G_Korisnik_Logged.IsAdmin = True Then
                ' Admins pass before the project's users are looked at, so they need no row in
                ' m_dtUsers.
                CanUserLoggedView = True
                Exit Function
            End If
            'menadžer poslovanja
            If UserAssignedID = G_Korisnik_Logged.ID Then
                CanUserLoggedView = True
                Exit Function
            End If

            Dim i As Integer
            ' If m_dtUsers was never loaded, Rows throws, the catch shows the message, and the
            ' user is denied.
            For i = 0 To m_dtUsers.Rows.Count - 1
                ' Being listed with any rights is enough to view; the first matching row returns
                ' True.
                If GetValue(m_dtUsers.Rows(i), "PU_USR_ID") = G_Korisnik_Logged.ID Then
                    CanUserLoggedView = True : Exit Function
                End If
            Next
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Function

    Public Function CanUserLoggedAdministrate() As Boolean
        CanUserLoggedAdministrate = False

        Try
            'menadžer poslovanja
            If UserAssignedID = G_Korisnik_Logged.ID Then
                CanUserLoggedAdministrate = True
                Exit Function
            End If
            'Administrator
            If G_Korisnik_Logged.IsAdmin = True Then
                CanUserLoggedAdministrate = True
                Exit Function
            End If
            Dim i As Integer
            For i = 0 To m_dtUsers.Rows.Count - 1
                If GetValue(m_dtUsers.Rows(i), "PU_USR_ID") = G_Korisnik_Logged.ID Then
                    ' A listed user also needs PU_CAN_ADMINISTRATE set; a matching row without it
                    ' does not stop the loop, so a later row for the same user can still grant
                    ' rights.
                    If GetValue(m_dtUsers.Rows(i), "PU_CAN_ADMINISTRATE") = True Then
                        CanUserLoggedAdministrate = True : Exit Function
                    End If
                End If
            Next
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    Public Sub Refresh()
        ' A new DAL object is built on each call from G_ConString.
        Dim DBDALProj As New DAL_DB_PROJECT(G_ConString)
        Try
            Dim ds As DataSet = DBDALProj.PROJECT_GetByID(ID)
            ' When no row matches ID, every field and both tables keep their earlier values, and
            ' no error is raised.
            If ds.Tables(0).Rows.Count > 0 Then
                ' ID is replaced with PROJ_ID from the row that was read.
                Me.ID = GetValue(ds.Tables(0).Rows(0), "PROJ_ID")
                IsActive = GetValue(ds.Tables(0).Rows(0), "PROJ_ACTIVE")
                Me.Title = GetValue(ds.Tables(0).Rows(0), "PROJ_NAZIV")
                Me.Date_Start = GetValue(ds.Tables(0).Rows(0), "PROJ_START")
                Me.Date_End = GetValue(ds.Tables(0).Rows(0), "PROJ_END")
                Me.Description = GetValue(ds.Tables(0).Rows(0), "PROJ_DESCRIPTION")
                Me.UserAssigned = GetValue(ds.Tables(0).Rows(0), "UserAssigned")
                Me.UserAssignedID = GetValue(ds.Tables(0).Rows(0), "PROJ_USR_ID_RESPONSIBLE")
                Me.BUDGET_PLANED = GetValue(ds.Tables(0).Rows(0), "PROJ_BUDGET_PLANED")
                Me.COMPANY_NAME = GetValue(ds.Tables(0).Rows(0), "CompanyName")
                Me.COMPANY_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_COMP_ID")
                Me.IsActive = GetValue(ds.Tables(0).Rows(0), "PROJ_ACTIVE")
                Me.NOTE_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_NOTE_ID")
                Me.NOTE_LABEL = GetValue(ds.Tables(0).Rows(0), "NOT_LABEL")
                Me.CONTACT_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_CONTACT_ID")
                Me.CONTACT_NAME = GetValue(ds.Tables(0).Rows(0), "CONTACT_NAME")
                Me.OFFER_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_OFFER_ID")
                Me.OFFER_LABEL = GetValue(ds.Tables(0).Rows(0), "OFF_LABEL")
                Me.DEL_OFFICE = GetValue(ds.Tables(0).Rows(0), "PROJ_DEL_OFFICE")
                Me.DEL_EMAIL = GetValue(ds.Tables(0).Rows(0), "PROJ_DEL_EMAIL")
                Me.DEL_MAIL = GetValue(ds.Tables(0).Rows(0), "PROJ_DEL_MAIL")
                Me.DEL_PERSONAL = GetValue(ds.Tables(0).Rows(0), "PROJ_DEL_PERSONAL")
                Me.DEL_COURIER = GetValue(ds.Tables(0).Rows(0), "PROJ_DEL_COURIER")
                Me.PRYORITY = GetValue(ds.Tables(0).Rows(0), "PROJ_PRYORITY")
                Me.PAYMENT_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_PAYMENT_ID")
                Me.COPY_NUM = GetValue(ds.Tables(0).Rows(0), "PROJ_COPY_NUM")
                Me.APOSTILLE = GetValue(ds.Tables(0).Rows(0), "PROJ_APOSTILLE")
                Me.TYPE_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_TYPE_ID")
                Me.BROJ = GetValue(ds.Tables(0).Rows(0), "PROJ_BROJ")
                Me.LABEL = GetValue(ds.Tables(0).Rows(0), "PROJ_LABEL")
                Me.STATUS_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_STATUS_ID")
                Me.STATUS = GetValue(ds.Tables(0).Rows(0), "PROJECT_STATUS")
                Me.PARTNER_NAME = GetValue(ds.Tables(0).Rows(0), "PARTNER_NAME")
                Me.OFFER_TOTAL = GetValue(ds.Tables(0).Rows(0), "OFFER_TOTAL")
                Me.PRIHODI_TOLAL = GetValue(ds.Tables(0).Rows(0), "PRIHODI_TOLAL")
                ' The DAL result must have at least three tables, in the order project, users,
                ' tasks.
                dtUsers = ds.Tables(1)
                dtTasks = ds.Tables(2)
            End If
        Catch ex As Exception
            ' The error is raised again as a plain Exception that has the same message and the
            ' same inner exception as the original.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the project at once; an unknown ID leaves every field other than ID at its default.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    ''' <summary>
    ''' Leaves both tables as Nothing, so call Insert, Refresh or GetProjectUsers before the
    ''' permission checks.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Reloads only the users table; the project fields and dtTasks are left as they are.
    ''' </summary>
    Public Sub GetProjectUsers()
        Dim DBDALProj As New DAL_DB_PROJECT(G_ConString)
        Try
            dtUsers = DBDALProj.PROJECTUSERS_GetByPROJECT_ID(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only dtTasks by the current ID; the other fields are not touched.
    ''' </summary>
    Public Sub GetProjectTasks()
        Dim DBDALProj As New DAL_DB_PROJECT(G_ConString)
        Try
            dtTasks = DBDALProj.PROJECTTASKS_GetByProjectID(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim DBDALProj As New DAL_DB_PROJECT(G_ConString)
        Try
            ' The ID from PROJECT_Insert must be stored before Refresh, because Refresh looks up
            ' the row by ID.
            ID = DBDALProj.PROJECT_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim DBDALProj As New DAL_DB_PROJECT(G_ConString)
        Try
            DBDALProj.PROJECT_Update(Me)
            ' Re-reading after the write replaces the fields with what the database now holds,
            ' including joined values such as CompanyName.
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim DBDALProj As New DAL_DB_PROJECT(G_ConString)
        Try
            ' Only the row is deleted; this object keeps its ID and fields.
            DBDALProj.PROJECT_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

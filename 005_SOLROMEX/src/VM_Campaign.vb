' Holds campaign, campaign status and campaign user-right records in memory and moves them to and
' from the database through DAL_DB_CAMPAIGN, created each time on G_ConString. Each class keeps
' its database key in a property. Insert stores the key the DAL returns and then Refresh reloads
' the fields by that key, Update writes and reloads, and Delete removes by key without clearing
' the object. CAMP_Campaign also keeps the item and user tables from Refresh, and its two
' permission checks read the user table against G_Korisnik_Logged. Failures in the write and load
' methods are rethrown as a plain Exception carrying the original message and inner exception.
Imports System.Data
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main

''' <summary>
''' A campaign record. The id-taking constructor loads it at once, while the empty constructor
''' leaves every field at its default, including dtUsers as Nothing, until Refresh or Insert fills
''' them.
''' </summary>
Public Class CAMP_Campaign
    Private m_Campaign_Title As String
    Private m_Campaign_Description As String
    Private m_CampaignEntered As Date
    Private m_Date_Start As Date
    Private m_Date_End As Date
    Private m_Campaign_ID As Integer
    Private m_UserCreatedID As Integer
    Private m_UserCreated As String
    Private m_UserAssignedID As Integer
    Private m_UserAssigned As String
    ''' <summary>
    ''' Second table of the CAMPAIGNS_GetByID result, replaced whole on each Refresh that finds the
    ''' campaign.
    ''' </summary>
    Private m_dtItems As DataTable
    ''' <summary>
    ''' Third table of the same result; the permission checks read its CU_USR_ID and
    ''' CU_CAN_ADMINISTRATE columns, and it stays Nothing until a Refresh finds the campaign.
    ''' </summary>
    Private m_dtUsers As DataTable
    Private m_Active As Boolean

    Public Property Active() As Boolean
        Get
            Return m_Active
        End Get
        Set(value As Boolean)
            m_Active = value
        End Set
    End Property

    Public Property dtUsers() As DataTable
        Get
            Return m_dtUsers
        End Get

        Set(ByVal value As DataTable)
            m_dtUsers = value
        End Set
    End Property

    Public Property UserAssigned() As String
        Get
            Return m_UserAssigned
        End Get
        Set(ByVal value As String)
            m_UserAssigned = value
        End Set
    End Property
    Public Property UserAssignedID() As Integer
        Get
            Return m_UserAssignedID
        End Get
        Set(ByVal value As Integer)
            m_UserAssignedID = value
        End Set
    End Property
    Public Property dtItems() As DataTable
        Get
            Return m_dtItems
        End Get
        Set(ByVal value As DataTable)
            m_dtItems = value
        End Set
    End Property
    Public Property Campaign_ID() As Integer
        Get
            Return m_Campaign_ID
        End Get
        Set(ByVal value As Integer)
            m_Campaign_ID = value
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
    Public Property Campaign_Title() As String
        Get
            Return m_Campaign_Title
        End Get
        Set(ByVal Value As String)
            m_Campaign_Title = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Campaign_Description
        End Get
        Set(ByVal Value As String)
            m_Campaign_Description = Value
        End Set
    End Property

    Public Property CampaignEntered() As Date
        Get
            Return m_CampaignEntered
        End Get
        Set(ByVal Value As Date)
            m_CampaignEntered = Value
        End Set
    End Property

    Public Property Date_Start() As Date
        Get
            Return m_Date_Start
        End Get
        Set(ByVal Value As Date)
            m_Date_Start = Value
        End Set
    End Property
    Public Property Date_End() As Date
        Get
            Return m_Date_End
        End Get
        Set(ByVal Value As Date)
            m_Date_End = Value
        End Set
    End Property

    ''' <summary>
    ''' Grants viewing when the logged user is an admin, is the assigned user, or appears in dtUsers
    ''' by CU_USR_ID, checked in that order and stopping at the first match through Exit Try. The
    ''' admin and assigned checks come first, so they succeed even when dtUsers is Nothing; only the
    ''' list scan would then throw, which is caught, shown and gives False.
    ''' </summary>
    Public Function CanUserLoggedView() As Boolean
        Dim res As Boolean = False
        Try
            If G_Korisnik_Logged.IsAdmin Then
                res = True
                Exit Try
            Else
                If UserAssignedID = G_Korisnik_Logged.ID Then
                    res = True
                    Exit Try
                End If
                For I = 0 To m_dtUsers.Rows.Count - 1
                    If GetValue(m_dtUsers.Rows(I), "CU_USR_ID") = G_Korisnik_Logged.ID Then
                        res = True
                        Exit Try
                    End If
                Next
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Grants administration only to the assigned user or to a dtUsers row for the logged user
    ''' whose CU_CAN_ADMINISTRATE is true; the admin flag is not consulted here. For example, a
    ''' listed user whose flag is false gets False here although CanUserLoggedView gives True.
    ''' </summary>
    Public Function CanUserLoggedAdministrate() As Boolean
        Dim res As Boolean = False
        Try
            If UserAssignedID = G_Korisnik_Logged.ID Then
                res = True
                Exit Try
            End If
            For I = 0 To m_dtUsers.Rows.Count - 1
                If GetValue(m_dtUsers.Rows(I), "CU_USR_ID") = G_Korisnik_Logged.ID Then
                    ' A value CBool cannot convert throws into the Catch, so the result stays
                    ' False.
                    If CBool(GetValue(m_dtUsers.Rows(I), "CU_CAN_ADMINISTRATE")) Then
                        res = True
                        Exit Try
                    End If
                End If
            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return res
    End Function

    ''' <summary>
    ''' The key is set before Refresh because Refresh looks the campaign up by Campaign_ID; an id
    ''' with no row leaves the other fields at their defaults, and a load failure propagates out of
    ''' the constructor.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Campaign_ID = iID
        Refresh()
    End Sub

    Public Sub New()


    End Sub


    ''' <summary>
    ''' On failure the error is shown and the empty DataSet created up front is returned instead of
    ''' Nothing.
    ''' </summary>
    Public Function GetCampaign_Contacts() As DataSet
        Dim Res As New DataSet
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            Res = DAL.CAMPAIGNSCONTACTS_GetBy_CMP_ID(Campaign_ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Res
    End Function



    Public Sub Insert()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            ' The whole object is passed to the DAL, and the returned key must be stored before
            ' Refresh, since Refresh reloads by Campaign_ID.
            Campaign_ID = DAL.CAMPAIGNS_Insert(Me)
            Refresh()
        Catch ex As Exception
            ' Callers receive a new plain Exception with the same message and the caught
            ' exception's inner exception, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            ' Reloading after the write leaves this object holding what CAMPAIGNS_GetByID returns
            ' rather than only the values just sent.
            DAL.CAMPAIGNS_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            ' Only the key is sent; the object keeps its loaded values after the delete.
            DAL.CAMPAIGNS_Delete(Campaign_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Expects CAMPAIGNS_GetByID to return three tables: the campaign row first, then items, then
    ''' users. When the first table has no rows nothing is changed, so the object keeps its earlier
    ''' values and tables.
    ''' </summary>
    Public Sub Refresh()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            Dim dtsData As DataSet = (DAL.CAMPAIGNS_GetByID(Campaign_ID))
            If dtsData.Tables(0).Rows.Count > 0 Then
                m_Campaign_ID = Campaign_ID
                Campaign_Title = GetValue(dtsData.Tables(0).Rows(0), "CMP_NAME")
                CampaignEntered = CDate(GetValue(dtsData.Tables(0).Rows(0), "CMP_DATE_START"))
                Date_Start = CDate(GetValue(dtsData.Tables(0).Rows(0), "CMP_DATE_START"))
                Date_End = CDate(GetValue(dtsData.Tables(0).Rows(0), "CMP_DATE_END"))
                Description = GetValue(dtsData.Tables(0).Rows(0), "CMP_DESCRIPTION")
                UserCreatedID = GetValue(dtsData.Tables(0).Rows(0), "CMP_URS_ID_CREATED")
                UserAssigned = GetValue(dtsData.Tables(0).Rows(0), "USER_ASSIGNED")
                UserAssignedID = GetValue(dtsData.Tables(0).Rows(0), "CMP_URS_ID_ASSIGNED")
                Active = GetValue(dtsData.Tables(0).Rows(0), "CMP_ACTIVE")
                dtItems = dtsData.Tables(1)
                dtUsers = dtsData.Tables(2)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

''' <summary>
''' A campaign status with its key and the name in NAZIV, using the same load, insert, update and
''' delete pattern as CAMP_Campaign.
''' </summary>
Public Class CAMP_Status
    Private m_ID As Integer
    Private m_NAZIV As String
    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal Value As String)
            m_NAZIV = Value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            ID = DAL.CAMPAIGNSTATUSES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            DAL.CAMPAIGNSTATUSES_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            DAL.CAMPAIGNSTATUSES_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            ' This lookup returns a single table rather than a DataSet; with no rows ID and NAZIV
            ' stay as they were.
            Dim dtData As DataTable = (DAL.CAMPAIGNSTATUSES_GetByID(ID))
            If dtData.Rows.Count > 0 Then
                ' ID is overwritten with the stored CS_ID from the row.
                ID = GetValue(dtData.Rows(0), "CS_ID")
                NAZIV = GetValue(dtData.Rows(0), "CS_NAME")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
''' <summary>
''' Links one user to one campaign with a CanAdministrate flag; it is only loaded, in its
''' constructor, and has no Insert, Update or Delete.
''' </summary>
Public Class CAMP_UrerRight
    Private m_ID As Integer
    Private m_USER_NAZIV As String
    Private m_USER_ID As Integer
    Private m_CAMPAIGN_ID As Integer
    Private m_CanAdministrate As Boolean

    Public Property USER_ID() As Integer
        Get
            Return m_USER_ID
        End Get
        Set(ByVal Value As Integer)
            m_USER_ID = Value
        End Set
    End Property
    Public Property CAMPAIGN_ID() As Integer
        Get
            Return m_CAMPAIGN_ID
        End Get
        Set(ByVal Value As Integer)
            m_CAMPAIGN_ID = Value
        End Set
    End Property
    Public Property CanAdministrate() As Boolean
        Get
            Return m_CanAdministrate
        End Get
        Set(ByVal Value As Boolean)
            m_CanAdministrate = Value
        End Set
    End Property
    Public Property USER_NAZIV() As String
        Get
            Return m_USER_NAZIV
        End Get
        Set(ByVal Value As String)
            m_USER_NAZIV = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' A missing row is turned into an exception inside the Try so the single Catch handles both
    ''' that case and DAL failures: each shows the message in an information box and then rethrows,
    ''' so the caller still has to catch. For a missing row the inner exception passed on is the
    ''' empty one created alongside the message.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Try
            Dim oRow As DataTable = (DAL.CAMPAIGNUSERS_GetByID(iID))
            If oRow.Rows.Count > 0 Then
                'initialize object from row
                ID = iID
                USER_NAZIV = GetValue(oRow.Rows(0), "USER_NAZIV")
                USER_ID = GetValue(oRow.Rows(0), "CU_USR_ID")
                CAMPAIGN_ID = GetValue(oRow.Rows(0), "CU_CAMPAIGN_ID")
                CanAdministrate = GetValue(oRow.Rows(0), "CU_CAN_ADMINISTRATE")
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' A row leaves a blank object; Nothing shows the message box and throws.
    ''' </summary>
    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            If oRow IsNot Nothing Then
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves all fields at their defaults; nothing is loaded.
    ''' </summary>
    Public Sub New()
    End Sub

End Class

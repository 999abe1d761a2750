' Represents one resource row, joined with its company, type and location names, and maps it to
' and from the database through DAL_DB_RESOURCE. The parameterized constructor sets ID and calls
' Refresh, which copies the first returned row into the properties and public fields. Insert and
' Update hand the whole object to the data layer, and Delete hands over only its ID. Each of these
' four methods replaces m_oDB with a fresh instance on G_ConString before its call. Insert and
' Update don't call Refresh afterwards, so the object keeps the values it was sent with.
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports DRATATO.mod_Global
Public Class RES_Resource
    ''' <summary>
    ''' Data-layer instance shared by the methods; it is reassigned on every call rather than
    ''' created once in the constructor.
    ''' </summary>
    Private m_oDB As DAL_DB_RESOURCE
    Private m_ID As Integer
    Private m_NAZIV As String
    Private m_IsPrivate As Boolean
    Private m_IsActive As Boolean
    Private m_TIP_Name As String
    Private m_TIP_ID As Integer
    Private m_NUMERIC As Double
    Private m_Description As String
    Private m_COMPANY_ID As Integer
    Private m_COMPANY_NAME As String
    ''' <summary>
    ''' Within this class only Refresh assigns these public fields. TIP_CLASS_ID and LOCATION come
    ''' from joined columns (RT_CLASS_ID, RL_NAZIV), while LOCATION_ID comes from RES_RL_ID.
    ''' </summary>
    Public TIP_CLASS_ID As Integer
    Public LOCATION_ID As Integer
    Public LOCATION As String
    Public POS_X As Integer
    Public POS_Y As Integer

    Public Property COMPANY_NAME() As String
        Get
            Return Me.m_COMPANY_NAME
        End Get
        Set(ByVal Value As String)
            Me.m_COMPANY_NAME = Value
        End Set
    End Property

    Public Property COMPANY_ID() As Integer
        Get
            Return Me.m_COMPANY_ID
        End Get
        Set(ByVal Value As Integer)
            Me.m_COMPANY_ID = Value
        End Set
    End Property


    Public Property Description() As String
        Get
            Return Me.m_Description
        End Get
        Set(ByVal Value As String)
            Me.m_Description = Value
        End Set
    End Property
    Public Property NUMERIC() As Double
        Get
            Return Me.m_NUMERIC
        End Get
        Set(ByVal Value As Double)
            Me.m_NUMERIC = Value
        End Set
    End Property
    Public Property IsPrivate() As Boolean
        Get
            Return Me.m_IsPrivate
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsPrivate = Value
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return Me.m_IsActive
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsActive = Value
        End Set
    End Property
    Public Property TIP_ID() As Integer
        Get
            Return Me.m_TIP_ID
        End Get
        Set(ByVal Value As Integer)
            Me.m_TIP_ID = Value
        End Set
    End Property

    Public Property TIP_Name() As String
        Get
            Return Me.m_TIP_Name
        End Get
        Set(ByVal Value As String)
            Me.m_TIP_Name = Value
        End Set
    End Property


    Public Property ID() As Integer
        Get
            Return Me.m_ID
        End Get
        Set(ByVal Value As Integer)
            Me.m_ID = Value
        End Set
    End Property
    Public Property NAZIV() As String
        Get
            Return Me.m_NAZIV
        End Get
        Set(ByVal Value As String)
            Me.m_NAZIV = Value
        End Set
    End Property
    Public Sub Refresh()
        m_oDB = New DAL_DB_RESOURCE(G_ConString)
        Dim dTable As DataTable
        Try
            dTable = m_oDB.BASE_RESOURCES_GetByID(Me.ID)
            ' Only the first row is read. When none comes back, every property keeps its prior
            ' value, including the ID the caller set.
            If dTable.Rows.Count > 0 Then
                Me.ID = GetValue(dTable.Rows(0), "RES_ID")
                Me.COMPANY_ID = GetValue(dTable.Rows(0), "RES_COMPANY_ID")
                Me.COMPANY_NAME = GetValue(dTable.Rows(0), "CompanyName")
                Me.NAZIV = GetValue(dTable.Rows(0), "RES_NAZIV")
                Me.IsActive = GetValue(dTable.Rows(0), "RES_ACTIVE")
                Me.IsPrivate = GetValue(dTable.Rows(0), "RES_IS_PRIVAT")
                Me.NUMERIC = GetValue(dTable.Rows(0), "RES_NUMERIC")
                Me.Description = GetValue(dTable.Rows(0), "RES_OPIS")
                Me.TIP_Name = GetValue(dTable.Rows(0), "RT_NAZIV")
                Me.TIP_ID = GetValue(dTable.Rows(0), "RES_TIP_ID")
                Me.TIP_CLASS_ID = GetValue(dTable.Rows(0), "RT_CLASS_ID")

                Me.LOCATION = GetValue(dTable.Rows(0), "RL_NAZIV")
                Me.LOCATION_ID = GetValue(dTable.Rows(0), "RES_RL_ID")

                ' These use the RES_POS_X and RES_POS_Y columns, the same names as in the empty
                ' table built by mod_datatables_empty_Get_STOLOVI.
                Me.POS_X = GetValue(dTable.Rows(0), "RES_POS_X")
                Me.POS_Y = GetValue(dTable.Rows(0), "RES_POS_Y")


            Else
            End If
        Catch ex As Exception
            ' The error is shown in an information dialog and then rethrown, so the caller still
            ' receives the exception after the dialog closes.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_RESOURCE(G_ConString)
        Try
            Call m_oDB.BASE_RESOURCES_Insert(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        m_oDB = New DAL_DB_RESOURCE(G_ConString)
        Try
            Call m_oDB.BASE_RESOURCES_Update(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        m_oDB = New DAL_DB_RESOURCE(G_ConString)
        Try
            Call m_oDB.BASE_RESOURCES_Delete(Me.ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

' Holds one income record of a project task, loading it from and saving it to the database through
' DAL_DB_PROJECT built on G_ConString. Constructing with an ID calls Refresh, which reads the row
' for that ID, copies its columns into the properties and then derives the ODOBRENO and CAN_*
' flags from those values and the logged-in user. The parameterless constructor only stamps the
' logged user as requester, so a new record is filled through its properties and then passed to
' Insert, which stores it, takes the returned ID and calls Refresh. Update and Delete send the
' current state or the ID without reloading.
Imports System.Data.SqlClient
Imports DRATATO
Public Class PROJ_Incom
    ''' <summary>
    ''' Replaced with a fresh data-access object at the start of every database method, so no
    ''' connection object is carried from one call to the next.
    ''' </summary>
    Private oDB As DAL_DB_PROJECT
    ' --- Fields, Properties ----
    Private m_USER_ID_REQUEST As Integer
    Private m_USER_ID_APPROVED As Integer

    Private m_USER_REQUEST As String
    Private m_USER_APPROVED As String

    Private m_DATE_REQUEST As Date
    ''' <summary>
    ''' Date.MinValue here means not approved, because Refresh derives ODOBRENO from exactly that
    ''' comparison.
    ''' </summary>
    Private m_DATE_APPROVED As Date

    Private m_DESCRIPTION As String
    Private m_NASLOV As String
    Private m_ID As Integer

    Private m_TASK_ID As Integer
    Private m_TASK As String
    Private m_PRICE_NETTO As Double
    Private m_PRICE_TAX As Double

    Private m_PRICE_PAYDS As Double
    Private m_CAN_EDIT_PARTIAL As Boolean
    Private m_CAN_APPROVE_COSTS_INCOME As Boolean
    ''' <summary>
    ''' Computed by Refresh from the requester, the partial-edit right and the approval state; the
    ''' public setter allows overriding it, but the next Refresh recomputes it.
    ''' </summary>
    Private m_CAN_EDIT As Boolean
    Private m_ODOBRENO As Boolean
    Private m_PAYMENT_TYPE_ID As Integer
    Private m_PAYMENT_TYPE As String
    Private m_COMPANY_ID As Integer
    Private m_CompanyName As String
    Private m_PARAM_1 As Double
    Private m_PARAM_2 As Double
    Private m_PARAM_3 As String
    Private m_CONTACT_ID As Guid
    Private m_ContactName As String
    Private m_BILL_ID As Integer
    Private m_BILL_LABEL As String
    Private m_DATE_INCOM As Date
    '-------------------------------------------------------
    Public Property DATE_INCOM As Date
        Get
            Return m_DATE_INCOM
        End Get
        Set(value As Date)
            m_DATE_INCOM = value
        End Set
    End Property
    Public Property BILL_ID As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(value As Integer)
            m_BILL_ID = value
        End Set
    End Property
    Public Property BILL_LABEL As String
        Get
            Return m_BILL_LABEL
        End Get
        Set(value As String)
            m_BILL_LABEL = value
        End Set
    End Property

    Public Property CONTACT_ID As Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(value As Guid)
            m_CONTACT_ID = value
        End Set
    End Property
    Public Property ContactName As String
        Get
            Return m_ContactName
        End Get
        Set(value As String)
            m_ContactName = value
        End Set
    End Property

    Public Property PARAM_1 As Double
        Get
            Return m_PARAM_1
        End Get
        Set(value As Double)
            m_PARAM_1 = value
        End Set
    End Property
    Public Property PARAM_2 As Double
        Get
            Return m_PARAM_2
        End Get
        Set(value As Double)
            m_PARAM_2 = value
        End Set
    End Property
    Public Property PARAM_3 As String
        Get
            Return m_PARAM_3
        End Get
        Set(value As String)
            m_PARAM_3 = value
        End Set
    End Property
    Public Property COMPANY_ID As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(value As Integer)
            m_COMPANY_ID = value
        End Set
    End Property
    Public Property CompanyName As String
        Get
            Return m_CompanyName
        End Get
        Set(value As String)
            m_CompanyName = value
        End Set
    End Property
    Public Property PAYMENT_TYPE As String
        Get
            Return m_PAYMENT_TYPE
        End Get
        Set(value As String)
            m_PAYMENT_TYPE = value
        End Set
    End Property
    Public Property PAYMENT_TYPE_ID As Integer
        Get
            Return m_PAYMENT_TYPE_ID
        End Get
        Set(value As Integer)
            m_PAYMENT_TYPE_ID = value
        End Set
    End Property
    Public Property CAN_EDIT As Boolean
        Get
            Return m_CAN_EDIT
        End Get
        Set(value As Boolean)
            m_CAN_EDIT = value
        End Set
    End Property
    Public Property CAN_APPROVE_COSTS_INCOME As Boolean
        Get
            Return m_CAN_APPROVE_COSTS_INCOME
        End Get
        Set(value As Boolean)
            m_CAN_APPROVE_COSTS_INCOME = value
        End Set
    End Property
    Public Property CAN_EDIT_PARTIAL As Boolean
        Get
            Return m_CAN_EDIT_PARTIAL
        End Get
        Set(value As Boolean)
            m_CAN_EDIT_PARTIAL = value
        End Set
    End Property
    Public Property PRICE_PAYDS As Double
        Get
            Return m_PRICE_PAYDS
        End Get
        Set(value As Double)
            m_PRICE_PAYDS = value
        End Set
    End Property
    Public Property TASK_ID As Integer
        Get
            Return m_TASK_ID
        End Get
        Set(value As Integer)
            m_TASK_ID = value
        End Set
    End Property
    Public Property TASK As String
        Get
            Return m_TASK
        End Get
        Set(value As String)
            m_TASK = value
        End Set
    End Property
    Public Property PRICE_NETTO As Double
        Get
            Return m_PRICE_NETTO
        End Get
        Set(value As Double)
            m_PRICE_NETTO = value
        End Set
    End Property
    Public Property PRICE_TAX As Double
        Get
            Return m_PRICE_TAX
        End Get
        Set(value As Double)
            m_PRICE_TAX = value
        End Set
    End Property

    Public Property NASLOV As String
        Get
            Return m_NASLOV
        End Get
        Set(value As String)
            m_NASLOV = value
        End Set
    End Property
    Public Property USER_ID_REQUEST As Integer
        Get
            Return m_USER_ID_REQUEST
        End Get
        Set(value As Integer)
            m_USER_ID_REQUEST = value
        End Set
    End Property
    Public Property USER_ID_APPROVED As Integer
        Get
            Return m_USER_ID_APPROVED
        End Get
        Set(value As Integer)
            m_USER_ID_APPROVED = value
        End Set
    End Property

    Public Property DESCRIPTION As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(value As String)
            m_DESCRIPTION = value
        End Set
    End Property
    Public Property USER_APPROVED As String
        Get
            Return m_USER_APPROVED
        End Get
        Set(value As String)
            m_USER_APPROVED = value
        End Set
    End Property
    Public Property USER_REQUEST As String
        Get
            Return m_USER_REQUEST
        End Get
        Set(value As String)
            m_USER_REQUEST = value
        End Set
    End Property

    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property ODOBRENO As Boolean
        Get
            Return m_ODOBRENO
        End Get
        Set(value As Boolean)
            m_ODOBRENO = value
        End Set
    End Property
    Public Property DATE_REQUEST As Date
        Get
            Return m_DATE_REQUEST
        End Get
        Set(value As Date)
            m_DATE_REQUEST = value
        End Set
    End Property
    Public Property DATE_APPROVED As Date
        Get
            Return m_DATE_APPROVED
        End Get
        Set(value As Date)
            m_DATE_APPROVED = value
        End Set
    End Property
    ''' <summary>
    ''' Refresh does not read or set this field, so it keeps whatever the caller assigned.
    ''' </summary>
    Public PROJ_ID As Integer
    ''' <summary>
    ''' Looks up the row using the current ID, so ID must be set first; the row's PTI_ID then
    ''' overwrites ID. If no row comes back, every property keeps its previous value and no error is
    ''' raised.
    ''' </summary>
    Public Sub Refresh()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            Dim dt As DataTable
            dt = oDB.PROJECTTASKINCOME_GetByID(ID)
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "PTI_ID")
                TASK_ID = GetValue(dt.Rows(0), "PTI_PT_ID")
                TASK = GetValue(dt.Rows(0), "PT_NAZIV")
                COMPANY_ID = GetValue(dt.Rows(0), "PTI_COMPANY_ID")
                CompanyName = GetValue(dt.Rows(0), "CompanyName")

                '-------------------------------------
                Dim vtmpKey As Object = GetValue(dt.Rows(0), "PTI_CONTACT_ID")
                ' The contact key is read into an Object first so that a Nothing result can be
                ' replaced by a newly constructed Guid instead of being cast.
                If vtmpKey Is Nothing Then
                    Dim nDummyValue As New System.Guid()
                    CONTACT_ID = nDummyValue
                Else
                    CONTACT_ID = CType(vtmpKey, Guid)
                End If
                ContactName = GetValue(dt.Rows(0), "Kontakt")
                PAYMENT_TYPE_ID = GetValue(dt.Rows(0), "PTI_PAY_ID")
                PAYMENT_TYPE = GetValue(dt.Rows(0), "PAY_NAME")
                NASLOV = GetValue(dt.Rows(0), "PTI_NAME")
                DESCRIPTION = GetValue(dt.Rows(0), "PTI_DESCRIPTION")
                USER_ID_APPROVED = GetValue(dt.Rows(0), "PTI_USER_ID_APPROVED")
                USER_APPROVED = GetValue(dt.Rows(0), "USER_APPROVED")
                USER_ID_REQUEST = GetValue(dt.Rows(0), "PTI_USER_ID_REQUEST")
                USER_REQUEST = GetValue(dt.Rows(0), "USER_REQUESTED")
                DATE_REQUEST = GetValue(dt.Rows(0), "PTI_DATE_REQUEST")
                DATE_APPROVED = GetValue(dt.Rows(0), "PTI_DATE_APPROVED")
                PRICE_NETTO = GetValue(dt.Rows(0), "PTI_PRICE_NETTO")
                PRICE_TAX = GetValue(dt.Rows(0), "PTI_PRICE_TAX")
                PRICE_PAYDS = GetValue(dt.Rows(0), "PTI_PRICE_PAYD")
                BILL_ID = GetValue(dt.Rows(0), "PTI_BILL_ID")
                BILL_LABEL = GetValue(dt.Rows(0), "BL_LABEL")
                DATE_INCOM = GetValue(dt.Rows(0), "PTI_DATE_INCOM")

                ' The right is granted only when the column equals exactly 100; any other value,
                ' such as 50, leaves CAN_EDIT_PARTIAL False.
                If GetValue(dt.Rows(0), "RES_USER_EDIT_PARTIAL") = 100 Then
                    CAN_EDIT_PARTIAL = True
                Else
                    CAN_EDIT_PARTIAL = False
                End If

                ' Same exact-100 rule as the partial-edit flag above.
                If GetValue(dt.Rows(0), "RES_USER_APPROVE_COSTS_INCOME") = 100 Then
                    CAN_APPROVE_COSTS_INCOME = True
                Else
                    CAN_APPROVE_COSTS_INCOME = False
                End If

                ' Must run after DATE_APPROVED is loaded and before CAN_EDIT is computed, because
                ' CAN_EDIT depends on ODOBRENO.
                If DATE_APPROVED.Equals(Date.MinValue) Then
                    ODOBRENO = False
                Else
                    ODOBRENO = True
                End If

                ' Editing is allowed to a user with the partial-edit right or to the requester,
                ' and only while the record is unapproved. Example: requester 7, logged user 7, no
                ' approval date gives True; once an approval date is stored, the result is False
                ' for every user, including one with the partial-edit right.
                If (CAN_EDIT_PARTIAL = True Or G_Korisnik_Logged.ID = USER_ID_REQUEST) And ODOBRENO = False Then
                    CAN_EDIT = True
                Else
                    CAN_EDIT = False
                End If


            Else

            End If
        Catch ex As Exception
            ' The error is shown to the user here and then rethrown with the same message, so
            ' callers still see the failure after the message box.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub New(iID As Integer)
        ' ID must be assigned before Refresh because Refresh uses it as the lookup key.
        ID = iID
        Refresh()
    End Sub
    Sub New()
        ' A new record is attributed to the logged-in user; nothing is read from the database.
        USER_ID_REQUEST = G_Korisnik_Logged.ID
    End Sub
    '------------------------------
    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' The insert returns the new key, which Refresh then uses to reload the names and
            ' derived flags from the stored row.
            ID = oDB.PROJECTTASKINCOME_Insert(Me)
            Refresh()

        Catch ex As Exception
            ' Unlike Refresh, no message box is shown; the error goes to the caller with the same
            ' message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Unlike Insert, no Refresh follows, so ODOBRENO and the CAN_* flags keep their
            ' current values until the next Refresh.
            oDB.PROJECTTASKINCOME_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Only the ID is sent; the object's properties are left as they were after the delete.
            oDB.PROJECTTASKINCOME_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

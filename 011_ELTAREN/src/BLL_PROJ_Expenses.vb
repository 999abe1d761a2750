' Three business objects for project data (task expenses, list entries and phases) each wrap a
' DAL_DB_PROJECT built from G_ConString and follow the same pattern. A constructor taking an ID
' stores it and calls Refresh, which copies the columns of the first returned row into the object.
' When no row comes back, the object keeps whatever it already held. Insert, Update and Delete
' pass the object or its ID to the matching data-layer call, and Insert stores the returned key in
' ID. Only PROJ_Expense reloads itself after Insert, and it also derives editing flags from the
' row and the logged-in user.
Imports DRATATO

''' <summary>
''' Holds one project task expense: keys paired with display names from joined columns, three
''' prices, request and approval users and dates, and the editing flags that Refresh computes. Only
''' Refresh recomputes the flags, so setting DATE_APPROVED or ODOBRENO directly leaves CAN_EDIT
''' stale.
''' </summary>
Public Class PROJ_Expense
    ''' <summary>
    ''' A new data-layer object replaces this at the start of every Refresh, Insert, Update and
    ''' Delete, so no data-layer state carries over between calls.
    ''' </summary>
    Dim oDB As DAL_DB_PROJECT
    Private m_USER_ID_REQUEST As Integer
    Private m_USER_ID_APPROVED As Integer
    Private m_USER_REQUEST As String
    Private m_USER_APPROVED As String
    Private m_DATE_REQUEST As Date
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
    Private m_CAN_EDIT As Boolean
    Private m_ODOBRENO As Boolean
    Private m_PAYMENT_TYPE_ID As Integer
    Private m_PAYMENT_TYPE As String
    Private m_COMPANY_ID As Integer
    Private m_CompanyName As String
    Private m_CONTACT_ID As System.Guid
    Private m_ContactName As String
    Private m_OTP_ID As Integer
    Private m_OTP_LABEL As String
    Private m_DATE_EXPENSE As Date
    ''' <summary>
    ''' These are public fields, not properties. Refresh fills BILL_ID and BILL_LABEL from the
    ''' PTE_UR_ID and UR_LABEL columns but does not set PROJ_ID.
    ''' </summary>
    Public BILL_ID As Integer
    Public BILL_LABEL As String
    Public PROJ_ID As Integer
    Public Property DATE_EXPENSE As Date
        Get
            Return m_DATE_EXPENSE
        End Get
        Set(ByVal value As Date)
            m_DATE_EXPENSE = value
        End Set
    End Property
    Public Property OTP_ID As Integer
        Get
            Return m_OTP_ID
        End Get
        Set(ByVal value As Integer)
            m_OTP_ID = value
        End Set
    End Property
    Public Property OTP_LABEL() As String
        Get
            Return m_OTP_LABEL
        End Get
        Set(ByVal value As String)
            m_OTP_LABEL = value
        End Set
    End Property
    Public Property CONTACT_ID As System.Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(ByVal value As System.Guid)
            m_CONTACT_ID = value
        End Set
    End Property
    Public Property ContactName As String
        Get
            Return m_ContactName
        End Get
        Set(ByVal value As String)
            m_ContactName = value
        End Set
    End Property
    Public Property COMPANY_ID As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal value As Integer)
            m_COMPANY_ID = value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return m_CompanyName
        End Get
        Set(ByVal value As String)
            m_CompanyName = value
        End Set
    End Property
    Public Property PAYMENT_TYPE() As String
        Get
            Return m_PAYMENT_TYPE
        End Get
        Set(ByVal value As String)
            m_PAYMENT_TYPE = value
        End Set
    End Property
    Public Property PAYMENT_TYPE_ID() As Integer
        Get
            Return m_PAYMENT_TYPE_ID
        End Get
        Set(ByVal value As Integer)
            m_PAYMENT_TYPE_ID = value
        End Set
    End Property
    Public Property CAN_EDIT() As Boolean
        Get
            Return m_CAN_EDIT
        End Get
        Set(ByVal value As Boolean)
            m_CAN_EDIT = value
        End Set
    End Property
    Public Property CAN_APPROVE_COSTS_INCOME() As Boolean
        Get
            Return m_CAN_APPROVE_COSTS_INCOME
        End Get
        Set(ByVal value As Boolean)
            m_CAN_APPROVE_COSTS_INCOME = value
        End Set
    End Property
    Public Property CAN_EDIT_PARTIAL() As Boolean
        Get
            Return m_CAN_EDIT_PARTIAL
        End Get
        Set(ByVal value As Boolean)
            m_CAN_EDIT_PARTIAL = value
        End Set
    End Property
    Public Property PRICE_PAYDS() As Double
        Get
            Return m_PRICE_PAYDS
        End Get
        Set(ByVal value As Double)
            m_PRICE_PAYDS = value
        End Set
    End Property
    Public Property TASK_ID() As Integer
        Get
            Return m_TASK_ID
        End Get
        Set(ByVal value As Integer)
            m_TASK_ID = value
        End Set
    End Property
    Public Property TASK() As String
        Get
            Return m_TASK
        End Get
        Set(ByVal value As String)
            m_TASK = value
        End Set
    End Property
    Public Property PRICE_NETTO() As Double
        Get
            Return m_PRICE_NETTO
        End Get
        Set(ByVal value As Double)
            m_PRICE_NETTO = value
        End Set
    End Property
    Public Property PRICE_TAX() As Double
        Get
            Return m_PRICE_TAX
        End Get
        Set(ByVal value As Double)
            m_PRICE_TAX = value
        End Set
    End Property
    Public Property NASLOV() As String
        Get
            Return m_NASLOV
        End Get
        Set(ByVal value As String)
            m_NASLOV = value
        End Set
    End Property
    Public Property USER_ID_REQUEST() As Integer
        Get
            Return m_USER_ID_REQUEST
        End Get
        Set(ByVal value As Integer)
            m_USER_ID_REQUEST = value
        End Set
    End Property
    Public Property USER_ID_APPROVED() As Integer
        Get
            Return m_USER_ID_APPROVED
        End Get
        Set(ByVal value As Integer)
            m_USER_ID_APPROVED = value
        End Set
    End Property
    Public Property DESCRIPTION() As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(ByVal value As String)
            m_DESCRIPTION = value
        End Set
    End Property
    Public Property USER_APPROVED() As String
        Get
            Return m_USER_APPROVED
        End Get
        Set(ByVal value As String)
            m_USER_APPROVED = value
        End Set
    End Property
    Public Property USER_REQUEST() As String
        Get
            Return m_USER_REQUEST
        End Get
        Set(ByVal value As String)
            m_USER_REQUEST = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property ODOBRENO() As Boolean
        Get
            Return m_ODOBRENO
        End Get
        Set(ByVal value As Boolean)
            m_ODOBRENO = value
        End Set
    End Property
    Public Property DATE_REQUEST() As Date
        Get
            Return m_DATE_REQUEST
        End Get
        Set(ByVal value As Date)
            m_DATE_REQUEST = value
        End Set
    End Property
    Public Property DATE_APPROVED() As Date
        Get
            Return m_DATE_APPROVED
        End Get
        Set(ByVal value As Date)
            m_DATE_APPROVED = value
        End Set
    End Property
    ''' <summary>
    ''' Loads the row for the current ID and then derives the permission flags. Only row 0 is read,
    ''' and an empty result leaves every property as it was, so an unsaved object keeps its
    ''' defaults. Any exception is shown in a message box and then thrown again, so callers still
    ''' see the failure.
    ''' </summary>
    Public Sub Refresh()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' ID must be set before this call; the ID constructor and Insert both set it first.
            Dim dt As DataTable = oDB.PROJECTTASKEXPENSES_GetByID(ID)
            If dt.Rows.Count > 0 Then
                ' The PTE_* columns supply the stored keys and values. PT_NAZIV, CompanyName,
                ' Kontakt, PAY_NAME, USER_APPROVED, USER_REQUESTED and UR_LABEL supply the
                ' matching display text from the same row.
                Me.ID = GetValue(dt.Rows(0), "PTE_ID")
                Me.TASK_ID = GetValue(dt.Rows(0), "PTE_PT_ID")
                Me.TASK = GetValue(dt.Rows(0), "PT_NAZIV")
                Me.COMPANY_ID = GetValue(dt.Rows(0), "PTE_COMPANY_ID")
                Me.CompanyName = GetValue(dt.Rows(0), "CompanyName")
                Me.CONTACT_ID = GetValue(dt.Rows(0), "PTE_CONTACT_ID")
                Me.ContactName = GetValue(dt.Rows(0), "Kontakt")
                Me.PAYMENT_TYPE_ID = GetValue(dt.Rows(0), "PTE_PAY_ID")
                Me.PAYMENT_TYPE = GetValue(dt.Rows(0), "PAY_NAME")
                Me.NASLOV = GetValue(dt.Rows(0), "PTE_NAME")
                Me.DESCRIPTION = GetValue(dt.Rows(0), "PTE_DESCRIPTION")
                Me.USER_ID_APPROVED = GetValue(dt.Rows(0), "PTE_USER_ID_APPROVED")
                Me.USER_APPROVED = GetValue(dt.Rows(0), "USER_APPROVED")
                Me.USER_ID_REQUEST = GetValue(dt.Rows(0), "PTE_USER_ID_REQUEST")
                Me.USER_REQUEST = GetValue(dt.Rows(0), "USER_REQUESTED")
                Me.DATE_REQUEST = GetValue(dt.Rows(0), "PTE_DATE_REQUEST")
                Me.DATE_APPROVED = GetValue(dt.Rows(0), "PTE_DATE_APPROVED")
                Me.PRICE_NETTO = GetValue(dt.Rows(0), "PTE_PRICE_NETTO")
                Me.PRICE_TAX = GetValue(dt.Rows(0), "PTE_PRICE_TAX")
                Me.PRICE_PAYDS = GetValue(dt.Rows(0), "PTE_PRICE_PAYD")
                Me.BILL_ID = GetValue(dt.Rows(0), "PTE_UR_ID")
                Me.BILL_LABEL = GetValue(dt.Rows(0), "UR_LABEL")

                ' A permission column equal to exactly 100 turns the flag on; any other value,
                ' such as 50 or 0, leaves it off.
                If GetValue(dt.Rows(0), "RES_USER_EDIT_PARTIAL") = 100 Then
                    Me.CAN_EDIT_PARTIAL = True
                Else
                    Me.CAN_EDIT_PARTIAL = False
                End If

                If GetValue(dt.Rows(0), "RES_USER_APPROVE_COSTS_INCOME") = 100 Then
                    Me.CAN_APPROVE_COSTS_INCOME = True
                Else
                    Me.CAN_APPROVE_COSTS_INCOME = False
                End If

                ' An approval date left at Date.MinValue means the expense is not ODOBRENO, and
                ' any real date means it is. This step must run before the CAN_EDIT test, which
                ' reads ODOBRENO.
                If Me.DATE_APPROVED.Equals(Date.MinValue) Then
                    Me.ODOBRENO = False
                Else
                    Me.ODOBRENO = True
                End If

                ' Editing is allowed to a user with partial-edit rights or to the requester, and
                ' only while the expense is unapproved. For example, logged user 7 with
                ' USER_ID_REQUEST 7, the partial flag off and no approval date gives True, while
                ' the same row with an approval date gives False. Or and And evaluate both sides,
                ' so G_Korisnik_Logged is always read.
                If (Me.CAN_EDIT_PARTIAL Or G_Korisnik_Logged.ID = Me.USER_ID_REQUEST) And (Not Me.ODOBRENO) Then
                    Me.CAN_EDIT = True
                Else
                    Me.CAN_EDIT = False
                End If
            Else

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Loads an existing expense right away; if the ID has no row, only ID is set.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub
    Public Sub New()
        ' A new expense starts with the logged-in user as requester, and Refresh later compares
        ' this value with G_Korisnik_Logged.ID when deciding CAN_EDIT.
        USER_ID_REQUEST = G_Korisnik_Logged.ID
    End Sub
    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' The data layer returns the new key. Refresh then reloads the row, so the joined
            ' names, ODOBRENO and the flags reflect what was stored rather than only what the
            ' caller set.
            ID = oDB.PROJECTTASKEXPENSES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Sends the whole object but, unlike Insert, does not reload. Display names and flags
            ' can therefore lag behind changed keys until Refresh is called.
            oDB.PROJECTTASKEXPENSES_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Only ID is passed; the object's properties stay as they were after the row is
            ' removed.
            oDB.PROJECTTASKEXPENSES_Delete(ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub

End Class
''' <summary>
''' A list entry with a type, a final flag and an active flag. Unlike PROJ_Expense, it exposes
''' public fields and does not reload after Insert.
''' </summary>
Public Class PROJ_ListItem
    Dim oDB As DAL_DB_PROJECT
    Public ID As Integer
    Public TYPE_ID As Integer
    Public IS_FINAL As Boolean
    Public IS_ACTIVE As Boolean
    Public NAZIV As String
    Public Sub Refresh()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            Dim dt As DataTable = oDB.PROJECTLISTDATA_GetByID(Me.ID)
            If dt.Rows.Count > 0 Then
                Me.ID = GetValue(dt.Rows(0), "PL_ID")
                Me.TYPE_ID = GetValue(dt.Rows(0), "PL_TYPE_ID")
                ' The name is read through GetStringValue, while the other columns use GetValue.
                Me.NAZIV = GetStringValue(dt.Rows(0), "PL_NAME")
                Me.IS_FINAL = GetValue(dt.Rows(0), "PL_FINAL")
                Me.IS_ACTIVE = GetValue(dt.Rows(0), "PL_ACTIVE")
            Else

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' ID is set first so that Refresh knows which row to read.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Only ID changes, taking the returned key; the other fields keep the caller's values.
            ID = oDB.PROJECTLISTDATA_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTLISTDATA_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTLISTDATA_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub

End Class
''' <summary>
''' A project phase made of an ID, the owning PROJ_ID and NAZIV, using the same load-on-construct
''' and insert/update/delete pattern.
''' </summary>
Public Class PROJ_Faza
    Dim oDB As DAL_DB_PROJECT
    Private m_ID As Integer
    Private m_PROJ_ID As Integer
    Private m_NAZIV As String
    Public Property PROJ_ID() As Integer
        Get
            Return m_PROJ_ID
        End Get
        Set(ByVal value As Integer)
            m_PROJ_ID = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
        End Set
    End Property
    Public Sub Refresh()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Reads by the current ID and then overwrites ID with PF_ID from the row; an empty
            ' result leaves all three fields unchanged.
            Dim dt As DataTable = oDB.PROJECTPHASES_GetByID(Me.ID)
            If dt.Rows.Count > 0 Then
                Me.PROJ_ID = GetValue(dt.Rows(0), "PF_PROJ_ID")
                Me.ID = GetValue(dt.Rows(0), "PF_ID")
                Me.NAZIV = GetValue(dt.Rows(0), "PF_NAZIV")
            Else

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Stores only the new key; PROJ_ID and NAZIV are not reloaded from the database.
            ID = oDB.PROJECTPHASES_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTPHASES_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Only the key is sent; PROJ_ID and NAZIV are not used for the delete.
            oDB.PROJECTPHASES_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub

End Class

' Holds one assignment of a user to a project task, with its dates and planned hours, and moves it
' between memory and the database through DAL_DB_PROJECT. The integer constructor fills every
' field from the first row returned for an ID. The parameterless constructor leaves defaults for
' the caller to set before Insert. Insert and Update hand the whole object to the data layer,
' while Delete sends only the ID. Each constructor or data method builds a fresh DAL_DB_PROJECT
' from G_ConString into the shared oDB field.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Public Class PROJ_TaskUser
    ''' <summary>
    ''' Replaced on each loading constructor or data call, so it holds only the connection object of
    ''' the latest call.
    ''' </summary>
    Dim oDB As DAL_DB_PROJECT
    Private m_ID As Integer
    Private m_USER_NAZIV As String
    Private m_USER_ID As Integer
    Private m_PROJECT_ID As Integer
    Private m_TASK_ID As Integer
    Private m_TASK_NAME As String
    Private m_PROJECT_NAME As String
    Private m_DATE_START As Date
    Private m_DATE_STOP As Date
    Private m_PLANED_HOURS As Integer

    Public Property PROJECT_NAME() As String
        Get
            Return Me.m_PROJECT_NAME
        End Get
        Set(ByVal value As String)
            Me.m_PROJECT_NAME = value
        End Set
    End Property

    Public Property PLANED_HOURS() As Integer
        Get
            Return Me.m_PLANED_HOURS
        End Get
        Set(ByVal value As Integer)
            Me.m_PLANED_HOURS = value
        End Set
    End Property

    Public Property DATE_STOP() As Date
        Get
            Return Me.m_DATE_STOP
        End Get
        Set(ByVal value As Date)
            Me.m_DATE_STOP = value
        End Set
    End Property

    Public Property DATE_START() As Date
        Get
            Return Me.m_DATE_START
        End Get
        Set(ByVal value As Date)
            Me.m_DATE_START = value
        End Set
    End Property

    Public Property TASK_NAME() As String
        Get
            Return Me.m_TASK_NAME
        End Get
        Set(ByVal value As String)
            Me.m_TASK_NAME = value
        End Set
    End Property

    Public Property TASK_ID() As Integer
        Get
            Return Me.m_TASK_ID
        End Get
        Set(ByVal value As Integer)
            Me.m_TASK_ID = value
        End Set
    End Property

    Public Property USER_ID() As Integer
        Get
            Return Me.m_USER_ID
        End Get
        Set(ByVal value As Integer)
            Me.m_USER_ID = value
        End Set
    End Property

    Public Property PROJECT_ID() As Integer
        Get
            Return Me.m_PROJECT_ID
        End Get
        Set(ByVal value As Integer)
            Me.m_PROJECT_ID = value
        End Set
    End Property

    Public Property USER_NAZIV() As String
        Get
            Return Me.m_USER_NAZIV
        End Get
        Set(ByVal value As String)
            Me.m_USER_NAZIV = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return Me.m_ID
        End Get
        Set(ByVal value As Integer)
            Me.m_ID = value
        End Set
    End Property

    Public Sub New(ByVal iID As Integer)
        ' Built before the Try, so a failure here reaches the caller without the message box.
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try


            Dim oTable As DataTable

            oTable = oDB.PROJECTTASKUSERS_GetByID(iID)

            ' Only the first row is read; with no rows the constructor throws instead of returning
            ' a half-filled object.
            If (oTable.Rows.Count > 0) Then
                Me.ID = iID
                Me.USER_NAZIV = CStr(GetValue(oTable.Rows(0), "USER_NAZIV"))
                Me.USER_ID = CInt(GetValue(oTable.Rows(0), "PTU_USER_ID"))
                ' The project ID comes from the PT_ column, not a PTU_ one, so the lookup row must
                ' carry task columns as well as assignment ones.
                Me.PROJECT_ID = CInt(GetValue(oTable.Rows(0), "PT_PROJ_ID"))
                Me.TASK_ID = CInt(GetValue(oTable.Rows(0), "PTU_PT_ID"))

                Me.DATE_START = CDate(GetValue(oTable.Rows(0), "PTU_DATE_START"))
                Me.DATE_STOP = CDate(GetValue(oTable.Rows(0), "PTU_DATE_STOP"))
                Me.PLANED_HOURS = CInt(GetValue(oTable.Rows(0), "PTU_PLANED_HOURS"))

                Me.TASK_NAME = CStr(GetValue(oTable.Rows(0), "PT_NAZIV"))
                Me.PROJECT_NAME = CStr(GetValue(oTable.Rows(0), "PROJ_NAZIV"))

            Else
                ' Caught just below, so the message is shown to the user and then rethrown.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' The rethrown exception keeps the message and the caught exception's InnerException
            ' rather than the caught exception itself, so callers always receive a plain
            ' Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' The data layer receives this object and reads its properties, so every field it
            ' needs must be set before the call.
            oDB.PROJECTTASKUSERS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTTASKUSERS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Removes by m_ID alone; on an object from the parameterless constructor that is 0
            ' unless ID was set first.
            oDB.PROJECTTASKUSERS_Delete(Me.m_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(oRow As UltraGridRow)
        Try
            If (oRow IsNot Nothing) Then

            Else
                ' A Nothing row is reported in a message box and rethrown, the same way the ID
                ' constructor handles a missing record.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Leaves integers at 0, strings at Nothing and dates at Date.MinValue until the caller sets
    ''' them.
    ''' </summary>
    Public Sub New()

    End Sub

End Class

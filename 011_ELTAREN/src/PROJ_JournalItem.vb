' Represents one project journal entry, recording the hours a user spent on a task on a given
' date. New(iID) reads the entry through DAL_DB_PROJECT and copies its columns into the
' properties; the parameterless constructor leaves every field at its default, so an entry can be
' filled and then passed to Insert. Insert, Update and Delete each create a fresh data-access
' object and pass either the whole object or its ID.
Imports DRATATO
Public Class PROJ_JournalItem

    Private oDB As DAL_DB_PROJECT
    '---------------- Fields  --------------
    Private m_ID As Integer
    Private m_USER_NAZIV As String
    Private m_USER_ID As Integer
    Private m_PROJECT_ID As Integer
    Private m_TASK_ID As Integer

    Private m_TASK_NAME As String
    Private m_PROJECT_NAME As String
    Private m_DATE As Date
    Private m_HOURS As Double
    Private m_DESCRIPTION As String

    '-----------------------------------------------
    Public Property DESCRIPTION As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(value As String)
            m_DESCRIPTION = value
        End Set
    End Property
    Public Property PROJECT_NAME As String
        Get
            Return m_PROJECT_NAME
        End Get
        Set(value As String)
            m_PROJECT_NAME = value
        End Set
    End Property
    Public Property HOURS As Double
        Get
            Return m_HOURS
        End Get
        Set(value As Double)
            m_HOURS = value
        End Set
    End Property
    ''' <summary>
    ''' Exposed as DATUM but backed by m_DATE and loaded from the PJ_DATE column.
    ''' </summary>
    Public Property DATUM As Date
        Get
            Return m_DATE
        End Get
        Set(value As Date)
            m_DATE = value
        End Set
    End Property
    Public Property TASK_NAME As String
        Get
            Return m_TASK_NAME
        End Get
        Set(value As String)
            m_TASK_NAME = value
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
    Public Property USER_ID As Integer
        Get
            Return m_USER_ID
        End Get
        Set(value As Integer)
            m_USER_ID = value
        End Set
    End Property
    Public Property PROJECT_ID As Integer
        Get
            Return m_PROJECT_ID
        End Get
        Set(value As Integer)
            m_PROJECT_ID = value
        End Set
    End Property
    Public Property USER_NAZIV As String
        Get
            Return m_USER_NAZIV
        End Get
        Set(value As String)
            m_USER_NAZIV = value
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
    ''' <summary>
    ''' Loads the entry with the given key; ID is assigned only when a row exists, and a missing row
    ''' raises an exception inside the Try.
    ''' </summary>
    Public Sub New(iID As Integer)
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            Dim dt As DataTable
            dt = oDB.PROJECTJOURNAL_GetByID(iID)
            If dt.Rows.Count > 0 Then
                ID = iID
                USER_NAZIV = GetValue(dt.Rows(0), "USER_NAZIV")
                USER_ID = GetValue(dt.Rows(0), "PJ_USER_ID")
                ' The project key comes from the task's PT_PROJ_ID column rather than from a
                ' journal column.
                PROJECT_ID = GetValue(dt.Rows(0), "PT_PROJ_ID")
                TASK_ID = GetValue(dt.Rows(0), "PJ_PT_ID")
                DATUM = GetValue(dt.Rows(0), "PJ_DATE")
                DESCRIPTION = GetValue(dt.Rows(0), "PJ_DESCRIPTION")
                HOURS = GetValue(dt.Rows(0), "PJ_HOURS")
                TASK_NAME = GetValue(dt.Rows(0), "PT_NAZIV")
                PROJECT_NAME = GetValue(dt.Rows(0), "PROJ_NAZIV")
            Else
                ' Thrown inside the Try, so the Catch below shows the message box before the
                ' exception leaves the constructor.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Stores the returned key in ID; no reload follows, so the name fields stay as the
            ' caller set them.
            ID = oDB.PROJECTJOURNAL_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTJOURNAL_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Uses the backing field directly, which holds the same value as ID.
            oDB.PROJECTJOURNAL_Delete(Me.m_ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Only the Nothing case is handled: it throws, and the Catch shows a message box and rethrows.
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
    ''' Leaves all fields at their defaults, for building a new entry before Insert.
    ''' </summary>
    Public Sub New()
    End Sub
End Class

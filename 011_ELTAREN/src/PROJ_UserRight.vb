' Holds one user's rights on a project, an administration flag and an approval flag, and loads or
' saves them through DAL_DB_PROJECT. The integer constructor fills all fields from the first row
' found for an ID and throws when none exists. Insert and Update pass the whole object to the data
' layer, while Delete passes only ID. Every loading constructor and data call creates a new
' DAL_DB_PROJECT from G_ConString into oDB. Failures are rethrown as plain Exception objects
' carrying the original message.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Public Class PROJ_UserRight
    Dim oDB As DAL_DB_PROJECT
    Private m_ID As Integer
    Private m_USER_NAZIV As String
    Private m_USER_ID As Integer
    Private m_PROJECT_ID As Integer
    Private m_CanAdministrate As Boolean
    Private m_CanApproveCostsIncome As Boolean

    Public Property CanApproveCostsIncome() As Boolean
        Get
            Return Me.m_CanApproveCostsIncome
        End Get
        Set(ByVal value As Boolean)
            Me.m_CanApproveCostsIncome = value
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

    Public Property CanAdministrate() As Boolean
        Get
            Return Me.m_CanAdministrate
        End Get
        Set(ByVal value As Boolean)
            Me.m_CanAdministrate = value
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
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try


            Dim oTable As DataTable

            ' Same load pattern as the task-user record: the first row wins, and an empty table
            ' leads to the message box and rethrow below.
            oTable = oDB.PROJECTUSERS_GetByID(iID)

            If (oTable.Rows.Count > 0) Then
                Me.ID = iID
                Me.USER_NAZIV = CStr(GetValue(oTable.Rows(0), "USER_NAZIV"))
                Me.USER_ID = CInt(GetValue(oTable.Rows(0), "PU_USR_ID"))
                ' PROJECT_ID is read from the PU_CAMPAIGN_ID column, so a change to either name
                ' must keep the two paired.
                Me.PROJECT_ID = CInt(GetValue(oTable.Rows(0), "PU_CAMPAIGN_ID"))
                ' CBool maps a numeric 0 to False and any other number to True, so the column may
                ' hold a bit or integer as well as a Boolean.
                Me.CanAdministrate = CBool(GetValue(oTable.Rows(0), "PU_CAN_ADMINISTRATE"))
                ' Writes the field directly; the setter does nothing more, so the result is the
                ' same as going through the property.
                Me.m_CanApproveCostsIncome = CBool(GetValue(oTable.Rows(0), "PU_CAN_APPROVE_COSTS_INCOME"))
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTUSERS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            oDB.PROJECTUSERS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_PROJECT(G_ConString)
        Try
            ' Only m_ID is sent, so the other fields have no effect on which record is removed.
            oDB.PROJECTUSERS_Delete(Me.m_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(oRow As UltraGridRow)
        Try
            If (oRow IsNot Nothing) Then

            Else
                ' Reached only for a Nothing row, which is shown in a message box and rethrown.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Leaves both rights False, the IDs 0 and the name Nothing until the caller sets them before
    ''' Insert.
    ''' </summary>
    Public Sub New()

    End Sub

End Class

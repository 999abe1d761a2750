' Represents one service order status row and keeps it in step with the database through
' DAL_DB_SERVIS. Insert and Update each end by calling Refresh, so after a successful save the
' object holds what the lookup returns for its ID. Delete only sends ID. Failures are rethrown as
' a new Exception built from the caught message and inner exception.
Imports DRATATO.mod_Global
Public Class SER_Status
    Private m_ID As Integer
    Private m_NAZIV As String
    Public IS_FINAL As Boolean
    Public DURATION As Double
    Public IS_TEMPORARY_INACTIVE As Boolean
    Public IS_OPERACIJA_STATUS As Boolean
    Public IS_ACTIVE As Boolean
    Public COLOR As Integer

    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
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
    ''' <summary>
    ''' ID is set first because Refresh reads by it. An ID with no matching row leaves NAZIV as
    ''' Nothing and every flag as False.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()
    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            ' The returned key must be stored before Refresh; otherwise the reload would look up
            ' the old ID, which is 0 on a new object.
            ID = oDB.SERVISNINALOZI_STATUS_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SERVISNINALOZI_STATUS_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SERVISNINALOZI_STATUS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first row is read, and an empty result leaves all members unchanged. A failed
    ''' conversion stops after the earlier members are already overwritten.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Dim tblItem As DataTable
        Try
            tblItem = oDB.SERVISNINALOZI_STATUS_GetByID(ID)
            If tblItem.Rows.Count > 0 Then
                ID = CInt(GetValue(tblItem.Rows(0), "SNS_ID"))
                NAZIV = CStr(GetValue(tblItem.Rows(0), "SNS_NAME"))
                IS_FINAL = CBool(GetValue(tblItem.Rows(0), "SNS_IS_FINAL"))
                Me.DURATION = CDbl(GetValue(tblItem.Rows(0), "SNS_DURATION"))
                Me.IS_TEMPORARY_INACTIVE = CBool(GetValue(tblItem.Rows(0), "SNS_IS_TEMPORARY_INACTIVE"))
                Me.IS_OPERACIJA_STATUS = CBool(GetValue(tblItem.Rows(0), "SNS_IS_OPERACIJA_STATUS"))
                Me.COLOR = CInt(GetValue(tblItem.Rows(0), "SNS_COLOR"))
                Me.IS_ACTIVE = CBool(GetValue(tblItem.Rows(0), "SNS_IS_ACTIVE"))
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

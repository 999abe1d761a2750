''' <summary>
''' Groups (BUSSINESS) of one contact: every group with a tick where the contact belongs to it.
''' Save adds the contact to the newly ticked groups and removes it from the unticked ones.
''' </summary>
Public Class frm_BASE_ContactGrupe

    Private m_ContactID As Guid
    Private m_dtGroups As DataTable
    Private m_hLinks As New Dictionary(Of Integer, Integer) 'group ID -> link ID

    Public Sub New(ByVal gContactID As Guid)
        InitializeComponent()
        m_ContactID = gContactID
    End Sub

    Private Sub frm_BASE_ContactGrupe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData()
    End Sub

    Public Sub RefreshData()
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            m_dtGroups = DL.BASE_BUSINESS_GetAll()
            m_hLinks.Clear()
            For Each oRow As DataRow In DL.BASE_BUSSINES_GetByContactID(m_ContactID).Rows
                m_hLinks(CInt(oRow("BUSINESS_ID"))) = CInt(oRow("ID"))
            Next
            lstGroups.Items.Clear()
            For Each oRow As DataRow In m_dtGroups.Rows
                lstGroups.Items.Add(GetStringValue(oRow, "NAME"), m_hLinks.ContainsKey(CInt(oRow("ID"))))
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the ticks: a link for each newly ticked group, a delete for each unticked one.
    ''' </summary>
    Public Sub SaveGroups()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        For i As Integer = 0 To m_dtGroups.Rows.Count - 1
            Dim iGroupID As Integer = CInt(m_dtGroups.Rows(i)("ID"))
            Dim bChecked As Boolean = lstGroups.GetItemChecked(i)
            If bChecked AndAlso Not m_hLinks.ContainsKey(iGroupID) Then
                DL.BASE_CONTACTBUSSINES_Insert(m_ContactID, iGroupID)
            ElseIf Not bChecked AndAlso m_hLinks.ContainsKey(iGroupID) Then
                DL.BASE_CONTACTBUSSINES_Delete(m_hLinks(iGroupID))
            End If
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SaveGroups()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class

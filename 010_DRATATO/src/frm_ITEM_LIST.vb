''' <summary>
''' DRATATO's own item list (ELTAREN's frm_ITEM_LIST sits above DRATATO and knows ELTAREN's list
''' types). It answers the list type DRATATO's user card opens: E_ItemType.KORISNIK_GRUPA, the
''' groups of user iID, ticked where the user belongs; Save adds and removes the memberships.
''' </summary>
Public Class frm_ITEM_LIST

    Private m_ListaTip As Integer
    Private m_ID As Integer
    Private m_dtItems As DataTable
    Private m_hLinks As New Dictionary(Of Integer, Integer) 'group ID -> link ID

    Sub New(ByVal IsChoseForm As Boolean, ByVal iListaTip As Integer, ByVal bShowAdministration As Boolean,
            Optional ByVal iWidth As Integer = 550, Optional ByVal iListaOptions As Integer = 0,
            Optional ByVal iID As Integer = 0, Optional ByVal bMultiSelect As Boolean = False)
        InitializeComponent()
        m_ListaTip = iListaTip
        m_ID = iID
        Me.Width = iWidth
        btnSave.Visible = bShowAdministration
    End Sub

    Private Sub frm_ITEM_LIST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData()
    End Sub

    Public Sub RefreshData()
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            lstItems.Items.Clear()
            m_hLinks.Clear()
            Select Case m_ListaTip
                Case E_ItemType.KORISNIK_GRUPA
                    Me.Text = "Grupe korisnika"
                    m_dtItems = DL.BASE_BUSINESS_GetAll()
                    Dim oFilter As New BASE_FILTER
                    oFilter.ID = m_ID
                    For Each oRow As DataRow In DL.BASE_USERBUSSINES_GetByUSERID(oFilter).Rows
                        m_hLinks(CInt(oRow("BUSINESS_ID"))) = CInt(oRow("ID"))
                    Next
                    For Each oRow As DataRow In m_dtItems.Rows
                        lstItems.Items.Add(GetStringValue(oRow, "NAME"), m_hLinks.ContainsKey(CInt(oRow("ID"))))
                    Next
                Case Else
                    Throw New Exception("Nepoznata vrsta liste: " & m_ListaTip)
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the ticks of the user's groups: a membership for each newly ticked group, a delete
    ''' for each unticked one.
    ''' </summary>
    Public Sub SaveData()
        If m_ListaTip <> E_ItemType.KORISNIK_GRUPA OrElse m_dtItems Is Nothing Then Exit Sub
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        For i As Integer = 0 To m_dtItems.Rows.Count - 1
            Dim iGroupID As Integer = CInt(m_dtItems.Rows(i)("ID"))
            Dim bChecked As Boolean = lstItems.GetItemChecked(i)
            If bChecked AndAlso Not m_hLinks.ContainsKey(iGroupID) Then
                DL.BASE_USERBUSSINES_Insert(m_ID, iGroupID)
            ElseIf Not bChecked AndAlso m_hLinks.ContainsKey(iGroupID) Then
                DL.BASE_USERBUSSINES_Delete(m_hLinks(iGroupID))
            End If
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SaveData()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class

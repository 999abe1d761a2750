' Shows the bills of one document passed to the constructor and lets the user either pick one bill
' or open it. LoadData queries bills for the first document that is set and binds them, putting
' the count in the title. A double-click in select mode returns the bill's BL_ID through CHOSED_ID
' and DialogResult.OK. Otherwise it opens the bill detail, and when that reports a change it sets
' ISChanged and reloads.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Bills of one document: a seller order (BL_SO_ID), a membership card (BL_MEM_ID) or a service order (BL_SN_ID).
''' Double-click opens the bill card; ISChanged tells the caller a bill was changed. m_IS_BILL_ADDED stays False:
''' this list adds no bill by itself (the caller then shows it).
''' </summary>
Public Class frm_FIN_BillList

    Private m_bSelect As Boolean
    Private m_SellerOrder As FIN_SellerOrder
    Private m_Card As MEM_MembershipCard
    Private m_Nalog As SER_Nalog
    Private m_dtResult As DataTable
    Public ISChanged As Boolean = False
    Public m_IS_BILL_ADDED As Boolean = False
    Public CHOSED_ID As Integer

    ''' <summary>
    ''' The constructor only stores the arguments; data is loaded in the Load handler.
    ''' </summary>
    Public Sub New(ByVal bSelect As Boolean, ByVal oSellerOrder As FIN_SellerOrder, ByVal oCard As MEM_MembershipCard, ByVal oOther As Object, ByVal oNalog As SER_Nalog)
        InitializeComponent()
        m_bSelect = bSelect
        m_SellerOrder = oSellerOrder
        m_Card = oCard
        m_Nalog = oNalog
    End Sub

    Private Sub frm_FIN_BillList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            Call SET_GUI_TITLE_MAIN(lblTitle)
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub LoadData()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        ' The order of the checks sets priority: if both a seller order and a card are given, only
        ' the seller order's bills are listed.
        If m_SellerOrder IsNot Nothing Then
            m_dtResult = oDB.BILLS_Get_By_SO_ID(m_SellerOrder.ID)
        ElseIf m_Card IsNot Nothing Then
            m_dtResult = oDB.BILLS_Get_By_MEM_ID(m_Card.ID)
        ElseIf m_Nalog IsNot Nothing Then
            m_dtResult = oDB.BILLS_Get_By_SN_ID(m_Nalog.ID)
        Else
            ' With no document, an empty table keeps binding and the count working, giving the
            ' title "Računi (0)".
            m_dtResult = New DataTable
        End If
        grdItems.DataSource = m_dtResult
        lblTitle.Text = "Računi (" & m_dtResult.Rows.Count & ")"
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "BL_ID"))
            ' In select mode the caller should read CHOSED_ID only after DialogResult.OK, since it
            ' is not set otherwise.
            If m_bSelect Then
                CHOSED_ID = iID
                Me.DialogResult = DialogResult.OK
                Me.Close()
            ElseIf ShowBillDetail(iID) Then
                ISChanged = True
                LoadData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

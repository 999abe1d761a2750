' Keeps one BASE_FILTER for the whole life of the form and reuses it for every query. Load copies
' the filter's search text into the search box, and each reload copies the trimmed box text back
' into the filter before querying. The Find button and the Enter key both run that same reload.
' The constructor's select flag decides what a double-click does: pick the active row through
' btnOK_Click, or open the offer and reload.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
#End Region

''' <summary>
''' List of offers by the caller's filter (partner, year / dates, user, text; FIN_OFFERS_Get_By_Filter). With
''' bSelect the list picks an offer: double-click / OK hands back CHOSED_ID (OFF_ID) and CHOSED_NAME (OFF_LABEL);
''' otherwise double-click opens the offer card and the list is refreshed when it was changed.
''' </summary>
Public Class frm_FIN_OfferList_Administration

    Private m_Filter As BASE_FILTER
    Private m_bSelect As Boolean
    Private m_dtResult As DataTable
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelect As Boolean)
        InitializeComponent()
        ' A Nothing filter becomes an empty BASE_FILTER, so LoadData and Load can read and write
        ' FindString without checking for Nothing.
        m_Filter = If(oFilter, New BASE_FILTER)
        m_bSelect = bSelect
        btnOK.Visible = bSelect
    End Sub

    Private Sub frm_FIN_OfferList_Administration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            Call SET_GUI_TITLE_MAIN(lblTitle)
            ' A Nothing FindString shows as an empty box instead of failing on assignment.
            txtSearch.Text = If(m_Filter.FindString, "")
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub LoadData()
        ' The box text, not the filter's earlier FindString, decides every search after the first
        ' load, because it is written into the filter before each query.
        m_Filter.FindString = txtSearch.Text.Trim
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        m_dtResult = oDB.OFFERS_Get_By_Filter(m_Filter)
        grdItems.DataSource = m_dtResult
        lblResult.Text = m_dtResult.Rows.Count.ToString
    End Sub

    Public Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter goes through the Find handler, so a failed query shows the same message as a
        ' click.
        If e.KeyCode = Keys.Enter Then btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' With no active row the dialog stays open and CHOSED_ID keeps its earlier value.
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite ponudu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "OFF_ID"))
        CHOSED_NAME = CStr(GetStringValue(grdItems.ActiveRow, "OFF_LABEL"))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            ' In select mode a double-click behaves exactly like OK, including the message when no
            ' row is active.
            If m_bSelect Then
                btnOK_Click(Nothing, Nothing)
            ElseIf grdItems.ActiveRow IsNot Nothing Then
                Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "OFF_ID"))
                ' The grid is reloaded only when ShowOfferDetail returns True.
                If ShowOfferDetail(iID) Then LoadData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class

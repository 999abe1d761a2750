' Loads every status into one DataView bound to grdItems, then narrows it as the user types.
' Enter, double-click or OK copy the active row into CHOSED_ID and CHOSED_NAME and set
' DialogResult to OK, which ends a modal ShowDialog. Opened with False, the form only lists: the
' OK button is hidden and every pick path stops early.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Production work order status picker (WO_WORKORDERSTATUS_GetByAll). OK gives CHOSED_ID /
''' CHOSED_NAME; callers also read grdItems.ActiveRow.
''' </summary>
Public Class frm_WO_WorkOrderStatusLista

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        ' Runs in the constructor, so the data is loaded before the form is shown; a load error
        ' leaves the grid empty.
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_WORK_ORDER(G_ConString)
            m_dvImput = New DataView(oDAL.WORKORDERSTATUS_GetByAll())
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Terms are joined with AND. With no search text the list is empty, the filter becomes "" and
    ''' every status shows.
    ''' </summary>
    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim oTerms As New List(Of String)
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then oTerms.Add("WOS_NAZIV LIKE '%" & sFind & "%'")
        m_dvImput.RowFilter = String.Join(" AND ", oTerms)
        ' Activating the first row lets Enter pick a status without touching the grid.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "WOS_NAZIV", "Status", 250, 0, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Enter and double-click call this even when the button is hidden, so an empty list or
        ' list-only mode must stop it here.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "WOS_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "WOS_NAZIV")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box so typing filters at once.
        Me.ActiveControl = txtFind
    End Sub

End Class

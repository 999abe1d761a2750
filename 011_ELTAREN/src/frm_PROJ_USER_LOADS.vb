' Shows users' planned task counts and hours for one Monday-to-Sunday week, and can optionally let
' the user pick one of them. The constructor sets the date and calls SetData, which loads that
' week into m_dvImput and binds the grid to it. SetFilter then narrows the view by name as the
' user types. Changing the date reloads the data. Enter, double-click and OK all end in
' btnOK_Click, which does nothing unless the form is a picker and has an active row.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Users with their planned task hours in the week of the given date (PM_GetUsersByLoad_T2). As a picker
''' (bIsChoseForm) OK gives CHOSED_ID / CHOSED_NAME (USR_ID / USER_NAZIV); otherwise it only shows the loads.
''' </summary>
Public Class frm_PROJ_USER_LOADS

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' Stays Nothing until the first SetData, which lets the date handler tell construction apart
    ''' from a date the user changed.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal datDate As Date)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        dtDate.Value = datDate.Date
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oFilter As New DRATATO.BASE_FILTER
            ' Steps back to Monday: DayOfWeek counts Sunday as 0, so (d + 6) Mod 7 is the number
            ' of days since Monday. Wednesday gives (3 + 6) Mod 7 = 2, and Sunday gives 6.
            oFilter.DateFrom = dtDate.Value.Date.AddDays(-((CInt(dtDate.Value.DayOfWeek) + 6) Mod 7))
            ' One second before the next Monday, which is Sunday 23:59:59, so the whole last day
            ' is included.
            oFilter.DateTo = oFilter.DateFrom.AddDays(7).AddSeconds(-1)
            Dim oDAL As New DAL_DB_PROJECT(G_ConString)
            m_dvImput = New DataView(oDAL.PM_GetUsersByLoad_T2(oFilter))
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Escapes text for a DataView LIKE filter: quotes are doubled, and [, * and % are
        ' bracketed so they match literally. O'Brien becomes O''Brien.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "USER_NAZIV LIKE '%" & sFind & "%'")
        ' Activates the first row so Enter or OK has a user to take right after a load or a filter
        ' change.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' Hidden rather than removed, because btnOK_Click still reads USR_ID from the active
            ' row.
            e.Layout.Bands(0).Columns("USR_ID").Hidden = True
            GridSettingsColumns(grdItems, "USER_NAZIV", "Korisnik", 220, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TASKS_COUNT", "Zadataka", 80, 1, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "PLANED_HOURS", "Planirano sati", 100, 2, HAlign.Right, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "USR_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "USER_NAZIV")
        ' Setting DialogResult closes the modal form with OK.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub dtDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtDate.ValueChanged
        If m_dvImput IsNot Nothing Then SetData()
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
        Me.ActiveControl = txtFind
    End Sub

End Class

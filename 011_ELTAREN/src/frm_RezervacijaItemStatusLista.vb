' Shows reservation statuses in a grid over a DataView that is filtered only by the search text,
' and returns the chosen status in picker mode. SetData loads the table once from the constructor;
' SetFilter rewrites only the RowFilter. Each row is coloured as the grid initialises it, and
' Enter, OK and double-click all lead to btnOK_Click.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Reservation status picker (REZ_RESOURCES_REZERVACIJE_STATUSI_GetAll), each row in its status colour
''' (RRS_HEADER_COLOR where the rows carry it). OK gives CHOSED_ID / CHOSED_NAME (RRS_ID / RRS_NAME).
''' </summary>
Public Class frm_RezervacijaItemStatusLista

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' Nothing until SetData succeeds; SetFilter exits early while it is unset.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        ' Outside picker mode OK is hidden and Cancel is relabelled to close.
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_RESOURCE(G_ConString)
            m_dvImput = New DataView(oDAL.RESOURCES_REZERVACIJE_STATUSI_GetAll())
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' The text is escaped for a RowFilter LIKE; "a'b" becomes "a''b", and "*" or "%" are
        ' matched literally.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' An empty search clears the filter and shows every status.
        m_dvImput.RowFilter = If(sFind = "", "", "RRS_NAME LIKE '%" & sFind & "%'")
        ' A first row is activated so that Enter has a row to take.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "RRS_NAME", "Status", 250, 0, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            Dim oColor As Object = GetValue(e.Row, "RRS_HEADER_COLOR")
            ' The stored integer is read as a packed ARGB value; a missing value or 0 leaves the
            ' grid's default colours.
            If oColor IsNot Nothing AndAlso CInt(oColor) <> 0 Then e.Row.Appearance.BackColor = Color.FromArgb(CInt(oColor))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Returns nothing outside picker mode or without an active row, so Enter and double-click
        ' do nothing there.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "RRS_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "RRS_NAME")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box or the grid picks the active row.
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            ' Down from the search box moves into the grid and on to the next row.
            grdItems.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        ' Double-click also picks the row, but only in picker mode.
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box.
        Me.ActiveControl = txtFind
    End Sub

End Class

' Lists all membership types in a grid that the search box filters by name. When opened as a
' chooser, OK, Enter in the box or grid, or a double-click copies the active row's ID, name and
' amount into the public fields and closes the form with OK. Otherwise OK is hidden and the cancel
' button becomes a close button. The data loads once in the constructor, and each later filter
' only changes the DataView's RowFilter.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Membership type picker (MEM_MEMBERSHIPTYPES_GetAll: name, amount, duration, visits, hours, article). OK gives
''' CHOSED_ID / CHOSED_NAME / CHOSED_IZNOS (MTY_ID / MTY_NAZIV / MTY_IZNOS) and leaves the chosen row active in grdImputs.
''' </summary>
Public Class frm_MEM_ClanarinaTipLista

    ''' <summary>
    ''' The caller reads these three fields after an OK result. Until a pick they keep 0, "" and 0.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public CHOSED_IZNOS As Double

    Private m_IsChoseForm As Boolean
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        ' btnOK_Click checks this flag too, so Enter and double-click also do nothing in browse
        ' mode.
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_CLANARINE(G_ConString)
            m_dvImput = New DataView(oDAL.MEM_MEMBERSHIPTYPES_GetAll())
            grdImputs.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        ' TextChanged can fire before SetData has set the view, or after loading failed.
        If m_dvImput Is Nothing Then Exit Sub
        ' Quotes are doubled for the filter literal, and [, * and % are bracketed so they match
        ' literally. "[" is replaced first so the brackets added later are not escaped again. For
        ' example, "50%" becomes "50[%]".
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "MTY_NAZIV LIKE '%" & sFind & "%'")
        ' Gives Enter and OK a row to pick when the filtered grid has no active row.
        If grdImputs.Rows.Count > 0 AndAlso grdImputs.ActiveRow Is Nothing Then grdImputs.Rows(0).Activate()
    End Sub

    Private Sub grdImputs_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdImputs.InitializeLayout
        Try
            GridSettingsColors(grdImputs, True)
            GridSettingsColumns(grdImputs, "MTY_NAZIV", "Naziv", 160, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdImputs, "MTY_IZNOS", "Iznos", 70, 1, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdImputs, "MTY_DURATION", "Trajanje", 60, 2, HAlign.Right, "#,##0")
            GridSettingsColumns(grdImputs, "MTY_VISITS_COUNT", "Dolazaka", 60, 3, HAlign.Right, "#,##0")
            GridSettingsColumns(grdImputs, "MTY_TIME_START", "Od", 50, 4, HAlign.Right, "HH:mm")
            GridSettingsColumns(grdImputs, "MTY_TIME_STOP", "Do", 50, 5, HAlign.Right, "HH:mm")
            GridSettingsColumns(grdImputs, "ART_NAZIV", "Artikal", 120, 6, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdImputs.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdImputs.ActiveRow, "MTY_ID"))
        CHOSED_NAME = GetStringValue(grdImputs.ActiveRow, "MTY_NAZIV")
        ' A null amount is taken as 0.
        CHOSED_IZNOS = CDbl(If(GetValue(grdImputs.ActiveRow, "MTY_IZNOS"), 0))
        ' Setting DialogResult on a modal form closes it.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Down is redirected only from the search box, moving focus into the grid and onto the next
    ''' row. In the grid itself, Down keeps its normal behaviour.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdImputs.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdImputs.Focus()
            grdImputs.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdImputs_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdImputs.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' The search box has focus when the form opens, so typing filters at once.
        Me.ActiveControl = txtFind
    End Sub

End Class

' Shows article groups from the shared table G_ArticleGroups in a grid, filtered live by the
' search box. In picker mode, OK, Enter and double-click return the active row's ID and name to
' the caller. In administration mode, the same actions open the detail card instead. Add, detail
' and delete save through the group objects, then rebuild the grid from a fresh read and set
' ISChanged so the caller knows the data changed.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Article groups: a picker (New(True): OK returns the active row, CHOSED_ID / CHOSED_NAME; callers read
''' grdItems.ActiveRow AG_ID, AG_NAME) or the administration list (New(False): add, detail, delete).
''' Rows come from G_ArticleGroups (FIN_ARTIKALGRUPE_GetAll).
''' </summary>
Public Class frm_FIN_ArtikalGrupaLista

    ''' <summary>
    ''' Filled only by btnOK in picker mode; otherwise it keeps 0 and "".
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public ISChanged As Boolean = False

    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' A new view over G_ArticleGroups is made on each SetData, so SetFilter must be applied again
    ''' afterwards.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        ' Runs before Load, reusing G_ArticleGroups if another form already read it; only edits
        ' force a database read.
        SetData(False)
    End Sub

    ''' <summary>Binds G_ArticleGroups, reading it from the database when it is not loaded or bReload is set.</summary>
    Private Sub SetData(ByVal bReload As Boolean)
        Try
            ' A reload replaces the shared G_ArticleGroups table itself, not a copy held by this
            ' form.
            If G_ArticleGroups Is Nothing Or bReload Then
                Dim oDAL As New DAL_DB_FINANCE(G_ConString)
                G_ArticleGroups = oDAL.ARTIKALGRUPE_GetAll()
            End If
            m_dvImput = New DataView(G_ArticleGroups)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Escapes the text for a DataView LIKE literal: quotes are doubled and [, * and % are
        ' wrapped in brackets so they match literally. For example, "O'Neil 50%" becomes "O''Neil
        ' 50[%]".
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind = "" Then
            m_dvImput.RowFilter = ""
        Else
            ' The text may appear anywhere in the name, the main-group name or the prefix; ISNULL
            ' turns a missing main group or prefix into empty text so the other conditions still
            ' decide.
            m_dvImput.RowFilter = "AG_NAME LIKE '%" & sFind & "%' OR ISNULL(AGM_NAME, '') LIKE '%" & sFind & "%' OR ISNULL(AG_SIFRA_PREFIX, '') LIKE '%" & sFind & "%'"
        End If
        ' Keeps a row active after filtering so Enter and OK have a target; an already active row
        ' is left alone.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            ' Layout errors are swallowed so the grid still shows its data with default columns.
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "AG_NAME", "Naziv grupe", 220, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "AGM_NAME", "Nadgrupa", 150, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "AG_SIFRA_PREFIX", "Prefiks šifre", 80, 2, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Enter, double-click and OK all come through here, so in administration mode they open
        ' the detail card.
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If Not m_IsChoseForm Then
            btnDetail_Click(Nothing, Nothing)
            Exit Sub
        End If
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "AG_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "AG_NAME")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Try
            Dim FORM As New frm_FIN_ArtikalGrupa
            FORM.LoadData(New FIN_ArticalGrupa)
            FORM.ShowDialog()
            If FORM.ISChanged Then
                ISChanged = True
                SetData(True)
                ' After the reload the grid has no active row, so the new group is reselected by
                ' the ID on the card's group after saving.
                GridRowSelect(grdItems, FORM.m_Grupa.ID, "AG_ID")
            End If
            FORM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "AG_ID"))
        ' A True result means the card saved; the rebuilt view loses the active row, so the same
        ' ID is selected again.
        If ShowArticalGroupDetail(iID) Then
            ISChanged = True
            SetData(True)
            GridRowSelect(grdItems, iID, "AG_ID")
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            If MessageBox.Show("Obrisati grupu """ & GetStringValue(grdItems.ActiveRow, "AG_NAME") & """?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            ' Delete needs only the ID, so a fresh object carries just that; after the reload
            ' SetFilter activates the first row.
            Dim oGrupa As New FIN_ArticalGrupa
            oGrupa.ID = CInt(GetValue(grdItems.ActiveRow, "AG_ID"))
            oGrupa.Delete()
            ISChanged = True
            SetData(True)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Shared by the search box and the grid: Enter acts as OK in both, while Down only from the
    ''' search box moves into the grid onto the next row.
    ''' </summary>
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

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Keeps the highlight on the active row; errors, such as having no active row, are
            ' ignored.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_FIN_ArtikalGrupaLista_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box, so typing filters at once.
        Me.ActiveControl = txtFind
    End Sub

End Class

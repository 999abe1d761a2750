' Shows a warehouse's stock on one date and, in select mode, hands back the rows the user picks.
' The constructor prepares the shared m_Filter, the date and a default warehouse. Load runs
' LoadData at once when a warehouse is already set, and btnFind or picking another warehouse runs
' it again. LoadData sends m_Filter to frm_BASE_DB_Get and binds the returned DataTable to the
' grid. OK or a double-click stores the selection in CHOSED_ROWS and closes with OK.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Stock of a warehouse on a date, without purchase prices (frm_BASE_DB_Get 624 RM_STANJE_BY_FILTER_NO_NABAVA,
''' or 625 _ALL_ART with the articles that have no stock). In select mode OK hands the selected rows back in
''' CHOSED_ROWS (ART_ID, STANJE, ART_KOL_OPTIMAL); documents take their items from it.
''' </summary>
Public Class frm_RM_IZV_SkladisteNoNabPrice

    Public CHOSED_ROWS As SelectedRowsCollection

    Private m_Filter As BASE_FILTER
    Private m_bSelectMode As Boolean
    Private m_bAllArticles As Boolean
    Private m_bShowOptimal As Boolean

    ''' <param name="bAllArticles">also list articles without stock (what a purchase order may need)</param>
    ''' <param name="bShowOptimal">show the optimal quantity column</param>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal bMultiSelect As Boolean, ByVal bAllArticles As Boolean, ByVal bShowOptimal As Boolean)
        InitializeComponent()
        ' A missing filter is replaced by a new BASE_FILTER, so every later read of m_Filter has
        ' an object to use.
        m_Filter = If(oFilter, New BASE_FILTER)
        m_bSelectMode = bSelectMode
        m_bAllArticles = bAllArticles
        m_bShowOptimal = bShowOptimal
        btnOK.Visible = bSelectMode
        If Not bSelectMode Then btnCANCEL.Text = "Zatvori"
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, SelectType.Extended, SelectType.Single)
        ' Date.MinValue means no date was given; the default is then the end of today.
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = DateToMaxHour(Now)
        dtDate.Value = m_Filter.DateFrom
        ' The global warehouse is used only when the filter names none and the global is set.
        ' Otherwise SKLADISTE_ID stays 0 and LoadData asks the user to pick one.
        If m_Filter.SKLADISTE_ID = 0 AndAlso G_MP_SKLADISTE IsNot Nothing Then
            m_Filter.SKLADISTE_ID = G_MP_SKLADISTE.ID
            m_Filter.SKLADISTE = mod_Functions.GetSkladisteName_BySklad_ID(G_MP_SKLADISTE.ID)
        End If
        lblSkladiste.Text = m_Filter.SKLADISTE
    End Sub

    Private Sub LoadData()
        Try
            If m_Filter.SKLADISTE_ID = 0 Then
                MessageBox.Show("Odaberite skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The date is read from the picker on every load, so a changed date takes effect on
            ' the next search.
            m_Filter.DateFrom = DateToMaxHour(dtDate.Value)
            Dim frm As New frm_BASE_DB_Get
            ' 625 also lists articles without stock; 624 lists only articles with stock.
            frm.SetAction(If(m_bAllArticles, 625, 624), m_Filter)
            frm.ShowDialog()
            ' When the query fails, the grid keeps its previous rows and only the error is shown.
            If frm.isOK Then
                grdItems.DataSource = CType(frm.ResObj, DataTable)
                ' Activating the first row gives btnOK an active row to fall back on.
                If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
            Else
                SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' Every column is hidden first, so only the columns set below are shown, with the
            ' optimal quantity only when m_bShowOptimal is set.
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NAZIV", "Naziv artikla", 280, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_MJERA", "JM", 50, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "STANJE", "Stanje", 80, 3, HAlign.Right, Nothing)
            If m_bShowOptimal Then GridSettingsColumns(grdItems, "ART_KOL_OPTIMAL", "Optimalno", 80, 4, HAlign.Right, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListaSkladista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaSkladista.Click
        Dim frm As New frm_RM_SkladisteLista(True, frm_RM_SkladisteLista.TIP_SVA)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            m_Filter.SKLADISTE_ID = frm.CHOSED_ID
            m_Filter.SKLADISTE = frm.CHOSED_NAME
            lblSkladiste.Text = frm.CHOSED_NAME
            LoadData()
        End If
        frm.Dispose()
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        LoadData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If Not m_bSelectMode Then Exit Sub
        ' When nothing is selected, the active row is selected instead, so OK after one click
        ' still returns that row.
        If grdItems.Selected.Rows.Count = 0 AndAlso grdItems.ActiveRow IsNot Nothing Then grdItems.ActiveRow.Selected = True
        ' Nothing selected: the dialog stays open.
        If grdItems.Selected.Rows.Count = 0 Then Exit Sub
        CHOSED_ROWS = grdItems.Selected.Rows
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_RM_IZV_SkladisteNoNabPrice_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Without a warehouse nothing loads until the user picks one.
        If m_Filter.SKLADISTE_ID > 0 Then LoadData()
    End Sub

End Class

' Keeps one BASE_FILTER for the form's whole life. The constructor fills in missing dates, the
' warehouse picker changes the warehouse, and each LoadData call rereads the date pickers into the
' filter before it queries. Every query runs in a modal frm_BASE_DB_Get, and its isOK decides
' whether its DataTable is bound or its error text is shown. Child forms opened from here are
' disposed after they close, and the list is reloaded only when a child reports a change.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' List of the stock-takes (inventure) of a warehouse in a period (frm_BASE_DB_Get 628, RM_IVENTURA_Get_By_Filter).
''' In select mode OK hands back the active stock-take in CHOSED_ID (SI_ID); otherwise a double-click opens it.
''' Nova inventura starts one: the warehouse and articles chosen (frm_RM_INVENTURA_CHOSE), their stock list
''' (frm_BASE_DB_Get 625) goes into the stock-take card in add mode.
''' </summary>
Public Class frm_RM_INVENTURA_Administration

    Public CHOSED_ID As Integer

    Private m_Filter As BASE_FILTER
    Private m_bSelectMode As Boolean

    ''' <summary>
    ''' A Nothing filter becomes an empty one. A caller's filter is used as is and is changed in
    ''' place by later loads. A missing DateFrom defaults to 1 January of the current year, and a
    ''' missing DateTo to DateToMaxHour(Now).
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        InitializeComponent()
        m_Filter = If(oFilter, New BASE_FILTER)
        m_bSelectMode = bSelectMode
        btnOK.Visible = bSelectMode
        If Not bSelectMode Then btnCANCEL.Text = "Zatvori"
        If m_Filter.DateTo = Date.MinValue Then m_Filter.DateTo = DateToMaxHour(Now)
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = New Date(Now.Year, 1, 1)
        dtDate.Value = m_Filter.DateFrom
        dtDateTo.Value = m_Filter.DateTo
        lblSkladiste.Text = m_Filter.SKLADISTE
    End Sub

    Private Sub LoadData()
        Try
            ' Dropping the time of day from the start date keeps rows from earlier on that day
            ' inside the range.
            m_Filter.DateFrom = dtDate.Value.Date
            m_Filter.DateTo = DateToMaxHour(dtDateTo.Value)
            ' An inverted range shows a message and runs no query, so the grid keeps its previous
            ' rows.
            If m_Filter.DateFrom > m_Filter.DateTo Then
                MessageBox.Show("Datum od je veći od datuma do!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(628, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                grdItems.DataSource = CType(frm.ResObj, DataTable)
                ' Activating the first row gives OK and double-click a row to act on right after a
                ' load.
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
            ' Hiding every column first means only the four set below are shown. SI_ID stays
            ' hidden but is still read by OK and double-click.
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "SI_NAME", "Naziv", 180, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SI_DATE_DOCUMENT", "Datum", 90, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SKL_NAME", "Skladište", 150, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SI_DESCRIPTION", "Opis", 250, 3, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListaSkladista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaSkladista.Click
        Dim frm As New frm_RM_SkladisteLista(True, frm_RM_SkladisteLista.TIP_SVA)
        ' Cancelling the warehouse list leaves both the filter and the grid unchanged.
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

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            ' The chooser gets its own filter, seeded with the current warehouse and the current
            ' time. Its m_Filter, not this form's filter, is what reaches the stock-take card.
            Dim frmChose As New frm_RM_INVENTURA_CHOSE("Nova inventura", New BASE_FILTER With {.SKLADISTE_ID = m_Filter.SKLADISTE_ID, .SKLADISTE = m_Filter.SKLADISTE, .DateFrom = Now})
            If frmChose.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim frm As New frm_RM_INVENTURA
                ' SetMode(3) comes first because it creates a new document and a fresh items
                ' table. Calling it after loading would replace what was loaded.
                frm.SetMode(3)
                If frmChose.m_ARTICALS_NO_LOAD Then
                    ' When the chooser says not to load articles, no query runs and an empty table
                    ' is passed.
                    frm.LoadasakladisteData(New DataTable, frmChose.m_Filter, False)
                Else
                    Dim frmGet As New frm_BASE_DB_Get
                    frmGet.SetAction(625, frmChose.m_Filter)
                    frmGet.ShowDialog()
                    ' A failed query shows its error, but the card still opens, with no stock
                    ' rows.
                    If frmGet.isOK Then frm.LoadLista(CType(frmGet.ResObj, DataTable), frmChose.m_Filter, frmChose.m_STATE_ZERO_NO_LOAD, frmChose.m_SET_ZATECENO_AS_STVARNO_STANJE) Else SHOW_EXCEPTION_MESSAGE(frmGet.m_bw_ErrMess)
                    frmGet.Dispose()
                End If
                frm.ShowDialog()
                ' The list is reloaded only if the card reports ISChanged.
                If frm.ISChanged Then LoadData()
                frm.Dispose()
            End If
            frmChose.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With no active row nothing is returned and the dialog stays open.
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SI_ID"))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        If m_bSelectMode Then
            ' In select mode a double-click acts exactly like OK.
            btnOK_Click(Nothing, Nothing)
        ElseIf grdItems.ActiveRow IsNot Nothing Then
            ' The list is reloaded only when ShowInventuraDetail returns True.
            If ShowInventuraDetail(CInt(GetValue(grdItems.ActiveRow, "SI_ID"))) Then LoadData()
        End If
    End Sub

    Private Sub frm_RM_INVENTURA_Administration_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' The first query uses the filter exactly as the constructor left it.
        LoadData()
    End Sub

End Class

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The article list and picker. Rows come from G_Articles (FIN_ARTIKLI_GetAll), narrowed by the list type,
''' the search text and the active / zero-stock boxes.
''' Three ways of use, as the callers open it:
''' - choose form (bIsChoseForm): OK returns the active row in CHOSED_ID / CHOSED_NAME / CHOSED_CODE /
'''   CHOSED_BARCODE and the selected rows in CHOSED_ROWS (several with bMultiSelect); callers also read
'''   grdItems.ActiveRow (ART_ID, ART_NAZIV);
''' - adding to a document (bAllowAdd): each pick raises ArticleChosed(ART_ID, quantity) and the list stays
'''   open for the next one, or closes when bExitAfterSelect; the document's form keeps the list and
'''   reopens it through SetTXT_Filter;
''' - browsing: a pick opens the article card.
''' ISChanged tells the caller that an article was added or changed from the list.
''' </summary>
Public Class frm_FIN_ArticleList

    ''' <summary>List types (first argument): which articles are listed.</summary>
    Public Const LIST_ROBA As Integer = 1
    Public Const LIST_USLUGE As Integer = 2
    Public Const LIST_MATERIJAL As Integer = 3
    Public Const LIST_PRODAJA As Integer = 4
    Public Const LIST_SKLADISTE As Integer = 5
    Public Const LIST_SVI As Integer = 7

    ''' <summary>Search fields (iSearchFild of the callers): 1 code, 2 name, 3 code, name or barcode.</summary>
    Public Const SEARCH_SIFRA As Integer = 1
    Public Const SEARCH_NAZIV As Integer = 2
    Public Const SEARCH_SVE As Integer = 3

    Public Event ArticleChosed(ByVal iID As Integer, ByVal dCount As Double)

    Public ISChanged As Boolean = False
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public CHOSED_CODE As String = ""
    Public CHOSED_BARCODE As String = ""
    Public CHOSED_ROWS As SelectedRowsCollection

    Private m_ListType As Integer
    Private m_IsChoseForm As Boolean
    Private m_AllowAdd As Boolean
    Private m_SkladisteID As Integer
    Private m_ExitAfterSelect As Boolean
    Private m_ShowFirst As Boolean
    Private m_ShowPrices As Boolean
    Private m_SalesPrices As Boolean
    Private m_PriceType As Integer
    Private m_Inventura As Boolean
    Private m_dvImput As DataView
    Private m_Loading As Boolean

    ''' <summary>The choose form the report filters open: every article, OK returns the active row.</summary>
    Public Sub New(ByVal bIsChoseForm As Boolean)
        Me.New(LIST_SVI, bIsChoseForm)
    End Sub

    ''' <param name="iListType">which articles (LIST_*)</param>
    ''' <param name="bIsChoseForm">OK returns the chosen rows (CHOSED_*)</param>
    ''' <param name="bAllowAdd">a pick raises ArticleChosed (the caller's document takes the article)</param>
    ''' <param name="iSkladisteID">warehouse whose stock the card shows (-1 none)</param>
    ''' <param name="bMultiSelect">several rows may be chosen</param>
    ''' <param name="bShowInactive">inactive articles are listed from the start</param>
    ''' <param name="bExitAfterSelect">the list closes after one pick</param>
    ''' <param name="iSearchFild">search field (SEARCH_*)</param>
    ''' <param name="bShowFirst">the first row is activated when the list opens</param>
    ''' <param name="sSearchTxt">starting search text</param>
    ''' <param name="bShowPrices">price columns are shown</param>
    ''' <param name="sTitle">window title ("" keeps "Artikli")</param>
    ''' <param name="bSalesPrices">retail price (MPC) column is shown, for sales documents</param>
    ''' <param name="iPriceType">6 shows the purchase price, any other value the wholesale price</param>
    ''' <param name="bInventura">inventory: the quantity box is hidden and a pick sends quantity 0</param>
    Public Sub New(ByVal iListType As Integer,
                   Optional ByVal bIsChoseForm As Boolean = False,
                   Optional ByVal bAllowAdd As Boolean = False,
                   Optional ByVal iSkladisteID As Integer = -1,
                   Optional ByVal bMultiSelect As Boolean = False,
                   Optional ByVal bShowInactive As Boolean = False,
                   Optional ByVal bExitAfterSelect As Boolean = False,
                   Optional ByVal iSearchFild As Integer = SEARCH_SVE,
                   Optional ByVal bShowFirst As Boolean = False,
                   Optional ByVal sSearchTxt As String = "",
                   Optional ByVal bShowPrices As Boolean = True,
                   Optional ByVal sTitle As String = "",
                   Optional ByVal bSalesPrices As Boolean = False,
                   Optional ByVal iPriceType As Integer = 2,
                   Optional ByVal bInventura As Boolean = False)
        InitializeComponent()
        m_Loading = True
        m_SkladisteID = iSkladisteID
        m_ShowFirst = bShowFirst
        m_ShowPrices = bShowPrices
        m_SalesPrices = bSalesPrices
        m_PriceType = iPriceType
        m_Inventura = bInventura
        If sTitle <> "" Then Me.Text = sTitle
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, SelectType.Extended, SelectType.Single)
        cbShowInactive.Checked = bShowInactive
        SetSearchField(iSearchFild)
        neCount.Value = 1
        lblCount.Visible = Not bInventura
        neCount.Visible = Not bInventura
        SetData(False)
        m_Loading = False
        SetTXT_Filter(sSearchTxt, bIsChoseForm, bAllowAdd, bExitAfterSelect, iListType)
    End Sub

    ''' <summary>
    ''' Prepares a kept list for its next opening: the search text, the way of use and the list type.
    ''' ISChanged starts again from False.
    ''' </summary>
    Public Sub SetTXT_Filter(ByVal sSearchTxt As String, Optional ByVal bIsChoseForm As Boolean = False, Optional ByVal bAllowAdd As Boolean = False,
                             Optional ByVal bExitAfterSelect As Boolean = False, Optional ByVal iListType As Integer = LIST_SVI)
        m_IsChoseForm = bIsChoseForm
        m_AllowAdd = bAllowAdd
        m_ExitAfterSelect = bExitAfterSelect
        m_ListType = iListType
        ISChanged = False
        CHOSED_ROWS = Nothing
        If bIsChoseForm Then
            btnChose.Text = "Odaberi"
            btnClose.Text = "Odustani"
        ElseIf bAllowAdd Then
            btnChose.Text = "Dodaj"
            btnClose.Text = "Zatvori"
        Else
            btnChose.Text = "Detalji"
            btnClose.Text = "Zatvori"
        End If
        btnDetail.Visible = bIsChoseForm Or bAllowAdd
        neCount.Value = 1
        m_Loading = True
        txtFind.Text = If(sSearchTxt, "")
        m_Loading = False
        SetFilter()
        txtFind.Select(txtFind.Text.Length, 0)
    End Sub

    Private Sub SetSearchField(ByVal iSearchFild As Integer)
        Select Case iSearchFild
            Case SEARCH_SIFRA : cmbSearchField.SelectedIndex = 0
            Case SEARCH_NAZIV : cmbSearchField.SelectedIndex = 1
            Case Else : cmbSearchField.SelectedIndex = 2
        End Select
    End Sub

    ''' <summary>Binds G_Articles; reads it from the database when it is not loaded or bReload is set.</summary>
    Private Sub SetData(ByVal bReload As Boolean)
        Try
            If G_Articles Is Nothing Or bReload Then
                Dim oDAL As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDAL.FIN_ARTIKLI_GetAll()
            End If
            m_dvImput = New DataView(G_Articles)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>A RowFilter term true where the flag column holds True / 1 (False for a missing column).</summary>
    Private Function FlagSet(ByVal sColumn As String) As String
        If m_dvImput Is Nothing OrElse Not m_dvImput.Table.Columns.Contains(sColumn) Then Return "1 = 0"
        Return "ISNULL(CONVERT(" & sColumn & ", 'System.Int32'), 0) = 1"
    End Function

    Private Sub SetFilter()
        If m_dvImput Is Nothing Or m_Loading Then Exit Sub
        Try
            Dim oTerms As New List(Of String)
            Select Case m_ListType
                Case LIST_ROBA : oTerms.Add(FlagSet("ART_IS_ROBA"))
                Case LIST_USLUGE : oTerms.Add(FlagSet("ART_IS_USLUGA"))
                Case LIST_MATERIJAL : oTerms.Add(FlagSet("ART_IS_MATERIJAL"))
                Case LIST_PRODAJA : oTerms.Add("(" & FlagSet("ART_IS_ROBA") & " OR " & FlagSet("ART_IS_USLUGA") & ")")
                Case LIST_SKLADISTE : oTerms.Add("(" & FlagSet("ART_IS_ROBA") & " OR " & FlagSet("ART_IS_MATERIJAL") & ")")
            End Select
            If Not cbShowInactive.Checked Then oTerms.Add(FlagSet("ART_ACTIVE"))
            If cbHideZeros.Checked AndAlso m_dvImput.Table.Columns.Contains("ART_COUNT_ON_SKLADISTE") Then
                ' Services have no stock, so only stock items with nothing on stock are hidden.
                oTerms.Add("(" & FlagSet("ART_IS_USLUGA") & " OR ISNULL(ART_COUNT_ON_SKLADISTE, 0) > 0)")
            End If
            Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            If sFind <> "" Then
                Select Case cmbSearchField.SelectedIndex
                    Case 0 : oTerms.Add("ISNULL(ART_SIFRA, '') LIKE '" & sFind & "%'")
                    Case 1 : oTerms.Add("ART_NAZIV LIKE '%" & sFind & "%'")
                    Case Else : oTerms.Add("(ART_NAZIV LIKE '%" & sFind & "%' OR ISNULL(ART_SIFRA, '') LIKE '%" & sFind & "%' OR ISNULL(ART_BAR_KOD, '') LIKE '%" & sFind & "%')")
                End Select
            End If
            m_dvImput.RowFilter = String.Join(" AND ", oTerms)
            If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
            lblResult.Text = "Broj stavki u listi: " & m_dvImput.Count.ToString
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NAZIV", "Naziv artikla", 300, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_BAR_KOD", "Bar kod", 110, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_MJERA", "JM", 40, 3, HAlign.Center, Nothing)
            GridSettingsColumns(grdItems, "AG_NAME", "Grupa", 130, 4, HAlign.Left, Nothing)
            If m_ShowPrices Then
                If m_PriceType = 6 Then
                    GridSettingsColumns(grdItems, "ART_PRICE_NABAVA", "Nabavna cijena", 90, 5, HAlign.Right, "#,##0.00")
                Else
                    GridSettingsColumns(grdItems, "ART_PRICE", "VPC", 90, 5, HAlign.Right, "#,##0.00")
                End If
                If m_SalesPrices Then GridSettingsColumns(grdItems, "ART_MPC", "MPC", 90, 6, HAlign.Right, "#,##0.00")
            End If
            If m_SkladisteID > 0 Then GridSettingsColumns(grdItems, "ART_COUNT_ON_SKLADISTE", "Stanje", 80, 7, HAlign.Right, "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            ' Inactive articles are greyed when they are listed.
            If Not CBool(If(GetValue(e.Row, "ART_ACTIVE"), True)) Then e.Row.Appearance.ForeColor = Color.Gray
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Choose, add to the caller's document, or open the card, as the list was opened.</summary>
    Private Sub btnChose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChose.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            If m_IsChoseForm Then
                If grdItems.Selected.Rows.Count = 0 Then grdItems.ActiveRow.Selected = True
                CHOSED_ROWS = grdItems.Selected.Rows
                CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "ART_ID"))
                CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "ART_NAZIV")
                CHOSED_CODE = GetStringValue(grdItems.ActiveRow, "ART_SIFRA")
                CHOSED_BARCODE = GetStringValue(grdItems.ActiveRow, "ART_BAR_KOD")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf m_AllowAdd Then
                Dim dCount As Double = 0
                If Not m_Inventura Then
                    dCount = CDbl(If(neCount.Value, 0))
                    If dCount = 0 Then
                        MessageBox.Show("Unesite količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        neCount.Focus()
                        Exit Sub
                    End If
                End If
                ' Several selected rows are added in the grid's order; otherwise the active row.
                Dim oIDs As New List(Of Integer)
                If grdItems.Selected.Rows.Count > 1 Then
                    For i As Integer = 0 To grdItems.Selected.Rows.Count - 1
                        oIDs.Add(CInt(GetValue(grdItems.Selected.Rows(i), "ART_ID")))
                    Next
                Else
                    oIDs.Add(CInt(GetValue(grdItems.ActiveRow, "ART_ID")))
                End If
                For Each iID As Integer In oIDs
                    RaiseEvent ArticleChosed(iID, dCount)
                Next
                If m_ExitAfterSelect Then
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    neCount.Value = 1
                    txtFind.Focus()
                    txtFind.SelectAll()
                End If
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "ART_ID"))
        If ShowArticalDetail(iID, Math.Max(m_SkladisteID, 0)) Then
            ISChanged = True
            SetData(True)
            GridRowSelect(grdItems, iID, "ART_ID")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Try
            If Not (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim FORM As New frm_FIN_Article_NEW()
            FORM.SetMode(3)
            FORM.ShowDialog()
            If FORM.ISChanged Then
                ISChanged = True
                SetData(True)
                If FORM.m_Artical IsNot Nothing Then GridRowSelect(grdItems, FORM.m_Artical.ArticleID, "ART_ID")
            End If
            FORM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        SetData(True)
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub Filter_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSearchField.SelectedIndexChanged, cbHideZeros.CheckedChanged, cbShowInactive.CheckedChanged
        SetFilter()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown, neCount.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnChose_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf sender Is txtFind AndAlso (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            grdItems.Focus()
            grdItems.PerformAction(If(e.KeyCode = Keys.Down, UltraGridAction.NextRow, UltraGridAction.PrevRow))
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnChose_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            If grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single Then grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_FIN_ArticleList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panFind.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        btnAdd.Visible = G_Korisnik_Logged IsNot Nothing AndAlso (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Or G_Korisnik_Logged.IsAdmin)
    End Sub

    Private Sub frm_FIN_ArticleList_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown, Me.Activated
        If m_ShowFirst AndAlso grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
        txtFind.Focus()
    End Sub

End Class

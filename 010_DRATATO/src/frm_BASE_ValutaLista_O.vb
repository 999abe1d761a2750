''' <summary>
''' Currency picker: G_Valute (BASE_VALUTE_GetAll). OK returns the active row in CHOSED_VALUTA_ID / CHOSED_VALUTA_NAME /
''' CHOSED_VALUTA_TECAJ (exchange rate); callers also read grdItems.ActiveRow.
''' </summary>
Public Class frm_BASE_ValutaLista_O

    Public CHOSED_VALUTA_ID As Integer
    Public CHOSED_VALUTA_NAME As String = ""
    Public CHOSED_VALUTA_TECAJ As Double

    ''' <summary>
    ''' False opens the list only for browsing. OK is hidden and btnOK_Click refuses to fill the
    ''' CHOSED_ fields.
    ''' </summary>
    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' A view over the shared G_Valute table. Its row filter narrows only this grid, not the table
    ''' that other code reads.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        Try
            ' The currency table is loaded on first use and then kept in G_Valute.
            If G_Valute Is Nothing Then GetAllValutes()
            m_dvImput = New DataView(G_Valute)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Makes the search text literal for DataView LIKE: quotes are doubled, and [, * and % are
        ' wrapped in brackets. "[" is replaced first so the brackets added for * and % are not
        ' escaped again. For example, "50%" becomes "50[%]".
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "VAL_NAZIV LIKE '%" & sFind & "%'")
        ' Keeps a row active after filtering so that Enter or OK has something to return.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "VAL_NAZIV", "Valuta", 120, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VAL_TECAJ", "Tečaj", 100, 1, Infragistics.Win.HAlign.Right, "#,##0.000000")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Enter and double-click reach here even in browse mode, and this check keeps them from
        ' closing the form with a result.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_VALUTA_ID = CInt(GetValue(grdItems.ActiveRow, "VAL_ID"))
        CHOSED_VALUTA_NAME = GetStringValue(grdItems.ActiveRow, "VAL_NAZIV")
        ' A rate that GetValue returns as Nothing becomes 1.
        CHOSED_VALUTA_TECAJ = CDbl(If(GetValue(grdItems.ActiveRow, "VAL_TECAJ"), 1))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Shared by the search box and the grid. Enter confirms from either one, while Down moves
    ''' focus into the grid and one row on only from the search box.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Selects each row as it becomes active, so the highlight follows keyboard moves. An
            ' error here is ignored.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_BASE_ValutaLista_O_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class

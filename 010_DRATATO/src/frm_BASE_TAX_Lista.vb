''' <summary>
''' Tax rates: G_TaxGroups (BASE_TAXES_GetAll through action 192). As a picker OK returns the active rate in
''' CHOSED_VALUTA_ID / CHOSED_VALUTA_NAME (the names its callers read) and CHOSED_VALUTA_TECAJ (the rate in percent);
''' New(False) only lists the rates. Rates no longer valid are listed too, greyed.
''' </summary>
Public Class frm_BASE_TAX_Lista

    Public CHOSED_VALUTA_ID As Integer
    Public CHOSED_VALUTA_NAME As String = ""
    Public CHOSED_VALUTA_TECAJ As Double

    ''' <summary>
    ''' Set once in the constructor; btnOK_Click checks it, so Enter and double-click return nothing
    ''' when the form only lists the rates.
    ''' </summary>
    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' The search filter is applied to this view, so it does not change which rows the shared
    ''' G_TaxGroups table holds.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        Try
            ' G_TaxGroups is reused when it is already set. An exception from the load or the
            ' binding is shown, and the grid stays unbound.
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            m_dvImput = New DataView(G_TaxGroups)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Doubling quotes keeps the filter literal closed, and bracketing [, * and % makes LIKE
        ' match them as plain characters. For example, "5% [A]" becomes "5[%] [[]A]".
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' Empty search text clears the filter, so every rate is listed again, including invalid
        ' ones.
        m_dvImput.RowFilter = If(sFind = "", "", "TAX_NAME LIKE '%" & sFind & "%'")
        ' When no row is active, the first visible row is activated so that OK or Enter has a row
        ' to return. AfterRowActivate then selects it.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "TAX_NAME", "Porezna tarifa", 160, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TAX_VALUE", "PDV %", 70, 1, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "TAX_PNP_VALUE", "PNP %", 70, 2, Infragistics.Win.HAlign.Right, "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_VALUTA_ID = CInt(GetValue(grdItems.ActiveRow, "TAX_ID"))
        CHOSED_VALUTA_NAME = GetStringValue(grdItems.ActiveRow, "TAX_NAME")
        ' When GetValue returns Nothing for TAX_VALUE, the rate is 0 instead of a conversion
        ' error.
        CHOSED_VALUTA_TECAJ = CDbl(If(GetValue(grdItems.ActiveRow, "TAX_VALUE"), 0))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            ' A row with no TAX_IS_VALID value counts as valid, so only rows whose flag converts
            ' to False are greyed.
            If Not CBool(If(GetValue(e.Row, "TAX_IS_VALID"), True)) Then e.Row.Appearance.ForeColor = Color.Gray
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Shared by the search box and the grid. Enter in either one confirms. Down arrow only from
    ''' the search box moves focus into the grid and steps to the next row.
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
            ' The exception when no row is active is swallowed.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_BASE_TAX_Lista_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class

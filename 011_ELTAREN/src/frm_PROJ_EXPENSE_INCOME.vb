' Loads a project's expenses and income for a chosen period into one grid, with their totals. The
' constructor leaves both dates unchecked and loads at once, and btnFind reloads with whatever the
' date pickers hold. SetData writes the period into the shared m_Filter, runs the query through a
' modal frm_BASE_DB_Get, binds the returned table and sums the netto amounts by kind. Grid events
' then hide all but eight columns and colour each row by its kind.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Expenses and income of a project (oFilter.PROJECT_ID / PROJECT) in a period (PM_PROJECT_EXPENSE_INCOM_FILTER
''' through frm_BASE_DB_Get action 801), one row each with its kind (PRIHOD / RASHOD), and the totals and
''' balance of the rows shown. The period is open where a date is unchecked.
''' </summary>
Public Class frm_PROJ_EXPENSE_INCOME

    Private m_Filter As BASE_FILTER
    Private m_IsChoseForm As Boolean

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = False
        btnCANCEL.Text = "Zatvori"
        If If(oFilter.PROJECT, "") <> "" Then Me.Text = "Prihodi i rashodi - " & oFilter.PROJECT
        ' From starts at 1 January of this year but unchecked, so the first load has no start date
        ' until the user ticks it.
        dtFrom.Value = New Date(Now.Year, 1, 1)
        dtFrom.Checked = False
        dtTo.Checked = False
        SetData()
    End Sub

    Private Sub SetData()
        m_Filter.DateFrom = If(dtFrom.Checked, dtFrom.Value.Date, Nothing)
        ' Adding a day less one second takes in the whole last day: 31.03.yyyy becomes 31.03.yyyy
        ' 23:59:59.
        m_Filter.DateTo = If(dtTo.Checked, dtTo.Value.Date.AddDays(1).AddSeconds(-1), Nothing)
        Dim frmGet As New frm_BASE_DB_Get
        frmGet.SetAction(BW_PROJECT.PROJ_EXPENSE_INCOM_FILTER, m_Filter)
        ' The modal dialog runs the action; isOK, ResObj and m_bw_ErrMess are only read once it
        ' closes.
        frmGet.ShowDialog()
        If frmGet.isOK Then
            Dim dt As DataTable = frmGet.ResObj
            grdItems.DataSource = dt
            Dim dIn, dOut As Double
            For Each oRow As DataRow In dt.Rows
                Dim dNetto As Double = CDbl(If(IsDBNull(oRow("PRICE_NETTO")), 0, oRow("PRICE_NETTO")))
                ' Only netto is summed, and empty cells count 0. Any TIP other than PRIHOD counts
                ' as expense: PRIHOD 100 and RASHOD 40 give Saldo 60.
                If CStr(oRow("TIP")) = "PRIHOD" Then dIn += dNetto Else dOut += dNetto
            Next
            lblTotal.Text = "Prihodi: " & dIn.ToString("N2") & "  Rashodi: " & dOut.ToString("N2") & "  Saldo: " & (dIn - dOut).ToString("N2")
        Else
            MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Disposed on both the success and the error path.
        frmGet.Dispose()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' Every column is hidden first, so only the eight set below show, in their given
            ' order; layout errors are swallowed.
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "TIP", "Vrsta", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "DATUM", "Datum", 90, 1, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "PT_NAZIV", "Zadatak", 150, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NAZIV", "Naziv", 180, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "CompanyName", "Partner", 150, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PRICE_NETTO", "Neto", 90, 5, HAlign.Right, "N2")
            GridSettingsColumns(grdItems, "PRICE_TAX", "Porez", 80, 6, HAlign.Right, "N2")
            GridSettingsColumns(grdItems, "PRICE_PAYD", "Plaćeno", 90, 7, HAlign.Right, "N2")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            ' Income rows show dark green and all others dark red, matching the split used for the
            ' totals.
            e.Row.Appearance.ForeColor = If(GetStringValue(e.Row, "TIP") = "PRIHOD", Color.DarkGreen, Color.DarkRed)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        ' Reloads with the current date choices and rebuilds the totals.
        SetData()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class

''' <summary>
''' Payment types: G_PAYMENT_TYPES (BASE_PAYMENTTYPES_GetAll, loaded once through action 190), active types only unless
''' bShowInactive. As a picker OK returns CHOSED_PT_ID / CHOSED_PT_NAME / CHOSED_PT_FISKAL_SIGN (the fiscal sign
''' PTF_OZNAKA: G cash, K card, T transfer, O other ...); with bShowMonri a card payment through the Monri terminal can
''' be chosen instead: CHOSED_PT_ID is then -1 and the caller runs the terminal.
''' With bShowAdministration the list edits the payment types: add, delete, and the name and flags in the grid (each
''' changed cell is saved at once).
''' </summary>
Public Class frm_BASE_PaymentTypeista

    ''' <summary>
    ''' btnOK_Click fills these three from the active row, and btnMonri_Click fills them with fixed
    ''' values. CHOSED_PT_ID -1 marks the Monri card choice, so callers test for it before using the
    ''' value as a PAY_ID.
    ''' </summary>
    Public CHOSED_PT_ID As Integer = 0
    Public CHOSED_PT_NAME As String = ""
    Public CHOSED_PT_FISKAL_SIGN As String = ""

    Private m_IsChoseForm As Boolean
    Private m_Administration As Boolean
    Private m_ShowInactive As Boolean
    ''' <summary>
    ''' A view over the shared G_PAYMENT_TYPES table. Filters are applied to this view only, so the
    ''' shared table keeps all its rows; SetData builds a new view on each load.
    ''' </summary>
    Private m_dvImput As DataView

    ''' <summary>
    ''' bMultiSelect switches row selection to Extended. SetData runs here, before Load, so the grid
    ''' is bound as soon as the form is built. When the types are not yet loaded, the
    ''' frm_BASE_DB_Get dialog appears before this form is shown.
    ''' </summary>
    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal bMultiSelect As Boolean, ByVal bShowAdministration As Boolean,
                   ByVal bShowInactive As Boolean, ByVal bShowMonri As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_Administration = bShowAdministration
        ' The administration lists the inactive types too, so they can be switched on again.
        m_ShowInactive = bShowInactive Or bShowAdministration
        btnOK.Visible = bIsChoseForm
        btnMonri.Visible = bIsChoseForm And bShowMonri
        btnAdd.Visible = bShowAdministration
        btnDelete.Visible = bShowAdministration
        ' Outside picker mode there is nothing to cancel, so the button only closes the form.
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
        SetData(False)
    End Sub

    ''' <summary>
    ''' G_PAYMENT_TYPES is fetched through frm_BASE_DB_Get action 190 only when it is still Nothing
    ''' or bReload is True; otherwise the cached table is reused. If the fetch fails, the error is
    ''' shown and the grid keeps its previous binding.
    ''' </summary>
    Private Sub SetData(ByVal bReload As Boolean)
        Try
            If G_PAYMENT_TYPES Is Nothing Or bReload Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(_frm.m_bw_ErrMess)
                    _frm.Dispose()
                    Exit Sub
                End If
                _frm.Dispose()
            End If
            ' A new view is built each time so it follows whatever table G_PAYMENT_TYPES holds
            ' after a reload. Filtering is then applied to the new view.
            m_dvImput = New DataView(G_PAYMENT_TYPES)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Joins up to two conditions with AND. With no conditions, RowFilter is an empty string and
    ''' every row shows.
    ''' </summary>
    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim oTerms As New List(Of String)
        ' CONVERT turns the flag into 0 or 1, and ISNULL maps a NULL to 1. So a type with no
        ' PAY_IS_ACTIVE value counts as active, and only an explicit false hides it. The Contains
        ' check keeps the filter from failing when the table has no such column.
        If Not m_ShowInactive AndAlso m_dvImput.Table.Columns.Contains("PAY_IS_ACTIVE") Then oTerms.Add("ISNULL(CONVERT(PAY_IS_ACTIVE, 'System.Int32'), 1) = 1")
        ' Escapes the search text for a DataView LIKE: quotes are doubled, and [, * and % are
        ' bracketed so they match literally. For example, typing 50% gives the term PAY_NAME LIKE
        ' '%50[%]%'.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then oTerms.Add("PAY_NAME LIKE '%" & sFind & "%'")
        m_dvImput.RowFilter = String.Join(" AND ", oTerms)
        ' Activates the first row after filtering when none is active, so Enter or OK always has a
        ' row to pick.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "PAY_NAME", "Način plaćanja", 220, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PTF_OZNAKA", "Fiskalna oznaka", 80, 1, Infragistics.Win.HAlign.Center, Nothing)
            If m_Administration Then
                GridSettingsColumns(grdItems, "PAY_IS_FISKAL", "Fiskalizira se", 70, 2, Infragistics.Win.HAlign.Center, Nothing)
                GridSettingsColumns(grdItems, "PAY_OPEN_MULTYPAY_FORM", "Više načina", 70, 3, Infragistics.Win.HAlign.Center, Nothing)
                GridSettingsColumns(grdItems, "PAY_IS_ACTIVE", "Aktivan", 60, 4, Infragistics.Win.HAlign.Center, Nothing)
            End If
            For Each oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                ' Cells are editable only in administration, and only the name and the three flag
                ' columns. PTF_OZNAKA and the ID columns stay read-only.
                Dim bEdit As Boolean = m_Administration And (oCol.Key = "PAY_NAME" Or oCol.Key = "PAY_IS_FISKAL" Or oCol.Key = "PAY_OPEN_MULTYPAY_FORM" Or oCol.Key = "PAY_IS_ACTIVE")
                oCol.CellActivation = If(bEdit, Infragistics.Win.UltraWinGrid.Activation.AllowEdit, Infragistics.Win.UltraWinGrid.Activation.NoEdit)
            Next
            ' GridSettingsColors makes a click select the row; the administration edits cells.
            If m_Administration Then grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Does nothing without an active row or outside picker mode; this also makes Enter and
        ' double click harmless in administration.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_PT_ID = CInt(GetValue(grdItems.ActiveRow, "PAY_ID"))
        CHOSED_PT_NAME = GetStringValue(grdItems.ActiveRow, "PAY_NAME")
        CHOSED_PT_FISKAL_SIGN = GetStringValue(grdItems.ActiveRow, "PTF_OZNAKA")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnMonri_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonri.Click
        ' No grid row is read here. The fixed sign "K" is the card fiscal sign, so the caller
        ' fiscalises the payment as a card payment.
        CHOSED_PT_ID = -1
        CHOSED_PT_NAME = "Kartica (Monri)"
        CHOSED_PT_FISKAL_SIGN = "K"
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>A payment type as the grid row holds it (administration).</summary>
    Private Shared Function RowToPaymentType(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As BASE_PaymentType
        ' Builds the whole payment type from the row so the update writes every field, not just
        ' the edited cell. When GetValue returns Nothing, the flags default to False for fiscal
        ' and multi-pay and True for active, and the IDs default to 0.
        Dim o As New BASE_PaymentType
        o.ID = CInt(GetValue(oRow, "PAY_ID"))
        o.NAZIV = GetStringValue(oRow, "PAY_NAME")
        o.PAY_IS_FISKAL = CBool(If(GetValue(oRow, "PAY_IS_FISKAL"), False))
        o.PAY_FISKAL_ID = CInt(If(GetValue(oRow, "PAY_PTF_ID"), 0))
        o.PAY_IS_ACTIVE = CBool(If(GetValue(oRow, "PAY_IS_ACTIVE"), True))
        o.KONTO_ID = CInt(If(GetValue(oRow, "PAY_KNT_ID"), 0))
        o.PAY_OPEN_MULTYPAY_FORM = CBool(If(GetValue(oRow, "PAY_OPEN_MULTYPAY_FORM"), False))
        Return o
    End Function

    ''' <summary>An edited cell saves its payment type at once; an empty name is refused and the list reloaded.</summary>
    Private Sub grdItems_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.AfterCellUpdate
        ' Outside administration every cell is NoEdit, so this guard only covers programmatic
        ' changes.
        If Not m_Administration Then Exit Sub
        Try
            Dim o As BASE_PaymentType = RowToPaymentType(e.Cell.Row)
            If o.NAZIV.Trim = "" Then
                MessageBox.Show("Unesite naziv načina plaćanja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The reload is posted with BeginInvoke so it runs after the grid has finished
                ' this cell-update event. Reloading from the database brings back the stored name.
                BeginInvoke(New MethodInvoker(Sub() SetData(True)))
                Exit Sub
            End If
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            DL.BASE_PAYMENTTYPES_Update(o)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' After a failed save the same deferred reload shows the database values again,
            ' instead of the unsaved edit.
            BeginInvoke(New MethodInvoker(Sub() SetData(True)))
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Try
            Dim frm As New frm_HELP_EditTxt_ORIG("", False, "Naziv novog načina plaćanja", 70)
            ' Cancel or a blank name inserts nothing. Only the name is set, so the other fields
            ' keep the values a new BASE_PaymentType has.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_VALUE.Trim <> "" Then
                Dim o As New BASE_PaymentType
                o.NAZIV = frm.CHOSED_VALUE.Trim
                Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                Dim iID As Integer = DL.BASE_PAYMENTTYPES_Insert(o)
                ' The reload must come first: the new row exists in G_PAYMENT_TYPES only after
                ' action 190 fetches the table again, and only then can GridRowSelect find its
                ' PAY_ID.
                SetData(True)
                GridRowSelect(grdItems, iID, "PAY_ID")
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' Anything other than Yes, including closing the box, cancels the delete.
            If MessageBox.Show("Obrisati način plaćanja """ & GetStringValue(grdItems.ActiveRow, "PAY_NAME") & """?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            DL.BASE_PAYMENTTYPES_Delete(CInt(GetValue(grdItems.ActiveRow, "PAY_ID")))
            SetData(True)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        ' Filtering is local to the view, so it runs on every keystroke without a database call.
        SetFilter()
    End Sub

    ''' <summary>
    ''' Handles both the search box and the grid. Enter picks the active row in picker mode; Down in
    ''' the search box moves focus into the grid and one row down.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter AndAlso m_IsChoseForm Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        If m_IsChoseForm Then btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Keeps selection in step with activation. The empty Catch covers the case where
            ' ActiveRow is Nothing.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_BASE_PaymentTypeista_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box so typing filters at once.
        Me.ActiveControl = txtFind
    End Sub

End Class

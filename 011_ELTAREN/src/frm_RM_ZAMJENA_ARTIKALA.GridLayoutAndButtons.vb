' Lays out and drives the item grid of a stock document form and wires its buttons, keys and
' context menus. Everything works on the shared document m_DODUMENT and the mode m_mode: 2 is
' read-only, 3 is a new document that is inserted on save, and 1 is editing an existing one that
' is updated on save (btnEdit switches to it). Grid layout is rebuilt in InitializeLayout and
' depends on the mode at that moment. Row deletion only sets a DELETED flag and then calls
' Recalculate_Document_Data. Save copies the form into the document, validates, stores it and
' reloads the form from the saved document.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits Form

    ''' <summary>
    ''' Set to True only after a successful Insert or Update in btnSave_Click, so the caller can
    ''' tell whether anything was stored while the form was open.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private ART_LIST_SHOW_FIRST As Boolean = True

    ''' <summary>
    ''' The DELETE column is styled as a button (see SetDataGridAppearence_STAVKE), which is why
    ''' this handler fires for it; a NAZIV cell button opens the detail of the active row's article
    ''' in the document's warehouse.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' Rows are never removed here; the DELETED flag marks them, totals are
                ' recalculated, and UpdateData pushes the pending cell change into the bound data.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    Dim RM_ARTIKAL_ID As Integer = CInt(GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"))
                    ShowArticalDetail(RM_ARTIKAL_ID, m_DODUMENT.SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the grid builds its layout, so every rebind reapplies the mode-dependent column
    ''' setup below.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds captions, widths, summaries, edit rights and sizing for grdStavke from m_mode,
    ''' My.Settings.RM_ALLOW_EDIT and G_Postavke_LOCAL. Columns are addressed by key, so each key
    ''' used here must exist in band 0; a missing one throws, the catch shows the message, and every
    ''' later step is skipped.
    ''' </summary>
    Sub SetDataGridAppearence_STAVKE()
        Try
            Dim KeyName As String

            GridSettingsColors(grdStavke, True)

            grdStavke.DisplayLayout.Bands(0).HeaderVisible = False
            grdStavke.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines are needed because several captions below contain vbNewLine.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = 16
            ' Clearing first keeps repeated layout initialisation from stacking duplicate
            ' summaries.
            grdStavke.DisplayLayout.Bands(0).Summaries.Clear()

            'VISE SUMARIJA
            KeyName = "TOTAL"
            ' The footer sum is added only when the TOTAL column is bound; the format shows
            ' thousands separators and two decimals, so 1234.5 appears as 1,234.50.
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyName) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyName) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyName).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            KeyName = "QUANTITY"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyName) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyName) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyName).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' True only in read-only mode 2, so purchase-price columns (PRICE_TOT, TOTAL) and the
            ' NAZIV flag depend on whether the document is just being viewed.
            Dim IsVisible_NABAVA As Boolean = If(m_mode = 2, True, False)

            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 100, 1, Infragistics.Win.HAlign.Left, Nothing, IsVisible_NABAVA, True)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 4)
            GridSettingsColumns(grdStavke, "PRICE_TOT", "Jed. nabavna" & vbNewLine & "cijena ukupno", 80, 5, Infragistics.Win.HAlign.Right, "#,##0.00", False, IsVisible_NABAVA)
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "VP" & vbNewLine & "cijena", 80, 6, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "MP" & vbNewLine & "cijena", 80, 7, Infragistics.Win.HAlign.Right, "#,##0.00", False, True)
            ' The warehouse quantity column's flag is tied to mode 3, when a new document is being
            ' filled.
            GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 30, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, m_mode = 3)
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 9, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "TOTAL", "Iznos" & vbNewLine & "nabave", 80, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, IsVisible_NABAVA)
            GridSettingsColumns(grdStavke, "DELETE", " ", 40, 14, Infragistics.Win.HAlign.Center, Nothing)


            ' Mode 2 only hides the delete button. Mode 3, or mode 1 when RM_ALLOW_EDIT is on,
            ' opens quantity, descriptions, name and code for editing and shows delete. Mode 1
            ' without that setting locks those columns except OPIS and hides delete.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True) Then
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 And My.Settings.RM_ALLOW_EDIT = False Then
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If

            ' Only a new document gets the fixed add-row at the top; Enter on that row goes
            ' through EnterEditModeOnAddRow in grdStavke_KeyDown.
            If m_mode = 3 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' Button style is what makes clicks on DELETE raise ClickCellButton.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = 2

            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line with free row sizing, so long text
            ' grows the row instead of being cut off.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' Suggest with Contains filtering matches typed text anywhere in the name or code, not
            ' only at the start.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Shows the detail of the user who created the current document.
            ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Esc closes. F6 starts editing only from read-only mode 2. F3 opens the article list. F9 or
    ''' F5 saves in any mode except 2. Any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then 'edit
            If m_mode <> 2 Then Return
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then 'save
            If m_mode = 2 Then Return
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Makes the grid feel like a form: Enter and Up/Down move vertically, Left/Right and Tab move
    ''' across cells, and each move reopens edit mode on the new cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If grdStavke.ActiveRow Is Nothing Then Return
        If grdStavke.ActiveCell Is Nothing Then Return
        ' In OPIS every key but Tab keeps its default behaviour, so arrows and Enter edit the
        ' multi-line text instead of leaving the cell.
        If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
            e.Handled = False
            Return
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the delete cell does the same soft delete as clicking its button, then
            ' gives focus back to the grid.
            If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.Focus()
            Else
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)                        'go to bellow cell
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                ' On the add-row, moving down alone does not start a new line, so
                ' EnterEditModeOnAddRow takes over.
                If grdStavke.ActiveRow.IsAddRow Then
                    EnterEditModeOnAddRow()
                End If
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' NAZIV and CODE carry auto-suggest, so Up/Down are left to the grid's own handling
            ' there instead of jumping rows.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)                        'go to bellow cell
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)                        'go to above cell
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            ' Left/Right move by tab order, so inside an edited cell they change cells rather than
            ' moving the caret.
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)               'go to next cell
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)               'go to previous cell
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Tab Then
            ' In read-only mode Tab is not handled and keeps its default behaviour.
            If m_mode = 2 Then Return
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            Dim tmpCell As UltraGridCell = grdStavke.ActiveCell
            ' Skips cells that refuse edit mode (NoEdit columns): it keeps tabbing while the
            ' active cell is not editing and NextCellByTab still succeeds. If the next two cells
            ' are locked, it runs twice and stops on the third; it ends at the last cell when the
            ' action returns False.
            Do While tmpCell IsNot Nothing AndAlso tmpCell.IsInEditMode = False AndAlso grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab) = True      'while curent cell is not in edit mode move to next cell
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                tmpCell = grdStavke.ActiveCell
            Loop
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' SetData copies the form fields into m_DODUMENT before any check reads it.
            SetData()
            If IsStavkeOK(m_DODUMENT) = False Then
            End If
            If ValidateFields() = True Then
                ' Copied again after validation so the stored document reflects the form exactly
                ' as validated.
                SetData()
                ' Mode 3 is the only mode that inserts; all others update the existing record.
                If m_mode = 3 Then
                    m_DODUMENT.Insert()
                Else
                    m_DODUMENT.Update()
                End If
                ISChanged = True
                ' Reloading from the saved document refreshes the form with what was stored.
                LoadData(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The permission check runs first; on refusal the form stays in its current mode.
        If CanEdit_RM_Document(m_DODUMENT, True) = False Then Return
        Me.SetMode(1)
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' While editing, Cancel discards changes by reloading; in other modes it closes the form.
        If m_mode = 1 Then
            Me.RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    Sub RefreshData()
        Try
            ' A new RM_Document is built from the header id and passed to LoadData instead of
            ' reusing m_DODUMENT, so unsaved edits held in it are not carried over.
            Dim RM_DOC As New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID)
            LoadData(RM_DOC)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' Links can be cleared only outside read-only mode; the control that opened the context
        ' menu decides which link is reset to id 0 with an empty label.
        If m_mode = 2 Then Return
        Dim item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim CONTEXT_MENU As ContextMenuStrip = DirectCast(item.Owner, ContextMenuStrip)
        If CONTEXT_MENU.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""

        ElseIf CONTEXT_MENU.SourceControl.Equals(lblSN) Then
            m_DODUMENT.SERVISNI_NALOG_ID = 0
            lblSN.Text = ""
        ElseIf CONTEXT_MENU.SourceControl.Equals(lblBill) Then
            m_DODUMENT.BILL_ID = 0
            lblBill.Text = ""
        End If
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If m_mode = 2 Then
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaSkladista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click
        Try

            ' The Using block disposes the picker, including on the early Return when OK is
            ' pressed with no row selected.
            Using LISTA As New frm_RM_SkladisteLista(True, 3)
            If LISTA.ShowDialog = DialogResult.OK Then
                If LISTA.grdItems.ActiveRow Is Nothing Then Return
                m_DODUMENT.SKLADISTE_NAME = LISTA.CHOSED_NAME
                m_DODUMENT.SKLADISTE_ID = LISTA.CHOSED_ID
                lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim CONTEXT_MENU As ContextMenuStrip = DirectCast(item.Owner, ContextMenuStrip)
            ' Copies the text of whichever control opened either context menu; passing False means
            ' the text is not kept on the clipboard after the application exits. Failures are
            ' ignored.
            Clipboard.SetDataObject(CONTEXT_MENU.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
    End Sub

End Class

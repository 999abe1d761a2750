' Sets up the item grid grdStavke for this form and drives its keyboard behaviour.
' SetDataGridAppearence_STAVKE builds sum footers, captions and widths, then decides which columns
' are visible and editable from m_mode and the edit settings. AddArticle receives articles picked
' in m_FRM_LIST_ARTICALS and appends them as new rows, briefly switching on the add-row when the
' current mode has it off. Form-level keys map to the edit, article-list and save actions.
' Grid-level keys handle soft deletion, the jump to quantity and cell-to-cell movement. Changes to
' rows go through Recalculate_Document_Data so document totals follow the grid.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports Newtonsoft.Json
Imports System.Drawing
Imports Infragistics.Win


Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form


    Public Sub SetDataGridAppearence_STAVKE()
        Try


            'APPEARANCE
            mod_GUI.GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

            Dim KEY As String
            KEY = "QUANTITY"
            ' A summary is added only if it is not already there and its column exists, so the
            ' method can be called again without duplicate-key errors and tolerates a data source
            ' without the column. The column is only indexed inside the block.
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KEY) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KEY) = True Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KEY, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KEY), SummaryPosition.UseSummaryPositionColumn)
                ' With this format 1234.5 shows as 1,234.50 and 1234.56789 as 1,234.5679: at least
                ' two and at most four decimals, using the current culture's separators.
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).DisplayFormat = "{0:#,##0.00##}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).Appearance.TextHAlign = HAlign.Right
            End If

            KEY = "TOTAL"
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KEY) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KEY) = True Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KEY, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KEY), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).DisplayFormat = "{0:#,##0.00##}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).Appearance.TextHAlign = HAlign.Right
            End If

            KEY = "TOTAL_ZAV"
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KEY) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KEY) = True Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KEY, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KEY), SummaryPosition.UseSummaryPositionColumn)
                ' TOTAL_ZAV always shows exactly two decimals, unlike the QUANTITY and TOTAL
                ' footers. No column setup for TOTAL_ZAV appears in this method.
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KEY).Appearance.TextHAlign = HAlign.Right
            End If


            ' ENABLED is True only in mode 2. It is passed for NAZIV and is folded into the
            ' bar-code argument, so in mode 2 that argument is False whatever SHOW_BAR_KOD holds.
            Dim ENABLED As Boolean
            If m_mode = 2 Then
                ENABLED = True
            Else
                ENABLED = False
            End If


            'Settings column
            mod_GUI.GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD And ENABLED = False, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 1, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 100, 2, HAlign.Left, Nothing, ENABLED, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            ' The shorter calls leave the trailing arguments to GridSettingsColumns' defaults. The
            ' fifth argument is the column's position, 0 to 12 here.
            mod_GUI.GridSettingsColumns(grdStavke, "PRICE", "Nabavna cijena", 80, 4, HAlign.Right, "#,##0.00")

            mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "VP cijena", 80, 5, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 6, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 7, HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbCrLf & "(%)", 30, 8, HAlign.Right, Nothing)
            mod_GUI.GridSettingsColumns(grdStavke, "PRICE_RABAT", "Jedinična" & vbCrLf & "cijena", 80, 9, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdStavke, "TOTAL", "VPC iznos", 80, 10, HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MPC iznos", 80, 11, HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(grdStavke, "DELETE", " ", 40, 12, HAlign.Center, Nothing)

            ' Mode 2 hides the delete column and shows the purchase price. Mode 3, or mode 1 with
            ' RM_ALLOW_EDIT, opens the item columns for editing. Mode 1 without it leaves only
            ' OPIS editable. Any other mode skips all branches and keeps the state set by
            ' GridSettingsColumns.
            If m_mode = 2 Then

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Hidden = False

            ElseIf m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True) Then
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Hidden = True
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                ' DESCRIPTION_ADDITIONAL and PRICE_ZAV are indexed without an Exists check, so
                ' band 0 must contain them. Otherwise the exception goes to the Catch and the rest
                ' of the setup is not applied.
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.AllowEdit

                ' The final editability of PRICE_JED_PRODAJNI comes from this setting, whatever
                ' the assignment in the list above did.
                If G_RM_POSTAVKE.PRICE_JED_PRODAJNI_CHANGE = True Then
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.AllowEdit
                Else
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.NoEdit
                End If


                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 And My.Settings.RM_ALLOW_EDIT = False Then
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Hidden = True
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If

            ' Only mode 3 keeps a fixed add-row at the top. AddArticle checks this value to know
            ' whether it must enable the add-row briefly.
            If m_mode = 3 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If

            ' Two header lines give room for the captions built with vbCrLf, such as Rabat over
            ' (%).
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' DELETE renders as a button. Pressing Enter on it in grdStavke_KeyDown flags the row
            ' as DELETED.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line and let rows grow freely, so long
            ' descriptions wrap instead of being cut.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' Suggest with Contains matches anywhere in the text. Typing "ab" offers any value
            ' containing "ab", not only values starting with it.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = AutoSuggestFilterMode.Contains

            'number of Space btw rows
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Turning off OS themes lets the colours from GridSettingsColumns and the red DELETE
            ' text show instead of the system theme.
            grdStavke.UseOsThemes = DefaultableBoolean.False


        Catch ex As Exception
            ' Errors are only shown to the user. Setup stops at the failing line and nothing is
            ' rethrown.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the article list raises ArticleChosed, with the article id and quantity. The
    ''' article is loaded for the document's warehouse, so warehouse-dependent data matches the
    ''' document.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try

            Dim X As FIN_Artical = New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)

            ' Commits any half-edited row first, so the pending edit is not mixed into the row
            ' added next.
            grdStavke.PerformAction(UltraGridAction.CommitRow)

            ' VB evaluates this as (AllowAddNew = FixedAddRowOnTop) = False. Outside mode 3, where
            ' the add-row is off, AddNew needs it on, so it is enabled, used and set back to No.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop = False Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew(), X, False, dCount)
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew(), X, False, dCount)
            End If


            ' Marks the new row as a user change so UpdateData pushes it into the data source.
            ' Recalculate_Document_Data then sees the added quantity and total.
            grdStavke.Rows.AddRowModifiedByUser = True

            grdStavke.UpdateData()
            Recalculate_Document_Data()

            grdStavke.Focus()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "Form KEY Down Mathods"

    ''' <summary>
    ''' Opens the details of the user who created the document, taken from
    ''' m_DODUMENT.USR_ID_CREATED.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            DRATATO.mod_Functions.ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Form shortcuts: Escape closes the form and F3 opens the article list. F6 calls edit only in
    ''' mode 2, while F9 and F5 save in every mode except 2. Any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub
#End Region


    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown

        ' Nothing happens without both an active row and an active cell, since every branch reads
        ' the active cell's column key.
        If Not Me.grdStavke.ActiveRow Is Nothing Then
            If grdStavke.ActiveCell Is Nothing Then Exit Sub

            ' In OPIS every key except Tab is left to the cell editor, so arrows and Enter work
            ' inside the multi-line text.
            If grdStavke.ActiveCell.Column.Key = "OPIS" Then
                If e.KeyCode <> Keys.Tab Then
                    e.Handled = False
                    Exit Sub
                End If

            End If
            If e.KeyCode = Keys.Enter Then

                e.Handled = True

                ' Deletion is a flag: DELETED is set to True and the row stays in the grid, then
                ' totals are recalculated to drop it.
                If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                    grdStavke.ActiveRow.Cells("DELETED").Value = True
                    Recalculate_Document_Data()
                    grdStavke.Focus()
                ElseIf (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                    grdStavke.Focus()
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    grdStavke.PerformAction(UltraGridAction.SelectAll, False, False)
                Else

                    ' An add-row is committed before moving on, so its data is kept. Both paths
                    ' then call EnterEditModeOnAddRow to continue entry on the add-row.
                    If Not Me.grdStavke.ActiveRow Is Nothing AndAlso Me.grdStavke.ActiveRow.IsAddRow = True Then
                        grdStavke.PerformAction(UltraGridAction.CommitRow)
                        grdStavke.PerformAction(UltraGridAction.SelectAll)
                        EnterEditModeOnAddRow()
                    Else
                        EnterEditModeOnAddRow()
                    End If
                End If

            ElseIf e.KeyCode = Keys.Down Then

                ' In NAZIV and CODE the arrow keys stay unhandled, so the auto-suggest list can
                ' use them.
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    ' Elsewhere Down commits the current row instead of moving the grid's own row,
                    ' and Up goes to the previous row.
                    grdStavke.PerformAction(UltraGridAction.CommitRow)
                    grdStavke.PerformAction(UltraGridAction.SelectAll)
                End If
            ElseIf e.KeyCode = Keys.Up Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.PrevRow)
                    grdStavke.PerformAction(UltraGridAction.SelectAll)
                End If
            ElseIf e.KeyCode = Keys.Right Then
                ' Left and Right move a whole cell at a time, and SelectAll selects the content of
                ' the cell just entered.
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.NextCell)
                grdStavke.PerformAction(UltraGridAction.SelectAll)
            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.PrevCell)
                grdStavke.PerformAction(UltraGridAction.SelectAll)
            ElseIf e.KeyCode = Keys.Tab Then
                ' In mode 2 Tab keeps the grid's default behaviour.
                If m_mode = 2 Then Exit Sub

                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.NextCell)
                grdStavke.PerformAction(UltraGridAction.SelectAll)
                Dim active_cell As UltraGridCell
                active_cell = grdStavke.ActiveCell
                ' After the first move, cells that did not enter edit mode are skipped until one
                ' does or NextCell returns False at the end. For instance, in mode 1 without
                ' RM_ALLOW_EDIT, QUANTITY and RABAT are NoEdit, so Tab passes over them.
                While Not active_cell Is Nothing AndAlso Not active_cell.IsInEditMode
                    If grdStavke.PerformAction(UltraGridAction.NextCell) = False Then Exit While
                    grdStavke.PerformAction(UltraGridAction.SelectAll)
                    active_cell = grdStavke.ActiveCell
                End While
            End If
        End If
    End Sub

End Class

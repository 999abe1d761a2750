' Sets up the inventory item grid (grdItems) for the form's current m_mode, routes keystrokes at
' form and grid level, and writes the document held in m_DODUMENT. SetDataGridAppearence_STAVKE
' reads m_mode and My.Settings.RM_ALLOW_EDIT to choose which columns can be edited and whether the
' DELETE button column shows. It indexes columns by key, so it only works once the grid has been
' bound to data that has those columns. The key handlers and btnSave_Click share m_mode: view mode
' (PREGLED) allows editing to start, while the other modes allow saving. A successful save sets
' ISChanged and then refreshes or reloads prices.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Enums
Imports System.Drawing.Color
Imports DRATATO.mod_User
Imports System.Windows.Forms

Partial Public Class frm_RM_INVENTURA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid's sums, captions, widths, formats and per-mode edit rules from scratch
    ''' each time it is called. Any exception stops the setup at that point and leaves the settings
    ''' applied so far in place.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            'GRID SETTINGS BY TELRAVO
            mod_GUI.GridSettingsColors(Me.grdItems, True)
            ' Two header lines leave room for the captions that are split with vbCrLf further
            ' down.
            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.grdItems.DisplayLayout.Bands(0).GroupHeadersVisible = False
            Me.grdItems.DisplayLayout.GroupByBox.Hidden = True
            ' The group-by box is hidden, so the OutlookGroupBy view style is not exposed to the
            ' user.
            Me.grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy

            Me.grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            Me.grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            ' True only in view mode (PREGLED). It is passed into the column setup for NAZIV and
            ' IZNOS_NC.
            Dim HIDE_COLUMNS As Boolean
            If m_mode = enumMODE.PREGLED Then
                HIDE_COLUMNS = True
            Else
                HIDE_COLUMNS = False
            End If

            Me.grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            Me.grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            ' Clearing first lets the method run again after a rebind without adding a second sum
            ' for the same column.
            Me.grdItems.DisplayLayout.Bands(0).Summaries.Clear()

            Dim s As String

            s = "IZNOS_VPC"
            ' The sum is added only when the bound data has the column, so a data source without
            ' IZNOS_VPC simply gets no footer for it. `And` evaluates both checks.
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(s) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(s) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(s, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns(s), SummaryPosition.UseSummaryPositionColumn)
                ' The leading space is part of the output, so a total of 1234.5 shows as "
                ' 1,234.50", with separators taken from the current culture.
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            s = "IZNOS_MPC"
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(s) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(s) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(s, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns(s), SummaryPosition.UseSummaryPositionColumn)
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' Footer sums are also kept for both quantity columns, so the recorded total and the
            ' counted total can be compared at the bottom of the grid.
            s = "QUANTITY_STVARNO"
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(s) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(s) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(s, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns(s), SummaryPosition.UseSummaryPositionColumn)
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            s = "QUANTITY_KNJIGOVOTSTVO"
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(s) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(s) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(s, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns(s), SummaryPosition.UseSummaryPositionColumn)
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(s).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' The counted quantity is the cell the user fills in, so it is drawn yellow and bold.
            ' Unlike the sums above, this line assumes the column exists.
            Me.grdItems.DisplayLayout.Bands(0).Columns("QUANTITY_STVARNO").CellAppearance.BackColor = System.Drawing.Color.Yellow
            Me.grdItems.DisplayLayout.Bands(0).Columns("QUANTITY_STVARNO").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            mod_GUI.GridSettingsColumns(Me.grdItems, "CODE", "Šifra", 80, 0, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdItems, "NAZIV", "Artikal", 200, 1, HAlign.Left, Nothing, HIDE_COLUMNS, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "ART_BAR_KOD", "Barkod", 80, 2, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdItems, "JED_MJERE", "Jed.", 40, 3, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdItems, "TAX_NAME", "Tarifa", 40, 4, HAlign.Left, Nothing)
            ' "#,##0.00##" shows between two and four decimals. For example, 2.5 shows as 2.50 and
            ' 1.23456 shows as 1.2346.
            mod_GUI.GridSettingsColumns(Me.grdItems, "QUANTITY_KNJIGOVOTSTVO", "Kol. zadužena", 70, 5, HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(Me.grdItems, "QUANTITY_STVARNO", "Kol. zatečena", 70, 6, HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(Me.grdItems, "RAZLIKA", "Razlika", 70, 7, HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "OPIS", "Napomena", 100, 10, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdItems, "ART_NC", "NC", 80, 11, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            ' vbCrLf splits the caption over the two header lines set at the top of the method.
            mod_GUI.GridSettingsColumns(Me.grdItems, "PRICE_VPC", "VP" & vbCrLf & "cijena", 80, 12, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "PRICE_MPC", "MP" & vbCrLf & "cijena", 80, 13, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "IZNOS_NC", "NC" & vbCrLf & "iznos", 80, 14, HAlign.Right, "#,##0.00", False, HIDE_COLUMNS, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "IZNOS_VPC", "VP" & vbCrLf & "iznos", 80, 15, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "IZNOS_MPC", "MP" & vbCrLf & "iznos", 80, 16, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)

            ' DELETE gets its width and position here. Whether it is visible and how it looks are
            ' set below, according to the mode.
            mod_GUI.GridSettingsColumns(Me.grdItems, "DELETE", " ", 40, 19, HAlign.Center, Nothing)

            ' In view mode only the DELETE column is hidden. Cell activation is left as the column
            ' setup produced it.
            If m_mode = enumMODE.PREGLED Then
                If Me.grdItems.DisplayLayout.Bands(0).Columns.Exists("DELETE") Then Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = enumMODE.NOVI_UNOS Or m_mode = enumMODE.IZMJENA And My.Settings.RM_ALLOW_EDIT Then 'PRESENTATION FOR ADD MODE
                Me.grdItems.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
                Me.grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single
                Me.grdItems.DisplayLayout.Override.SelectTypeCell = SelectType.Single
                Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                Me.grdItems.DisplayLayout.Bands(0).Columns("QUANTITY_STVARNO").CellActivation = Activation.AllowEdit
                Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = enumMODE.IZMJENA And Not My.Settings.RM_ALLOW_EDIT Then
                Me.grdItems.DisplayLayout.Bands(0).Columns("QUANTITY_STVARNO").CellActivation = Activation.Disabled
                Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If

            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' DELETE cells are drawn as red, bold, underlined buttons captioned "Izbriši".
            Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").Style = UltraWinGrid.ColumnStyle.Button
            Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = System.Drawing.Color.Red
            Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            Me.grdItems.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center

            ' OPIS is multi-line with free row sizing, so a long note makes its row taller instead
            ' of being cut off.
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True

            Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns


            Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' Typing in NAZIV or CODE suggests entries whose text contains what was typed
            ' anywhere, not only at the start.
            Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 0
            Me.grdItems.DisplayLayout.Override.RowSpacingAfter = 1
            ' OS theming is switched off so that the colours and fonts set here and in
            ' GridSettingsColors are the ones drawn.
            Me.grdItems.UseOsThemes = DefaultableBoolean.False
        Catch ex As Exception
            ' Only the exception message is shown. The grid keeps whatever partial layout was
            ' reached.
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblUserCreated_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Shows the details of the user recorded as the creator of the loaded document.
            mod_Functions.ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Escape closes the form and F3 opens the article list. F6 starts editing only from view mode,
    ''' and F9 saves only outside view mode. Any other key goes to ShowPrecaci. The button handlers
    ''' are called directly with Nothing for both arguments.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If Not m_mode = enumMODE.PREGLED Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode = enumMODE.PREGLED Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub
    
    ''' <summary>
    ''' Replaces the grid's default keyboard movement so that each move between cells also leaves
    ''' edit mode. Nothing happens without an active row and cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If Me.grdItems.ActiveRow Is Nothing Then Exit Sub
        If Me.grdItems.ActiveCell Is Nothing Then Exit Sub
        ' In the note column, every key except Tab, Up and Down is left to the cell editor. For
        ' example, Enter and the left and right arrows act inside the multi-line text instead of
        ' moving to another cell.
        If Me.grdItems.ActiveCell.Column.Key = "OPIS" Then
            If e.KeyCode <> Windows.Forms.Keys.Tab And e.KeyCode <> Windows.Forms.Keys.Up And e.KeyCode <> Windows.Forms.Keys.Down Then
                e.Handled = False
                Exit Sub
            End If
        End If
        ' Enter moves to the cell below in the same column and then ends editing. This allows
        ' quantities to be entered row after row.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.grdItems.PerformAction(UltraGridAction.BelowCell)
            Me.grdItems.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            ' In NAZIV and CODE the arrow keys stay with the cell editor, where the auto-suggest
            ' set up for these columns is active.
            If Me.grdItems.ActiveCell.Column.Key = "NAZIV" Or Me.grdItems.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If

            e.Handled = True
            Me.grdItems.PerformAction(UltraGridAction.BelowCell)
            Me.grdItems.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            If Me.grdItems.ActiveCell.Column.Key = "NAZIV" Or Me.grdItems.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            Me.grdItems.PerformAction(UltraGridAction.AboveCell)
            Me.grdItems.PerformAction(UltraGridAction.ExitEditMode)

        ElseIf e.KeyCode = Windows.Forms.Keys.Right Then
            ' Left and right arrows jump a whole cell in tab order, even while text is being
            ' edited, so they cannot move the caret inside a cell.
            e.Handled = True
            Me.grdItems.PerformAction(UltraGridAction.NextCellByTab)
            Me.grdItems.PerformAction(UltraGridAction.ExitEditMode)

        ElseIf e.KeyCode = Windows.Forms.Keys.Left Then
            e.Handled = True
            Me.grdItems.PerformAction(UltraGridAction.PrevCellByTab)
            Me.grdItems.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Windows.Forms.Keys.Tab Then
            ' In view mode Tab is not handled here and keeps the grid's default behaviour.
            If m_mode = enumMODE.PREGLED Then Exit Sub
            e.Handled = True
            ' Tab moves forward and tries to start editing the new cell.
            Me.grdItems.PerformAction(UltraGridAction.NextCellByTab)
            Me.grdItems.PerformAction(UltraGridAction.EnterEditMode)

            Dim CellA As UltraGridCell
            CellA = Me.grdItems.ActiveCell

            ' Keeps tabbing forward until a cell actually enters edit mode, which skips cells that
            ' cannot be edited. It also stops when NextCellByTab returns False at the last cell,
            ' or when no cell is active.
            Do While Not CellA Is Nothing
                If CellA.IsInEditMode Then Exit Sub
                If Not Me.grdItems.PerformAction(UltraGridAction.NextCellByTab) Then Exit Sub
                Me.grdItems.PerformAction(UltraGridAction.EnterEditMode)
                CellA = Me.grdItems.ActiveCell
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Copies the form values into m_DODUMENT and validates them. A failed validation writes
    ''' nothing. NOVI_UNOS inserts a new document, and every other mode updates the existing one.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            Me.SetData() 'Set data for Save
            If Me.ValidateFields Then
                SetData()
                If m_mode = enumMODE.NOVI_UNOS Then
                    m_DODUMENT.Insert()
                    ' ISChanged is set only after Insert or Update returns. An exception leaves it
                    ' unchanged and shows the message.
                    ISChanged = True
                    ' After a new document is inserted, the user can load purchase prices.
                    ' Answering yes runs the recalculation handler in place of RefreshData.
                    If MessageBox.Show("Želite li učitati nabavne cijene?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        btnRecalculate_PRICES_Click(Nothing, Nothing)
                    Else
                        RefreshData()
                    End If

                Else
                    m_DODUMENT.Update()
                    ISChanged = True
                    RefreshData()
                End If
            End If
        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Closes the form; Escape in frm_KeyDown does the same.
        Me.Close()
    End Sub
End Class

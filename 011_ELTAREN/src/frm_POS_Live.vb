' Runs the item-entry grid of a point-of-sale bill. Picking or typing an article name, code or bar
' code resolves a FIN_Artical and fills the row through SetRow. Edits to quantity, discount,
' package count or price recompute that row and then the whole bill through Recalculate_Bill. The
' list close-up, cell update and cell change handlers return early while IsBussy is set, so
' changes made while it is set do not trigger another lookup. When a lookup yields no article,
' focus goes back to the template add row through a deferred call to EnterEditModeOnAddRow.
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.SQL_Helper
Imports DRATATO.SQL_Helper.SQLQuery
Imports DRATATO.SQL_Helper.Table
Imports ELTAREN.mod_Global_PRODAJA
Imports DRATATO.Dialog
Imports DRATATO.DB
Imports DRATATO.LANG
Imports Barcode
Imports ELTAREN.mod_Functions_fiskalizacija
Imports ELTAREN.mod_Functions_fiskalizacija.WS_fiskal
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS
    Inherits System.Windows.Forms.Form

#Region "VARIALABLES"

#End Region

#Region "EVENTS"
    ''' <summary>
    ''' Chooses the starting cell of the bottom template add row from MP_ARTIKAL_SEARCH_INDEX: 1
    ''' picks CODE and 2 picks ART_BAR_KOD, but only if that column is shown. Any other value, or a
    ''' hidden column, falls back to NAZIV. It then enters edit mode there. Exceptions are
    ''' swallowed, so a failed refocus is silent.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If
            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(UltraGridAction.BelowCell, False, False)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub grdStavke_AfterBandHiddenChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterBandHiddenChangedEventArgs) Handles grdStavke.AfterBandHiddenChanged
    End Sub
    ''' <summary>
    ''' Any grid data error clears the offending cell to an empty string. Cancelling the event stops
    ''' the grid's own error handling, so no message is shown.
    ''' </summary>
    Private Sub grdStavke_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs when a value-list dropdown closes. It turns the selected BASE_IMPUT item into an
    ''' article and fills the row with quantity 1. When FIN_SHOW_SKLADISTE_STANJE_ON_INSERT is set,
    ''' the article is loaded with stock for the G_MP_SKLADISTE warehouse.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Exit Sub
        Dim row As UltraGridRow = e.Cell.Row
        Dim index As Integer
        Dim art As FIN_Artical = Nothing
        Dim element As BASE_IMPUT
        ' The selected index is captured once and passed with the cell text to GetValue to fetch
        ' the chosen item.
        Dim column_value As Integer = e.Cell.Column.ValueList.SelectedItemIndex
        With e.Cell.Column.ValueList
            If .SelectedItemIndex > -1 Then
                element = CType(.GetValue(e.Cell.Text, column_value), BASE_IMPUT)
                If element Is Nothing Then Exit Sub
                index = CInt(element.ID)
                ' For an Integer, comparing with Nothing means comparing with 0. An item with ID 0
                ' leaves art as Nothing, and SetRow still runs below with no article.
                If index <> Nothing Then
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        art = New FIN_Artical(index, G_MP_SKLADISTE.ID)
                    Else
                        art = New FIN_Artical(index)
                    End If

                End If
            ' The typed text matched no list entry, so it is kept as the OPIS value and no article
            ' is set.
            ElseIf .SelectedItemIndex = -1 Then
                row.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
        End With

        ' Fills the row from the article (or Nothing) with quantity 1, then recomputes the bill
        ' totals and returns focus to the grid.
        SetRow(row, art, False, 1, False, False, -1)
        Recalculate_Bill()
        grdStavke.Focus()
    End Sub
    ''' <summary>
    ''' Central reaction to a committed cell edit. Each edited column calls SetRow with a different
    ''' flag set True, so SetRow knows which value changed. Article columns go through a lookup
    ''' instead, and every numeric branch ends with a bill recalculation.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub
            ' Blank numeric cells are turned into 0 first, so the later branches and SetRow never
            ' see an empty value in these columns.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or _
        e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Then
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        If e.Cell.Column.Key = "QUANTITY" Then
                            ' Math.Abs applies the limit to negative quantities too. With
                            ' FIN_MAX_COUNT 1000, entering -1500 shows the warning and resets the
                            ' quantity to 1.
                            If Math.Abs(e.Cell.Value) > G_Postavke_DB.FIN_MAX_COUNT Then
                                MessageBox.Show("Nedozvoljena količina!" & vbNewLine & _
                                                   "Količina je postavljena na 1", "Info", MessageBoxButtons.OK)
                                e.Cell.Value = 1
                            End If
                        End If
                        ' SetRow gets Nothing as the article and no changed-value flag set. The
                        ' bill is still recalculated when the row has no ARTIKAL_ID, such as a
                        ' free-text row.
                        SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                    End If
                    Recalculate_Bill()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                ' Rows without an article ID skip SetRow, but the bill total is still recomputed.
                ' The MPC_RABAT and MPC branches below do the same.
                If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                    SetRow(e.Cell.Row, Nothing, False, 1, False, True, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                    SetRow(e.Cell.Row, Nothing, True, 1, False, False, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "MPC" Then
                If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                    SetRow(e.Cell.Row, Nothing, False, 1, True, False, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim row As UltraGridRow = e.Cell.Row
                Dim index As Integer
                Dim art As FIN_Artical = Nothing
                ' Without a value list, CODE text is passed to GetArtical as the code and
                ' ART_BAR_KOD text as the bar code. NAZIV is not looked up here, because
                ' CellChange already sent it to the article list, so art stays Nothing for it.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim choosed_text As String = CType(e.Cell.Value, String)
                    Dim quantity As Double = 1
                    If e.Cell.Column.Key = "CODE" Then
                        art = GetArtical(0, choosed_text, "", m_Bill.SKLADISTE_ID, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        art = GetArtical(0, "", choosed_text, m_Bill.SKLADISTE_ID, False, quantity)
                    End If
                    If Not art Is Nothing Then
                        ' Articles flagged ART_ASK_QUANTITY open a numeric dialog before the row
                        ' is filled. It allows 3 decimals when FIN_COUNT_THREE_DEC_PLACES is set,
                        ' otherwise 2. Scale reading is enabled only when both a scale type and
                        ' its COM port are configured.
                        If art.ART_ASK_QUANTITY Then
                            Dim decimals As Integer = 2
                            Dim with_viage As Boolean = False
                            If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then decimals = 3
                            If G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE <> Nothing And G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM <> Nothing Then with_viage = True
                            Dim helper As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", quantity, True, decimals, with_viage)
                            If helper.ShowDialog = Windows.Forms.DialogResult.OK Then
                                quantity = helper.CHOSED_VALUE
                                SetRow(row, art, False, quantity, False, False, -1)
                            Else
                                ' The dialog is disposed here because Exit Sub skips the Dispose
                                ' after the If block. Cancelling leaves the row unfilled and the
                                ' bill unrecalculated.
                                helper.Dispose()
                                Exit Sub
                            End If
                            helper.Dispose()
                        Else
                            SetRow(row, art, False, quantity, False, False, -1)
                        End If
                    Else
                        ' No article was found, so the pending template-row input is discarded.
                        ' For a bar code, the article list is opened with the typed text so the
                        ' user can pick manually.
                        grdStavke.PerformAction(UltraGridAction.CancelRowEdit, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, choosed_text, 4)
                        End If
                    End If
                Else
                    With e.Cell.Column.ValueList
                        If .SelectedItemIndex > -1 Then
                            ' In value-list mode, the item is read through ValueListResolved's
                            ' selected index. A cell whose text matched nothing (index -1) exits
                            ' without changing the row.
                            Dim element As BASE_IMPUT = CType(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)
                            index = CInt(element.ID)
                            If index <> Nothing Then
                                If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                                    art = New FIN_Artical(index, m_Bill.SKLADISTE_ID)
                                Else
                                    art = New FIN_Artical(index)
                                End If

                            End If
                        ElseIf .SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End With
                    SetRow(row, art, False, 1, False, False, -1)
                    Recalculate_Bill()
                    e.Cell.Row.PerformAutoSize()
                End If
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()

                ' No article was resolved, so the add row is focused again. BeginInvoke runs this
                ' after the current update event has finished rather than changing the active cell
                ' during it.
                If art Is Nothing Then
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                ' OPIS is multiline with AutoSizeEdit, so the row height is refitted to the new
                ' text.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to its new place when the grid is sorted on ORDER.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fires on each keystroke while editing. In the mode without a value list, the first change in
    ''' NAZIV opens the article list with the typed text and clears the cell. CODE does the same
    ''' only when ARTICAL_SIFRA_SEARCH_INDEX is 0; otherwise CODE is resolved later in the cell
    ''' update handler through GetArtical.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim choosed_text As String = e.Cell.Text
                        ' The cell is emptied before the list opens, so the typed fragment is not
                        ' left behind as the cell's value.
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, choosed_text, 4)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim choosed_text As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, choosed_text, 4)
                    End If
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError

        Try
            ' Invalid input keeps the cell in edit mode so the user can correct it instead of
            ' losing focus.
            e.StayInEditMode = True
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' Deleting only sets the row's DELETED flag; the row stays in the grid's data. The
                ' bill is then recalculated and focus returns to the grid.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' Column setup runs whenever the grid initializes its layout, so it is reapplied after
            ' each rebind.
            SetDataGridAppearence()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "FUNCTIONS"
    ''' <summary>
    ''' Sets editability, visibility, order, formats, auto-sizing and autocomplete for every bill
    ''' column. Column keys must exist in the bound data, otherwise the first missing key throws and
    ''' the rest of the setup is skipped.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            Call mod_GUI.GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Dotted

            grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom

            ' Entry columns are editable regardless of settings. Only the discount columns depend
            ' on configuration.
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
            grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.AllowEdit

            ' Without MANUAL_RABAT_CHANGE, both discount columns are disabled. The cell update
            ' branches for RABAT and MPC_RABAT can then only run when a value is set in code.
            If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE Then
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled
            End If

            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit

            ' DELETE is shown as a centered button column, which triggers the ClickCellButton
            ' handler.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL wrap text and size the row freely. This works
            ' together with the PerformAutoSize calls in the cell update handler.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' Positions run from 0 to 14, with 4 unused. The bar code, code, description, stock,
            ' package and VAT columns take a local show setting as an argument.
            Call mod_GUI.GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 1, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, HAlign.Left, Nothing)
            Call mod_GUI.GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)

            Call mod_GUI.GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 50, 5, HAlign.Left, Nothing)
            ' The warehouse stock column is passed True only in m_mode 3 with
            ' FIN_SHOW_SKLADISTE_STANJE_ON_INSERT on.
            Call mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 40, 6, HAlign.Right, "#,##0.00", False, Me.m_mode = 3 And G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT, 0, False, False, False, False)
            ' Quantity uses format #,##0.00#, so 1.5 shows as 1.50 and 1.125 keeps its third
            ' decimal, matching the optional three-decimal entry.
            Call mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 40, 7, HAlign.Right, "#,##0.00#")
            Call mod_GUI.GridSettingsColumns(grdStavke, "PAK_NUM", "Pakiranja", 50, 8, HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 9, HAlign.Right, "#,##0.00")
            Call mod_GUI.GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 10, HAlign.Right, "#,##0.00")
            Call mod_GUI.GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- rabat", 50, 11, HAlign.Right, "#,##0.00")

            Call mod_GUI.GridSettingsColumns(grdStavke, "PDV", "PDV", 40, 12, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "Iznos", 60, 13, HAlign.Right, "#,##0.00")
            Call mod_GUI.GridSettingsColumns(grdStavke, "DELETE", "Izbriši", 30, 14, HAlign.Center, Nothing, True, True, 0, False, False, False, False)

            ' Suggestions match anywhere in the text: typing "lik" also suggests entries with
            ' "lik" in the middle.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

            ' The active cell is highlighted in yellow; OS themes are turned off just above.
            grdStavke.DisplayLayout.Override.ActiveCellAppearance.BackColor = Color.Yellow
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class

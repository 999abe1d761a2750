' Handles editing events on the item grid of the form. When a quantity, discount, price, margin or
' retail unit price cell is committed, the handler recomputes that row through SetRow and then the
' document totals through Recalculate_Document_Data. Name, code and barcode cells identify an
' article, either by direct lookup or from the column's value list, then fill the row, and put the
' grid back into editing when nothing matches. While the user types, and the value-list option is
' off, name and code cells pass the typed text to OpenArticalList. Nothing in AfterCellUpdate or
' CellChange runs while IsBussy is set.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_ODJAVA_KOMISIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The SetRow flags depend on the column: margin sets the first flag, retail unit price sets
    ''' the second, and quantity, discount and the two price columns clear both.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try

            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then

                    ' A row with no article id skips SetRow, but the document totals are still
                    ' recalculated.
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, False, 1)
                    End If

                    Recalculate_Document_Data()
                Else
                    ' Clearing a numeric cell stores 0, so the row and the totals are recomputed
                    ' with a number. Any other non-numeric text is ignored.
                    If e.Cell.Text = "" Then
                        e.Cell.Value = 0
                        SetRow(e.Cell.Row, Nothing, False, False, 1)
                        Recalculate_Document_Data()
                    End If
                End If

            ElseIf e.Cell.Column.Key = "MARZA" Then


                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, True, False, 1)
                    End If
                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then

                If IsNumeric(e.Cell.Text) Then

                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, True, 1)
                    End If

                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then

                Dim curr As UltraWinGrid.UltraGridRow = e.Cell.Row

                Dim curr_artical_id As Integer
                Dim curr_artical As FIN_Artical = Nothing

                ' There are two lookup paths. With FIN_NOT_USE_ARTICALS_VALUE_LIST set, the typed
                ' code or barcode is searched directly. Otherwise the item selected in the
                ' column's value list supplies the article id.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                    Dim curr_cell_value As String = e.Cell.Value
                    Dim curr_amount As Double = 1

                    If e.Cell.Column.Key = "CODE" Then

                        ' A NAZIV edit in this branch reaches neither GetArtical call, so
                        ' curr_artical stays Nothing for it.
                        curr_artical = GetArtical(0, curr_cell_value, "", m_DODUMENT.SKLADISTE_ID, True, 1)

                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then

                        curr_artical = GetArtical(0, "", curr_cell_value, m_DODUMENT.SKLADISTE_ID, True, curr_amount)


                    End If


                    If curr_artical IsNot Nothing Then
                        SetRow(curr, curr_artical, False, False, curr_amount)
                    Else
                        ' When no article matched, the grid re-enters edit mode. For a barcode,
                        ' the article list also opens, filtered by the scanned text.
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, curr_cell_value, 5)
                        End If
                    End If

                    Recalculate_Document_Data()

                Else

                    Dim selectedART As BASE_IMPUT
                    Dim itm As IValueList = e.Cell.Column.ValueList
                    ' With no selected item the handler returns at once, so the row and the totals
                    ' are left unchanged.
                    If itm.SelectedItemIndex > -1 Then
                        selectedART = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        curr_artical_id = selectedART.ID
                        ' An id of 0 compares equal to Nothing, so no article is built and SetRow
                        ' receives Nothing.
                        If curr_artical_id <> Nothing Then curr_artical = New FIN_Artical(curr_artical_id, m_DODUMENT.SKLADISTE_ID)
                    ElseIf itm.SelectedItemIndex = -1 Then
                        Return
                    End If

                    itm = Nothing

                    SetRow(curr, curr_artical, False, False, 1)
                    Recalculate_Document_Data()
                    e.Cell.Row.PerformAutoSize()

                End If

                If curr_artical Is Nothing Then
                    ' BeginInvoke runs EnterEditModeOnAddRow only after the current
                    ' AfterCellUpdate handling has finished.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' The edited row is moved to its place under the grid's current sort.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CellChange fires on each edit while the cell is in edit mode. The typed text is captured and
    ''' the cell is cleared, then the article list opens with that text: mode 2 for name, mode 1 for
    ''' code. Code is only handled when ARTICAL_SIFRA_SEARCH_INDEX is 0.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                If IsBussy Then Exit Sub

                If e.Cell.Column.Key = "NAZIV" Then

                    'od cell change
                    If e.Cell.IsInEditMode Then

                        Dim s As String = e.Cell.Text

                        e.Cell.Value = ""
                        OpenArticalList(True, 2, s, 5)

                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then

                    'od cell change
                    If e.Cell.IsInEditMode Then

                        Dim s As String = e.Cell.Text

                        e.Cell.Value = ""
                        OpenArticalList(True, 1, s, 5)

                    End If
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Input that fails conversion keeps the cell in edit mode, so the user can correct the
            ' value instead of losing the edit.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' The delete button only flags the row as DELETED and leaves it in the grid. The
                ' totals are then recalculated, and UpdateData commits pending grid edits.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.Focus()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then

                    ' The detail view uses the active row's article id and the document's
                    ' warehouse.
                    Dim curr_artical_id As Integer = mod_Global.GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")

                    ShowArticalDetail(curr_artical_id, m_DODUMENT.SKLADISTE_ID)

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' The item grid appearance is reapplied every time the grid's layout is initialized.
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

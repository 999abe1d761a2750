' Handles the cell events of the order item grid grdStavke. An edited numeric column has its blank
' value replaced with 0. It is then passed to SetRow with a Boolean flag chosen by the column, and
' Recalculate runs afterwards. Edits to the article columns look up an article, either by typed
' search text or from the column's value list, and fill the row from it. The update and list
' close-up handlers return early while IsBussy is set. The change handler does the same when
' FIN_NOT_USE_ARTICALS_VALUE_LIST is on.
Imports DRATATO

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once a cell's new value is committed, and routes work by the column key.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Or e.Cell.Column.Key = "PRICE" Then
                ' Blank numeric input is replaced with 0 before the column branches below run.
                If e.Cell.Text = "" Then e.Cell.Value = 0
            End If

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Then

                If IsNumeric(e.Cell.Text) Then
                    ' SetRow runs only for rows that hold an article, but Recalculate runs either
                    ' way.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        ' QUANTITY and RABAT pass quantity argument 1 with all four Boolean flags
                        ' False. Each price column below sets one flag: MPC_RABAT the first, PRICE
                        ' the second, MPC the third and VPC_VALUTA the fourth.
                        SetRow(e.Cell.Row, Nothing, 1, False, False, False, False, "", -200)
                    End If
                    Recalculate()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    ' With empty text, the quantity argument is 0 and ARTIKAL_ID is not checked.
                    SetRow(e.Cell.Row, Nothing, 0, False, False, False, False, "", -200)
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "PRICE" Then

                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, 1, False, True, False, False, "", -200)
                    End If
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "VPC_VALUTA" Then

                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, 1, False, False, False, True, "", -200)
                    End If
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "MPC" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, 1, False, False, True, False, "", -200)
                    End If
                    Recalculate()
                End If
            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, 1, True, False, False, False, "", -200)
                    End If
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim ArticalID As Integer
                Dim artical As FIN_Artical = Nothing
                Dim Kolicina As Double = 1

                ' When this setting is on, the typed text is a search key. Otherwise the article
                ' comes from the column's value list.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                    Dim SearhString As String = CType(e.Cell.Value, String)
                    If e.Cell.Column.Key = "CODE" Then
                        ' CODE searches by the second argument and ART_BAR_KOD by the third. A
                        ' NAZIV edit runs neither lookup, so artical stays Nothing here.
                        artical = GetArtical(0, SearhString, "", 0, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        artical = GetArtical(0, "", SearhString, 0, False, Kolicina)
                    End If

                    If Not artical Is Nothing Then
                        SetRow(row, artical, Kolicina, False, False, False, False, "", -200)
                    Else
                        ' With no match, edit mode ends without cancelling the text. For a
                        ' barcode, the article list then opens with the scanned text as its
                        ' search.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, SearhString, 4)
                        End If
                    End If

                    Recalculate()
                    e.Cell.Row.PerformAutoSize()
                Else
                    Dim val As BASE_IMPUT
                    With e.Cell.Column.ValueList
                        If .SelectedItemIndex > -1 Then
                            ' The item is read at the resolved list's selected index. An ID of 0
                            ' leaves artical as Nothing, and SetRow is still called with it.
                            val = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                            ArticalID = val.ID
                            If ArticalID <> 0 Then
                                artical = New FIN_Artical(ArticalID)
                            End If
                        ' With nothing selected, the handler returns before SetRow, Recalculate
                        ' and the edit-mode call below.
                        ElseIf .SelectedItemIndex = -1 Then
                            'AKO NIJE IZABRAN NITIJEDAN ITEM IZ LISTE
                            Exit Sub
                        End If
                    End With

                    SetRow(row, artical, Kolicina, False, False, False, False, "", -200)
                    Recalculate()
                    e.Cell.Row.PerformAutoSize()
                End If

                If artical Is Nothing Then
                    ' BeginInvoke queues EnterEditModeOnAddRow, so it runs after this handler and
                    ' the grid's own update handling have finished.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' After an ORDER edit, the row moves to its place in the current sort.
                e.Cell.Row.RefreshSortPosition()

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fires on each change while a cell is being edited, before the value is committed.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    ' Text typed into NAZIV is taken as a search. The cell is cleared and the
                    ' article list opens with mode argument 2, or with 1 for CODE below.
                    If e.Cell.IsInEditMode Then
                        Dim VendorCode As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, VendorCode, 4)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim ArticalCode As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, ArticalCode, 4)
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Input that does not convert keeps the cell in edit mode instead of leaving it.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        ' A pick from a drop-down list is committed at once, so AfterCellUpdate sets the row.
        If IsBussy Then Exit Sub
        ' Edit mode ends only when the list exists and an item is selected. Closing the list
        ' without a pick leaves the cell in edit mode.
        If e.Cell.ValueListResolved IsNot Nothing AndAlso e.Cell.ValueListResolved.SelectedItemIndex > -1 Then grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
    End Sub

    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            ' The bad value is cleared (AfterCellUpdate turns it into 0) and the grid's own dialog is cancelled.
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' Deleting only marks DELETED, so the row stays in the grid's data.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate()
                grdStavke.Focus()

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    ' The ID is read from the active row, not from e.Cell.Row.
                    Dim ArticalID As Integer = CInt(GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"))
                    ShowArticalDetail(ArticalID, 0)
                End If

            ElseIf e.Cell.Column.Key = "StatusIco" Then
                ' The status icon button reuses the double-click handler, passing Nothing for both
                ' arguments.
                grdStavke_DoubleClick(Nothing, Nothing)

            End If
        Catch
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' InitializeLayout fires when the grid lays out its bands, such as after a data source
            ' is bound, so the appearance is reapplied each time.
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

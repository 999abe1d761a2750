' Handles editing in the grdStavke line-item grid: edits to quantity, price, margin, package and
' total cells feed SetRow for the edited row and then Recalculate_Document_Data for the document.
' Edits to the name, code or barcode cells resolve an article, either by text lookup through
' GetArtical and OpenArticalList or by the column's value list, depending on
' G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST. CellChange reacts while the user is still
' typing, and AfterCellUpdate reacts once the value is committed. Both honour IsBussy.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

#Region "grdStavke Events"

    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            ' While IsBussy is set, the handler does nothing, so values written to cells during
            ' that time cause no SetRow or recalculation.
            If IsBussy = True Then Exit Sub

            If e.Cell.IsFilterRowCell Then
                Exit Sub
            End If


            ' For these four columns SetRow gets no flags; each column below instead sets a
            ' different positional flag, so SetRow can tell which value the user typed.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) = True Then

                    ' Not binds looser than Is, so this reads "value is neither Nothing nor
                    ' DBNull". Rows without an article skip SetRow, but document totals are still
                    ' recalculated.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row)
                    End If

                    Call Recalculate_Document_Data()

                ElseIf e.Cell.Text = "" Then
                    ' A cleared cell becomes 0 and SetRow runs without the article check used in
                    ' the numeric branch.
                    e.Cell.Value = 0
                    Call SetRow(e.Cell.Row)
                    Call Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "MARZA" Then
                If IsNumeric(e.Cell.Text) = True Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row, Nothing, True)
                    End If

                    Call Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) = True Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row, Nothing, False, True)
                    End If
                    Call Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI_MPC" Then
                If IsNumeric(e.Cell.Text) = True Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row, Nothing, False, False, True)
                    End If
                    Call Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                If IsNumeric(e.Cell.Text) = True Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row, Nothing, False, False, False, True)
                    End If

                    Call Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "PAK_PRICE" Then
                If IsNumeric(e.Cell.Text) = True Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row, Nothing, False, False, False, False, True)
                    End If

                    Call Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "TOTAL" Then
                If IsNumeric(e.Cell.Text) = True Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Call SetRow(e.Cell.Row, Nothing, False, False, False, False, False, True)
                    End If

                    Call Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then ' ARTICAL QUERY
                Dim ROW As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim ARTICAL_ID As Integer

                Dim MyArtical As FIN_Artical = Nothing
                ' In this mode the typed text is looked up directly. With a value list, the
                ' selected list item supplies the article ID instead.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then ' ARTICAL QUERY

                    Dim MyText As String
                    MyText = e.Cell.Value

                    ' A CODE lookup passes a literal 1 as quantity, so MyQuantity stays 1 there.
                    ' The barcode lookup receives MyQuantity, and SetRow then gets that same
                    ' variable.
                    Dim MyQuantity As Double = 1

                    If e.Cell.Column.Key = "CODE" Then
                        MyArtical = GetArtical(0, MyText, "", 0, True, 1)

                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then

                        MyArtical = GetArtical(0, "", MyText, 0, True, MyQuantity)

                    End If


                    ' A NAZIV edit in this mode never sets MyArtical, so it always takes the
                    ' not-found branch.
                    If MyArtical IsNot Nothing Then
                        Call SetRow(ROW, MyArtical, , , , , , , MyQuantity)
                        Call Recalculate_Document_Data()
                    Else
                        ' If no article is found, grid action 21 runs. Only a failed barcode then
                        ' opens the article list, seeded with the scanned text.
                        Call Me.grdStavke.PerformAction(CType(21, Infragistics.Win.UltraWinGrid.UltraGridAction), False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            Dim KEY_ASCII As Integer = 5
                            ' OpenArticalList gets a different second argument per column: 1 for
                            ' CODE, 2 for NAZIV, and 3 for barcode.
                            Call OpenArticalList(True, 3, MyText, KEY_ASCII)
                        End If
                    End If
                    e.Cell.Row.PerformAutoSize()

                Else ' ValueList
                    ' ARTICAL BASE
                    Dim Row_Imput As Global.DRATATO.BASE_IMPUT

                    With e.Cell.Column.ValueList
                        ' With no list selection (index -1) the handler leaves before SetRow, so
                        ' the row is left untouched.
                        If .SelectedItemIndex > -1 Then
                            Row_Imput = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                            ARTICAL_ID = Row_Imput.ID
                            ' An item with ID 0 leaves MyArtical as Nothing, so SetRow is still
                            ' called but with no article.
                            If ARTICAL_ID <> 0 Then
                                MyArtical = New FIN_Artical(ARTICAL_ID)
                            End If
                        ElseIf .SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End With
                    Call SetRow(ROW, MyArtical)
                    Call Recalculate_Document_Data()
                    e.Cell.Row.PerformAutoSize()

                    If MyArtical Is Nothing Then
                        ' BeginInvoke defers EnterEditModeOnAddRow until the current grid event
                        ' has finished, instead of changing edit mode inside it.
                        Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                    End If

                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Editing ORDER moves the row to its new place under the current sort.
                e.Cell.Row.RefreshSortPosition()

            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CellChange fires on each keystroke. It only acts in text-lookup mode, handing the typed text
    ''' to the article list.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange ' ValueList
        Try
            If e.Cell.IsFilterRowCell Then
                Exit Sub
            End If

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                If IsBussy = True Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then

                    If e.Cell.IsInEditMode Then
                        Dim strNAZIV As String = e.Cell.Text

                        ' The typed text is saved first and the cell is then cleared, so the text
                        ' only reaches the search list and not the cell.
                        e.Cell.Value = ""

                        Dim KEY_ASCII As Integer = 5
                        Call OpenArticalList(True, 2, strNAZIV, KEY_ASCII)
                    End If

                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim strCODE As String = e.Cell.Text
                        e.Cell.Value = ""

                        Dim KEY_ASCII As Integer = 5
                        Call OpenArticalList(True, 1, strCODE, KEY_ASCII)

                    End If
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError

        Try
            ' A value the cell cannot accept keeps the cell in edit mode so the user can correct
            ' it.
            e.StayInEditMode = True
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try

            If e.Cell.Column.Key = "DELETE" Then
                ' Deletion only sets the row's DELETED flag and leaves the row in the grid.
                ' Recalculate_Document_Data then runs, and UpdateData commits pending grid edits.
                e.Cell.Row.Cells("DELETED").Value = True
                Call Recalculate_Document_Data()
                Me.grdStavke.Focus()
                Me.grdStavke.UpdateData()

            ElseIf e.Cell.Column.Key = "NAZIV" Then

                If Me.grdStavke.ActiveRow IsNot Nothing Then
                    ' The article detail uses the active row's ARTIKAL_ID together with
                    ' m_DODUMENT.SKLADISTE_ID.
                    Dim ARTICAL_ID As Integer = GetValue(Me.grdStavke.ActiveRow, "ARTIKAL_ID")
                    Call ShowArticalDetail(ARTICAL_ID, m_DODUMENT.SKLADISTE_ID)

                End If

            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub grdStavke_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStavke.AfterRowActivate

        Try
            ' The label shows the 1-based position, so Index 0 displays "Stavka: 1". Any exception
            ' here, such as having no active row, is swallowed silently.
            Me.lblStavka.Text = "Stavka: " & (Me.grdStavke.ActiveRow.Index + 1).ToString

        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' Column appearance is set up by SetDataGridAppearence_STAVKE each time the grid lays
            ' out. Errors are shown to the user rather than thrown.
            Call SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


End Class

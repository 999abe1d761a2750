' Handles edits to the item grid cells: a change in a number column recomputes the line and the
' totals, and a change in an article column looks the article up before filling the line. While
' IsBussy is set, every handler here returns without acting. FIN_NOT_USE_ARTICALS_VALUE_LIST picks
' how an article is found: from typed text through GetArtical and OpenArticalList, or from the
' column's value list. Closing a list on a chosen item leaves edit mode, which commits the value
' and leads to AfterCellUpdate.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The item grid's edit events of the purchase order (as the sales order frm_FIN_SellerOrder handles them): an
''' article chosen by name, code or barcode fills its line; quantity, discount, price or retail price edits recompute
''' the line and the totals.
''' </summary>
Partial Public Class frm_RM_PurchaseOrder

    Private Sub grdStavke_AfterCellUpdate(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub
            Dim sKey As String = e.Cell.Column.Key
            ' DBNull and Nothing both count as no article, so on an empty line a number edit
            ' recomputes only the totals.
            Dim bHasArticle As Boolean = Not IsDBNull(e.Cell.Row.Cells("ARTIKAL_ID").Value) AndAlso e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing
            Select Case sKey
                Case "QUANTITY", "RABAT", "PRICE", "MPC", "MPC_RABAT"
                    ' A cleared cell becomes 0, so an emptied quantity counts as zero.
                    If e.Cell.Text = "" Then e.Cell.Value = 0
                    If Not IsNumeric(e.Cell.Text) Then Exit Sub
                    ' The three flags tell SetRow which column was edited. For example, an MPC
                    ' edit passes False, True, False.
                    If bHasArticle Then SetRow(e.Cell.Row, Nothing, 1, sKey = "PRICE", sKey = "MPC", sKey = "MPC_RABAT")
                    Recalculate()
                Case "NAZIV", "CODE", "ART_BAR_KOD"
                    Dim artical As FIN_Artical = Nothing
                    ' Typed NAZIV text is looked up in CellChange instead, so here NAZIV leaves
                    ' artical Nothing.
                    If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                        Dim s As String = CStr(e.Cell.Value)
                        If sKey = "CODE" Then artical = GetArtical(0, s, "", 0, False, 1)
                        If sKey = "ART_BAR_KOD" Then artical = GetArtical(0, "", s, 0, False, 1)
                        If artical Is Nothing Then
                            grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                            ' Only an unknown barcode opens the article list on the typed text. An
                            ' unknown code just leaves edit mode.
                            If sKey = "ART_BAR_KOD" Then OpenArticalList(True, 3, s, 4)
                        End If
                    ElseIf e.Cell.Column.ValueList IsNot Nothing AndAlso e.Cell.ValueListResolved.SelectedItemIndex > -1 Then
                        Dim val As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        ' A list item with ID 0 fills no line.
                        If val.ID <> 0 Then artical = New FIN_Artical(val.ID)
                    Else
                        Exit Sub
                    End If
                    If artical IsNot Nothing Then SetRow(e.Cell.Row, artical, 1, False, False, False)
                    Recalculate()
                    ' BeginInvoke runs EnterEditModeOnAddRow after this event has finished, not
                    ' inside the cell update.
                    If artical Is Nothing Then grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                Case "OPIS"
                    e.Cell.Row.PerformAutoSize()
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Without the articles' value list, typing into the name or code opens the article list on that text.</summary>
    Private Sub grdStavke_CellChange(sender As Object, e As CellEventArgs) Handles grdStavke.CellChange
        Try
            If IsBussy Or Not G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Or Not e.Cell.IsInEditMode Then Exit Sub
            ' CODE opens the list only when ARTICAL_SIFRA_SEARCH_INDEX is 0. Otherwise a code is
            ' resolved on update.
            If e.Cell.Column.Key = "NAZIV" Or (e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0) Then
                Dim sText As String = e.Cell.Text
                e.Cell.Value = ""
                OpenArticalList(True, If(e.Cell.Column.Key = "NAZIV", 2, 1), sText, 4)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As CellDataErrorEventArgs) Handles grdStavke.CellDataError
        e.StayInEditMode = True
    End Sub

    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Exit Sub
        ' A selected item commits at once, without a further keystroke.
        If e.Cell.ValueListResolved IsNot Nothing AndAlso e.Cell.ValueListResolved.SelectedItemIndex > -1 Then grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
    End Sub

    ''' <summary>A value the column cannot take is cleared instead of showing the grid's error box.</summary>
    Private Sub grdStavke_Error(sender As Object, e As ErrorEventArgs) Handles grdStavke.Error
        Try
            ' If clearing throws, e.Cancel is never set and the exception is dropped.
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

End Class

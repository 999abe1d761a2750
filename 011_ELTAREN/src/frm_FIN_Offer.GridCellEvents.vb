' Handles the events of the offer's item grid, grdStavke. After an edit, AfterCellUpdate turns
' blank numeric cells into 0, finds or resolves the article or tax, calls SetRow to rebuild the
' row and then Recalculate to refresh the totals. The FIN_NOT_USE_ARTICALS_VALUE_LIST setting
' chooses how an article is found: when it is True, the typed code or bar code is looked up, or
' the article list is opened; otherwise the selected value-list item is used. The AfterCellUpdate,
' CellChange and AfterCellListCloseUp handlers return at once while IsBussy is True.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared guard for the grid handlers. While it is True, AfterCellUpdate, CellChange and
    ''' AfterCellListCloseUp return without doing anything.
    ''' </summary>
    Private IsBussy As Boolean

    ''' <summary>
    ''' Dispatches on the edited column's key. Each branch that changes prices or the article calls
    ''' SetRow for the row before Recalculate, so the totals read values that have already been
    ''' updated.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy = True Then Exit Sub 'da ne dodje do petlje

            'ako je prazno staiv da je 0
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Or e.Cell.Column.Key = "PRICE" Or e.Cell.Column.Key = "PRICE_NABAVA" Then
                ' A cleared numeric cell is stored as 0, so SetRow and Recalculate never see an
                ' empty value in these columns.
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If


            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_NABAVA" Then
                'ako upise kolicinu treba prebaciti na kolicinu pakovanja i rabat
                If IsNumeric(e.Cell.Text) Then
                    ' SetRow runs only when the row already has an article. Recalculate runs
                    ' either way, so a row with only a quantity still refreshes the totals.
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, Nothing, 1, False, False, False)
                    End If
                    Recalculate()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, Nothing, 1, False, False, False)
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "PRICE" Then
                'ako promijeni cijenu prebaci u MPC i rabat
                If IsNumeric(e.Cell.Text) Then
                    'ako je izabrao artikal onda ga setuj
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        ' PRICE, MPC and MPC_RABAT each pass True in a different one of SetRow's
                        ' last three flags. This tells SetRow which value was edited. QUANTITY,
                        ' RABAT and PRICE_NABAVA pass all three as False.
                        SetRow(e.Cell.Row, Nothing, Nothing, 1, False, True, False)
                    End If
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "MPC" Then
                'ako promijeni MPC prebaci u cijenu i rabat
                If IsNumeric(e.Cell.Text) Then
                    'ako je izabrao artikal onda ga setuj
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, Nothing, 1, False, False, True)
                    End If
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                'ako promijeni rabat prebaci u MPC i rabat
                If IsNumeric(e.Cell.Text) Then
                    'ako je izabrao artikal onda ga setuj
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, Nothing, 1, True, False, False)
                    End If
                    Recalculate()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim RowToSet As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

                'izmjena artikla
                Dim ArticalID As Integer
                Dim AddedArtical As FIN_Artical = Nothing

                ' With the setting True, the cell holds typed text. A CODE or ART_BAR_KOD value is
                ' looked up directly. A NAZIV edit reaches this point with AddedArtical still
                ' Nothing.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                    Dim SearchString As String = CStr(e.Cell.Value)
                    Dim QuantityForSearch As Double = 1
                    'trazi artikal preko sifre ili bar koda
                    If e.Cell.Column.Key = "CODE" Then
                        AddedArtical = GetArtical(0, SearchString, "", 0, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        ' Both lookups ask for a quantity of 1, and the same quantity goes on to
                        ' SetRow.
                        AddedArtical = GetArtical(0, "", SearchString, 0, False, QuantityForSearch)
                    End If

                    If AddedArtical IsNot Nothing Then
                        Call SetRow(RowToSet, AddedArtical, Nothing, QuantityForSearch, False, False, False)
                    Else
                        ' No article was found, so editing is closed. Only an unknown bar code
                        ' then opens the article list, pre-filled with the scanned text. An
                        ' unknown code closes editing and opens nothing.
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, SearchString)
                        End If
                    End If

                Else
                    'ako je dosao iz value list artikla onda njega trazi preko indexa ID-a koji je selektovan
                    With e.Cell.Column.ValueList
                        ' With a value list, the chosen item's ID gives the article. No selection
                        ' (index -1) leaves the handler before SetRow, Recalculate or the autosize
                        ' run.
                        If .SelectedItemIndex > -1 Then
                            Dim ArticalIMPORT As BASE_IMPUT
                            ArticalIMPORT = e.Cell.Column.ValueList.GetValue((e.Cell.ValueListResolved.SelectedItemIndex))
                            ArticalID = ArticalIMPORT.ID

                            ' An item with ID 0 leaves AddedArtical as Nothing. SetRow still runs
                            ' with Nothing, and the code below then re-enters edit mode on the add
                            ' row.
                            If ArticalID <> 0 Then
                                AddedArtical = New FIN_Artical(ArticalID)
                            End If

                        ElseIf .SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End With

                    Call SetRow(RowToSet, AddedArtical, Nothing, 1, False, False, False)
                End If

                'azuriram sumu
                Recalculate()

                'potrebno da se ponovo iscrta red
                e.Cell.Row.PerformAutoSize()

                If AddedArtical Is Nothing Then
                    ' BeginInvoke queues EnterEditModeOnAddRow to run after this event handler has
                    ' returned, so the edit-mode change does not happen inside the update event.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If


            ElseIf e.Cell.Column.Key = "OPIS" Then
                'ako upise opis potrebno da se ponovo iscrta red
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' An edited ORDER value moves the row to its new sorted position straight away.
                e.Cell.Row.RefreshSortPosition()

            ElseIf e.Cell.Column.Key = "PDV" Then
                'ako mijenja PDV stopu onda treba sumu sa novim PDV azurirati
                Dim RowToSet As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim TaxID As Integer
                Dim AddedTax As DRATATO.BASE_TAX = Nothing

                'ako je dosao iz value list poreza onda njega trazi preko indexa ID-a koji je selektovan
                With e.Cell.Column.ValueList
                    ' Works like the article value list: ID 0 passes Nothing to SetRow as the tax,
                    ' and index -1 exits with nothing recalculated.
                    If .SelectedItemIndex > -1 Then
                        Dim TaxIMPORT As BASE_IMPUT
                        TaxIMPORT = e.Cell.Column.ValueList.GetValue((e.Cell.ValueListResolved.SelectedItemIndex))
                        TaxID = TaxIMPORT.ID

                        If TaxID <> 0 Then
                            AddedTax = New BASE_TAX(TaxID)
                        End If

                    ElseIf .SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                End With

                Call SetRow(RowToSet, Nothing, AddedTax, 1, False, False, False)

                'azuriram sumu
                Recalculate()

                'potrebno da se ponovo iscrta red
                e.Cell.Row.PerformAutoSize()


            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each keystroke while the setting is True. The first typed text is taken from the
    ''' cell, the cell is cleared, and the article list is opened with that text. NAZIV passes 2.
    ''' CODE passes 1, but only when ARTICAL_SIFRA_SEARCH_INDEX is 0.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                If IsBussy = True Then Exit Sub 'da ne dodje do petlje

                If e.Cell.Column.Key = "NAZIV" Then

                    If e.Cell.IsInEditMode Then
                        Dim SearchString As String = CStr(e.Cell.Text)
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, SearchString)
                    End If

                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then

                    If e.Cell.IsInEditMode Then
                        Dim SearchString As String = CStr(e.Cell.Text)
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, SearchString)
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the cell in edit mode when the grid cannot accept the value, for example when a spin
    ''' control is used on an empty cell.
    ''' </summary>
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            'obrada toga da ne izbacuje gresku kad se baci numeric up - down na prazno
            e.StayInEditMode = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        ' A pick from a drop-down list is committed at once, so AfterCellUpdate sets the row.
        If IsBussy Then Exit Sub
        ' Ending edit mode as soon as an item is picked commits the value, which raises
        ' AfterCellUpdate. A close-up with nothing selected keeps the cell in edit mode.
        If e.Cell.ValueListResolved IsNot Nothing AndAlso e.Cell.ValueListResolved.SelectedItemIndex > -1 Then grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
    End Sub

    Private Sub grdStavke_Error(sender As Object, e As ErrorEventArgs) Handles grdStavke.Error
        Try
            ' The bad value is cleared (AfterCellUpdate turns it into 0) and the grid's own dialog is cancelled.
            e.DataErrorInfo.Cell.Value = ""
            ' Any exception here is swallowed, so an error while clearing the value shows no
            ' message.
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub


    Private Sub grdStavke_ClickCellButton(sender As Object, e As UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' The row is only flagged as DELETED, not removed from the grid. Recalculate is
                ' then called so the totals are refreshed.
                e.Cell.Row.Cells("DELETED").Value = True

                Recalculate()

                grdStavke.Focus() 'da se tekuci row pozicionira dole da kad postavi novi da on pozicionira sa dole

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    ' Reads the article ID of the active row, not of the clicked cell's row. The
                    ' detail view opens for the offer's warehouse, m_Offer.SKLADISTE_ID.
                    Dim ArticalIDForDetail As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    Call ShowArticalDetail(ArticalIDForDetail, m_Offer.SKLADISTE_ID)
                End If


            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles grdStavke.InitializeRow
        Try
            ' MPC is editable only when IS_USLUGA is set and MP_MPC_CHANGE_FOR_USLUGA is True. For
            ' example, IS_USLUGA True with the setting False leaves MPC disabled.
            ' IgnoreRowColActivation makes the cell's own activation take precedence over the row
            ' and column settings.
            If e.Row.Cells("IS_USLUGA").Value IsNot Nothing AndAlso e.Row.Cells("IS_USLUGA").Value IsNot DBNull.Value AndAlso (e.Row.Cells("IS_USLUGA").Value And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA) Then
                e.Row.Cells("MPC").Activation = Activation.AllowEdit
                e.Row.Cells("MPC").IgnoreRowColActivation = True
            Else
                e.Row.Cells("MPC").Activation = Activation.Disabled
                e.Row.Cells("MPC").IgnoreRowColActivation = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grdStavke_AfterRowActivate(sender As Object, e As EventArgs) Handles grdStavke.AfterRowActivate
        Try
            ' Shows a 1-based position, so the row at index 0 is labelled "Stavka: 1". With no
            ' active row the exception is swallowed and the label keeps its old text.
            lblStavka.Text = "Stavka: " & (grdStavke.ActiveRow.Index + 1).ToString
        Catch ex As Exception

        End Try
    End Sub

End Class

' Handles the item grid grdStavke of the supplier-return form: cell edits, cell buttons, column
' layout, and rows added from the article list. Edits to amount columns call SetRow on the row and
' then Recalculate_Document_Data for the document, always in that order. Edits to the name, code
' or barcode columns first resolve a FIN_Artical, either by lookup or from the column's value
' list, and pass it to SetRow. The handlers share the IsBussy flag, m_mode,
' m_DODUMENT.SKLADISTE_ID and G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST, which picks
' between the lookup and value-list paths. Every handler catches its own exceptions and shows the
' message instead of letting them reach the grid.
Imports DRATATO
Imports DRATATO.Mod_Main

Partial Public Class frm_RM_POVRAT_DOBAVLJACU
    Inherits System.Windows.Forms.Form


#Region "GRID STAVKE "
    ''' <summary>
    ''' Runs after a cell's new value is committed and branches on the column key. It returns at
    ''' once while IsBussy is True, so updates made while the form holds that flag do not run this
    ''' logic again.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy = True Then
                Exit Sub
            End If
            ' QUANTITY, RABAT, PRICE and PRICE_ZAV call SetRow with both Boolean flags False.
            ' MARZA sets the first flag and PRICE_JED_PRODAJNI sets the second, and that is the
            ' only difference between these three branches.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    ' The row is recalculated only when an article is attached (ARTIKAL_ID neither
                    ' Nothing nor DBNull), but the document totals are recalculated either way.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Me.SetRow(e.Cell.Row, Nothing, False, False, 1)
                    End If
                    Me.Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    Me.SetRow(e.Cell.Row, Nothing, False, False, 1)
                    Me.Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "MARZA" Then
                ' Unlike the amount columns, MARZA has no empty-text branch, so clearing it leaves
                ' the row and totals as they were.
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Me.SetRow(e.Cell.Row, Nothing, True, False, 1)
                    End If
                    Me.Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then

                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        Me.SetRow(e.Cell.Row, Nothing, False, True, 1)
                    End If
                    Me.Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then


                ' Keeps the edited row so it can be passed to SetRow after the article is
                ' resolved.
                Dim C_TO_UPDATE = e.Cell.Row
                Dim ID As Integer
                Dim AR As FIN_Artical = Nothing


                ' With the setting True, the typed text is a lookup key for code or barcode.
                ' Otherwise the value-list selection supplies the article ID.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                    ' For NAZIV neither lookup below runs, so AR stays Nothing and the not-found
                    ' path is taken; name search under this setting happens in
                    ' grdStavke_CellChange.
                    Dim POP As String = e.Cell.Value
                    ' Starts at 1 and is passed to the barcode lookup; whatever value it holds
                    ' afterwards becomes SetRow's last argument. For a code lookup it remains 1.
                    Dim pop1 As Double = 1

                    If e.Cell.Column.Key = "CODE" Then
                        ' GetArtical receives the code in its second argument and the barcode in
                        ' its third; the other is passed as an empty string.
                        AR = GetArtical(0, POP, "", m_DODUMENT.SKLADISTE_ID, True, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        AR = GetArtical(0, "", POP, m_DODUMENT.SKLADISTE_ID, True, pop1)
                    End If
                    If Not AR Is Nothing Then


                        Me.SetRow(C_TO_UPDATE, AR, False, False, pop1)
                        Me.Recalculate_Document_Data()

                    Else
                        ' No article matched: the row is committed as it stands. Only for a
                        ' barcode is the article list opened, seeded with the scanned text.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CommitRow, False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, POP, 5)
                        End If

                    End If
                Else
                    Dim BI As BASE_IMPUT
                    With e.Cell.Column.ValueList

                        ' An index of -1 means nothing was picked, and the handler exits without
                        ' touching the row. An item whose ID is 0 leaves AR Nothing, so SetRow
                        ' gets Nothing and edit mode is re-entered below.
                        If .SelectedItemIndex > -1 Then
                            BI = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                            ID = BI.ID
                            If ID <> 0 Then
                                AR = New FIN_Artical(ID, m_DODUMENT.SKLADISTE_ID)
                            End If
                        ElseIf .SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End With
                    Me.SetRow(C_TO_UPDATE, AR, False, False, 1)


                    Me.Recalculate_Document_Data()
                    ' Row height is recomputed after SetRow because NAZIV uses AutoFree row sizing
                    ' in the layout.
                    e.Cell.Row.PerformAutoSize()
                End If

                If AR Is Nothing Then

                    ' Queued with BeginInvoke so EnterEditModeOnAddRow runs after this event
                    ' handler has returned rather than inside it.
                    grdStavke.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If
            ElseIf e.Cell.Column.Key = "OPIS" Then
                ' OPIS is multi-line with AutoFree sizing, so the row height is refitted after
                ' each edit.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to where its new ORDER value belongs under the grid's current
                ' sorting.
                e.Cell.Row.RefreshSortPosition()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on each keystroke while a cell is being edited, and acts only when the article value
    ''' list is not used.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                If IsBussy = True Then
                    Exit Sub
                End If

                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        ' The typed text is captured before the cell is cleared, then passed to
                        ' OpenArticalList as the search string.
                        Dim POP As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, POP, 5)

                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then


                    ' Reached only when ARTICAL_SIFRA_SEARCH_INDEX is 0. With any other value the
                    ' typed code stays in the cell and is resolved by the CODE lookup in
                    ' grdStavke_CellUpdate once committed.
                    If e.Cell.IsInEditMode Then
                        Dim POP As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, POP, 5)

                    End If
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Keeps the editor open when the entered text cannot be stored in the cell, so the
            ' user can correct it instead of losing the edit.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try


            ' Deletion is a flag: DELETED is set True and the row stays in the data. Totals are
            ' then recalculated, and UpdateData commits the change to the bound source.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Me.Recalculate_Document_Data()
                Me.grdStavke.Focus()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    ' Reads ARTIKAL_ID from the grid's active row rather than from e.Cell.Row.
                    Dim AID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    ShowArticalDetail(AID, m_DODUMENT.SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout

        Try
            ' The layout work lives in the public SetDataGridAppearence_STAVKE, so the same setup
            ' can also be applied outside this event.
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Applies colours, summaries, captions and editability for band 0. Summaries are cleared and
    ''' rebuilt on each call, and one is added for TOTAL, QUANTITY or PRICE_TOT only if that column
    ''' exists. Settings after the summaries address columns by key, and a missing key throws; the
    ''' Catch then skips every later setting.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try


            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2


            grdStavke.DisplayLayout.Bands(0).Summaries.Clear()

            Dim SKey As String = "TOTAL"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(SKey) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(SKey) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(SKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(SKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' The Sum appears with grouping and two decimals in the current culture, e.g.
                ' 1234.5 shows as 1,234.50 under en-US.
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            SKey = "QUANTITY"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(SKey) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(SKey) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(SKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(SKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            SKey = "PRICE_TOT"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(SKey) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(SKey) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(SKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(SKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(SKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            ' True only in mode 2. The flag is passed to GridSettingsColumns for NAZIV, PRICE_TOT
            ' and TOTAL.
            Dim Can_See_Purchaise_Prices As Boolean
            If m_mode = 2 Then
                Can_See_Purchaise_Prices = True
            Else
                Can_See_Purchaise_Prices = False
            End If
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, Infragistics.Win.HAlign.Left, , False, G_Postavke_LOCAL.Show_SIFRA)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 100, 1, Infragistics.Win.HAlign.Left, , Can_See_Purchaise_Prices, True)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 2, Infragistics.Win.HAlign.Left, , False, G_Postavke_LOCAL.Show_OPIS)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 3, Infragistics.Win.HAlign.Left, Nothing)

            'Broj artikala na skladistu
            GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbCrLf & "na skladištu", 30, 4, Infragistics.Win.HAlign.Right, "#,##0.00", False, m_mode = 3)
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 5, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PRICE_TOT", "Prosječna jed." & vbCrLf & "nab. cijena", 80, 6, Infragistics.Win.HAlign.Right, "#,##0.00", False, Can_See_Purchaise_Prices)
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, True)
            GridSettingsColumns(grdStavke, "TOTAL", "Iznos" & vbCrLf & "nabave", 80, 12, Infragistics.Win.HAlign.Right, "#,##0.00", False, Can_See_Purchaise_Prices)
            GridSettingsColumns(grdStavke, "DELETE", " ", 40, 14, Infragistics.Win.HAlign.Center, Nothing)
            ' In mode 2 the DELETE button is hidden. In mode 3, or in mode 1 with RM_ALLOW_EDIT,
            ' quantity, both descriptions, name and code become editable and DELETE is shown. In
            ' mode 1 without it, those columns except OPIS are disabled and DELETE is hidden. Any
            ' other mode keeps the activation GridSettingsColumns gave.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then

                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

            ElseIf m_mode = 1 And Not My.Settings.RM_ALLOW_EDIT Then


                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If
            ' Only mode 3 shows a fixed add row on top; every other mode sets AllowAddNew to No,
            ' which AddArticle works around temporarily.
            If m_mode = 3 Then 'Povrat je obrazac faktura povratnice
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            End If
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' Shown as a red, bold, underlined button whose click grdStavke_ClickCellButton
            ' handles as a soft delete.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL wrap text and let rows grow, which is why the update
            ' handler calls PerformAutoSize.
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


            ' Suggestions for NAZIV and CODE match typed text anywhere in an entry, not only at
            ' its start.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
            ' The grid draws with its own appearance settings instead of the operating system
            ' theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Handles ArticleChosed from m_FRM_LIST_ARTICALS. Leaving edit mode first commits any pending
    ''' cell edit before a new row is created. The article is loaded for the document's warehouse,
    ''' and dCount goes to SetRow as the last argument, where the edit handlers pass 1.
    ''' </summary>
    Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim ar As FIN_Artical
            Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            ar = New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
            ' When adding is not already FixedAddRowOnTop, that mode is switched on only for the
            ' AddNew call and then set to No.
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                SetRow(Me.grdStavke.DisplayLayout.Bands(0).AddNew, ar, False, False, dCount)
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            Else
                SetRow(Me.grdStavke.DisplayLayout.Bands(0).AddNew, ar, False, False, dCount)
            End If
            ' Marks the add row as changed by the user; UpdateData then commits the row to the
            ' data source before the totals are recalculated.
            Me.grdStavke.Rows.AddRowModifiedByUser = True
            Me.grdStavke.UpdateData()
            Me.Recalculate_Document_Data()
            Me.grdStavke.Focus()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

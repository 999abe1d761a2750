' Handles the item grid of a service-order form and the button that turns the order into a bill.
' Grid edits reach SetRow by one of two routes, chosen by
' G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST. When it is set, typed names, codes and
' barcodes are looked up through GetArtical or the OpenArticalList search window. When it is
' clear, the article is taken from the column's value list. The list, update and change handlers
' do nothing while IsBussy is set. SetDataGridAppearence builds captions, summaries and edit
' rights from m_SKLADISTE_TIP, m_mode and m_Nalog, and the bill button reads and updates m_Nalog
' before RefreshData reloads the form.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a bill from the current order or, if one already exists, offers to open it. The
    ''' checks run in order and each one ends the click: neither sales module licensed, year closed,
    ''' or a required responsible user not yet chosen (USR_ID_ODRADIO = 0). The year and user checks
    ''' apply only on the new-bill path, so an existing bill can still be opened in a closed year.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs)
        Try
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A positive BILL_ID means the order is already billed; BILL_LABEL is only shown in
            ' the prompt, and answering No does nothing.
            If (m_Nalog.BILL_ID > 0) Then
                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ShowBillDetail(m_Nalog.BILL_ID)
                End If
            Else
                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If

                If G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL And m_Nalog.USR_ID_ODRADIO = 0 Then
                    MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                ' NewBill gets only the order. The status update and refresh run only when it
                ' returns True, so a cancelled or failed bill leaves the form as it was.
                If NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                    If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                        ' The status update has its own Try, so a failure there is reported but
                        ' RefreshData still runs and the new bill is shown.
                        Try
                            m_Nalog.UpdateStatus()
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try

                    End If
                    RefreshData()
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' On a grid data error the offending cell is reset to 0 and the grid's own error handling is
    ''' cancelled; if this itself throws, the exception is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As ErrorEventArgs)
        Try
            e.DataErrorInfo.Cell.Value = 0
            e.Cancel = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' When a dropdown closes on an item cell, loads the chosen article, refills the row through
    ''' SetRow with 1 as the third argument, then returns focus to the grid.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As CellEventArgs)
        If IsBussy Then Exit Sub

        Dim r As UltraGridRow = e.Cell.Row
        Dim artID As Integer
        Dim art As FIN_Artical = Nothing
        Dim imp As BASE_IMPUT
        Dim idx As Integer

        Dim vl As IValueList = e.Cell.Column.ValueList
        ' Index -1 means the typed text matched no list item. Only OPIS then gets the typed
        ' text committed as its value, and the row is not refilled.
        If vl.SelectedItemIndex > -1 Then
            ' The item is looked up by the cell's text, not by SelectedItemIndex. When nothing
            ' matches, Nothing comes back and the row is left untouched.
            imp = vl.GetValue(e.Cell.Text, idx)
            If imp Is Nothing Then Exit Sub
            artID = imp.ID
            ' An ID of 0 converts to False, so art stays Nothing and SetRow gets Nothing, the same
            ' argument CellUpdate passes when only quantity, discount or price change.
            If artID Then art = New FIN_Artical(artID)
        ElseIf vl.SelectedItemIndex = -1 Then

            r.Cells("OPIS").Value = e.Cell.Text
            Exit Sub
        End If
        vl = Nothing

        SetRow(r, art, 1)

        grdStavke.Focus()
    End Sub

    ''' <summary>
    ''' Reacts to committed cell values: number columns recompute the row, article columns resolve
    ''' an article and fill the row, OPIS grows the row and ORDER re-sorts it.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As CellEventArgs)
        Try
            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then

                ' Non-numeric, non-empty text is ignored. A numeric value recomputes the row only
                ' when ARTIKAL_ID holds a value, while clearing the cell writes 0 and recomputes
                ' even for a row without an article.
                If IsNumeric(e.Cell.Text) Then
                    If Not (e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing) And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then SetRow(e.Cell.Row, Nothing, 1)
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, 1)
                End If


            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim r As UltraGridRow = e.Cell.Row
                Dim artID As Integer
                Dim art As FIN_Artical = Nothing
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    ' The lookup key is the committed Value, not the edit Text. For NAZIV in this
                    ' mode neither lookup runs, so art stays Nothing and the edit-mode re-entry
                    ' below follows; names are searched from CellChange instead.
                    Dim retVal As String = e.Cell.Value
                    Dim q As Double = 1
                    If e.Cell.Column.Key = "CODE" Then
                        art = GetArtical(0, retVal, "", 0, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        ' q is passed as a variable and then handed to SetRow, so whatever it
                        ' holds after GetArtical returns becomes the third argument; the code
                        ' lookup passes a literal 1.
                        art = GetArtical(0, "", retVal, 0, False, q)
                    End If

                    If art IsNot Nothing Then
                        SetRow(r, art, q)
                    Else
                        ' Edit mode is ended first. For a barcode the search window then opens
                        ' with the unmatched text and mode 3, while an unknown code only gets the
                        ' deferred re-entry into edit mode below.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, retVal, 4)
                        End If
                    End If
                Else
                    Dim imp As BASE_IMPUT
                    Dim vl As IValueList = e.Cell.Column.ValueList
                    If vl.SelectedItemIndex > -1 Then
                        ' Here the item comes by index from ValueListResolved rather than by text.
                        ' An index of -1 exits before the row is sized or edit mode is restored.
                        imp = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        artID = imp.ID
                        If artID Then art = New FIN_Artical(artID)
                    ElseIf vl.SelectedItemIndex = -1 Then

                        Exit Sub
                    End If
                    vl = Nothing

                    SetRow(r, art, 1)
                End If

                e.Cell.Row.PerformAutoSize()
                If art Is Nothing Then
                    ' BeginInvoke posts EnterEditModeOnAddRow to the message queue, so it runs
                    ' after the grid finishes this update; it is queued only when no article was
                    ' found.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                ' Row sizing is AutoFree (set in SetDataGridAppearence), so the row can grow to
                ' fit multi-line OPIS text.
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to its place under the current sort after its ORDER value changes.
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' In search-list mode, typing into NAZIV, or into CODE when ARTICAL_SIFRA_SEARCH_INDEX is 0,
    ''' opens the article search window at once. CellChange fires while the cell is being edited, so
    ''' the first keystroke hands the typed text to OpenArticalList (mode 2 for names, 1 for codes)
    ''' and clears the cell. With any other search index, CODE is resolved on commit by CellUpdate
    ''' instead.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub

                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim retVal As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, retVal, 4)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim retVal As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, retVal, 4)
                    End If
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs)
        Try
            ' Keeps the cell in edit mode after a value fails to convert, so the typed value stays
            ' there for correction.
            e.StayInEditMode = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the grid setup whenever the grid initializes its layout, for example after a data
    ''' source is bound.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the item grid. It can run again on a built layout because each summary is added
    ''' only when its column exists and no summary with that key exists yet.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            Dim key As String
            GridSettingsColors(grdStavke, True)

            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.Default

            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed

            ' Each of the three summaries sums its column in the fixed bottom area; for example,
            ' row values 1000 and 234.5 show as 1,234.50, with separators following the current
            ' culture.
            key = "PRICE_ULAZ"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(key) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(key) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(key, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(key), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(key).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(key).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(key).Appearance.TextHAlign = HAlign.Right
            End If
            key = "TOTAL_MPC"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(key) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(key) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(key, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(key), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(key).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(key).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(key).Appearance.TextHAlign = HAlign.Right
            End If
            key = "TOTAL_VPC"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(key) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(key) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(key, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(key), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(key).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(key).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(key).Appearance.TextHAlign = HAlign.Right
            End If

            ' The fourth argument of each call is the column position. For the optional columns
            ' the ninth argument comes from a G_Postavke_LOCAL Show setting, and for NAZIV it is
            ' True.
            GridSettingsColumns(grdStavke, "USER_ASIGNED", "Djelatnik", 90, 0, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_DJELATNIK, 0, False, False, False, False)


            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 90, 1, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 90, 2, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "DESCRIPTION_ADDITIONAL", "Opis DODATNI", 90, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS_DODATNI, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 90, 4, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed." & vbNewLine & "mjere", 60, 5, HAlign.Left, Nothing)

            GridSettingsColumns(grdStavke, "PDV", "PDV", 50, 6, HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 7, HAlign.Right, "#,##0.00#")


            GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 9, HAlign.Right, "#,##0.00")

            ' m_SKLADISTE_TIP = 2 selects the MPC price columns and any other value selects the
            ' VPC ones. Both sets use positions 8, 10 and 11, with RABAT at 9 between them.
            If m_SKLADISTE_TIP = 2 Then
                GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 8, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- RABAT", 50, 10, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbNewLine & "iznos", 50, 11, HAlign.Right, "#,##0.00")
            Else
                GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 8, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "PRICE_RABAT", "VPC" & vbNewLine & "- RABAT ", 50, 10, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "TOTAL_VPC", "VP" & vbNewLine & "iznos ", 50, 11, HAlign.Right, "#,##0.00")

            End If

            ' Mode 2 locks both description columns and mode 3 unlocks them. Mode 1 unlocks them
            ' only while the order has no bill. In every other case their activation stays as
            ' GridSettingsColumns left it.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.Disabled

            ElseIf m_mode = 3 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit

            ElseIf m_mode = 1 Then
                If m_Nalog.BILL_ID = 0 Then
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                End If
            End If

            ' A column's Layout is the whole grid layout, so the RowSizing and AutoFitStyle lines
            ' here and below set grid-wide values, not per-column ones.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' With ResizeAllColumns the grid scales widths to fill its width, so these values act
            ' as proportions: with OPIS hidden, NAZIV and CODE get equal shares at 200 each.
            If G_Postavke_LOCAL.Show_OPIS Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Turns off OS theme drawing so the colours set by GridSettingsColors are what the
            ' grid shows.
            grdStavke.UseOsThemes = DefaultableBoolean.False
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs for each row as it is initialized or refreshed. It shows the green icon in StatusIco
    ''' when SNA_IS_DODATNO is true and clears it otherwise; any exception is ignored, leaving the
    ''' icon cell unchanged.
    ''' </summary>
    Private Sub grdStavke_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            Dim IS_DODATNO = CBool(GetValue(e.Row, "SNA_IS_DODATNO"))
            If IS_DODATNO Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_GREEN
            Else
                e.Row.Cells("StatusIco").Value = DBNull.Value
            End If

        Catch ex As Exception
        End Try

    End Sub

End Class

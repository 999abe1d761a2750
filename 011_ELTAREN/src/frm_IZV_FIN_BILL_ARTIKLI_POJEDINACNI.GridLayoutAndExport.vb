' Shows individual bill line items in the grdItems grid and lets the user act on them. A click on
' a cell button opens the bill, the article, or an editor for the item note. When a note is saved,
' the grid is reloaded through btnFind_Click and the edited row is selected again. The grid layout
' adds sum footers only for columns present in the bound data, and the grid caption shows the
' count of rows that pass the current filter. The grid can be exported to an Excel file whose
' first row holds the m_FilterIspis text.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language

Partial Public Class frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the Croatian (hr-HR) month name, a space and the year. For a date in March, dt.Month
    ''' is 3, which picks MonthNames(2), the third name, followed by the four-digit year. MonthNames
    ''' is zero-based, so one is subtracted from the month. Passing False to CultureInfo keeps
    ''' user-level regional overrides from changing the names. Any exception leaves the result as
    ''' the empty string it was initialised with.
    ''' </summary>
    Public Function GetCroatianMonth_year(ByVal sImput As DateTime) As String
        Dim velkiPolje As String = ""
        Try

            Dim dt As DateTime = sImput
            Dim ci As New System.Globalization.CultureInfo("hr-HR", False)
            Dim dti As Globalization.DateTimeFormatInfo = ci.DateTimeFormat

            Dim month As String = dti.MonthNames(dt.Month - 1).ToString
            Dim DAN As String = dti.ShortestDayNames(dt.DayOfWeek).ToString

            ' Only the month name and year go into the result.
            velkiPolje = month & " " & dt.Year.ToString
        Catch ex As Exception

        End Try

        Return velkiPolje
    End Function

    ''' <summary>
    ''' Public entry point that reruns the search. Other code can call it to refresh the grid with
    ''' the current filter, and it reports any error in a message box.
    ''' </summary>
    Public Sub UpdateData()
        Try
            Me.btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles cell-button clicks in grdItems by column key. BL_LABEL opens the bill by BL_ID and
    ''' ART_NAZIV opens the article by BA_ART_ID; both are skipped when the clicked cell holds
    ''' DBNull. BA_DESC_NO_PRINT edits the item note and saves it to the database.
    ''' </summary>
    Private Sub grdRS_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "BL_LABEL" Then
                If Not (e.Cell.Value.Equals(DBNull.Value)) Then
                    ShowBillDetail(GetValue(e.Cell.Row, "BL_ID"))
                End If
            ElseIf e.Cell.Column.Key = "ART_NAZIV" Then
                If Not (e.Cell.Value.Equals(DBNull.Value)) Then
                    ShowArticalDetail(GetValue(e.Cell.Row, "BA_ART_ID"), 0)
                End If
            ElseIf e.Cell.Column.Key = "BA_DESC_NO_PRINT" Then
                ' The ID and the current note are read from grdItems.ActiveRow, not from
                ' e.Cell.Row. An Integer compared with Nothing is compared with 0, so a row
                ' without a BA_ID stops here before the editor opens.
                Dim idBillArtical As Integer = GetValue(grdItems.ActiveRow, "BA_ID")
                If idBillArtical = Nothing Then Exit Sub
                Dim strBiljeska As String = GetValue(grdItems.ActiveRow, "BA_DESC_NO_PRINT")
                ' The note dialog gets the current text and a prompt asking for a note on the bill
                ' item. Only an OK result saves, and the value is read back through CHOSED_VALUE.
                Dim frm As New frm_HELP_EditTxt_ORIG(strBiljeska, False, "Unesite bilješku za stavku računa", 50, False, True, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    strBiljeska = frm.CHOSED_VALUE
                    Dim dbFin As New DAL_DB_FINANCE(G_ConString)
                    dbFin.FIN_BILLARTICAL_UpdateBiljeska(idBillArtical, strBiljeska)

                    ' Reloading rebinds the grid, which drops the previous selection, so the
                    ' edited row is found again by its BA_ID and selected.
                    Me.btnFind_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, idBillArtical, "BA_ID")
                End If
                ' The dialog is disposed on both OK and cancel, because it was shown modally with
                ' ShowDialog.
                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the grid UI element under the mouse pointer and walks up its parent chain.
    ''' Cursor.Position is in screen coordinates, so it is converted to grid client coordinates
    ''' before ElementFromPoint is called.
    ''' </summary>
    Private Sub grdRS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pt = Cursor.Position
            pt = grdItems.PointToClient(pt)

            Dim uie As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(pt)

            If uie IsNot Nothing Then

                Do While uie IsNot Nothing
                    If uie.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                    ElseIf uie.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    Else
                        If uie.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                        End If
                    End If

                    uie = uie.Parent
                Loop
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs on every filter change so the item count in the caption follows the rows now visible.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        ' Showing of all filtered rows
        SetHeader()
    End Sub
    ''' <summary>
    ''' Writes the number of data rows that pass the filter into the grid caption.
    ''' GetFilteredInNonGroupByRows leaves out group-by header rows, so grouping does not inflate
    ''' the count. An error leaves the previous caption unchanged.
    ''' </summary>
    Public Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Configures grdItems each time its layout initialises. It enables Outlook-style group-by,
    ''' sets fixed bottom sum footers, turns BL_LABEL into a link-like button and makes the
    ''' description columns multiline. It also sets captions, widths and formats for each column.
    ''' Columns are indexed directly by key, so if the bound data lacks one of them an exception is
    ''' raised and shown, and the remaining setup after it is skipped.
    ''' </summary>
    Private Sub grdRS_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout

        Dim strKey As String

        Try
            Me.grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            GridSettingsColors(grdItems, True)
            ' Existing summaries are cleared first so a rebind starts without footers left over
            ' from earlier data.
            grdItems.DisplayLayout.Bands(0).Summaries.Clear()
            grdItems.DisplayLayout.Bands(0).GroupHeadersVisible = False
            Me.grdItems.DisplayLayout.GroupByBox.Hidden = False
            grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed


            grdItems.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed


            strKey = "BA_COUNT"
            ' A Sum footer is added only when the column is in the bound data and has no summary
            ' with the same key yet. The same pattern repeats below for TOTAL, TOTAL_BRUTO,
            ' BL_FIS_TOTAL and PRICE_WITH_AVANS, each formatted with two decimals, bold and
            ' right-aligned.
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(strKey) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(strKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(strKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(strKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            strKey = "TOTAL"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(strKey) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(strKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(strKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(strKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            strKey = "TOTAL_BRUTO"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(strKey) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(strKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(strKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(strKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            strKey = "BL_FIS_TOTAL"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(strKey) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(strKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(strKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(strKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            strKey = "PRICE_WITH_AVANS"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(strKey) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(strKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(strKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(strKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(strKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            ' The Button style is what raises ClickCellButton for BL_LABEL. The underline, bold
            ' and blue styling make it look like a link.
            grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.ForeColor = Color.Blue

            ' Two header lines leave room for the captions below that contain vbNewLine.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' AutoFree row sizing together with CellMultiLine lets rows grow to fit long
            ' descriptions.
            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS2").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS2").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS2").CellMultiLine = Infragistics.Win.DefaultableBoolean.True


            grdItems.DisplayLayout.Bands(0).Columns("ART_NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdItems.DisplayLayout.Bands(0).Columns("ART_NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            grdItems.DisplayLayout.Bands(0).Columns("ART_SIFRA").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdItems.DisplayLayout.Bands(0).Columns("ART_SIFRA").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            GridSettingsColumns(Me.grdItems, "BL_LABEL", "Račun" & vbNewLine & "br.", 70, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "BA_DESC_NO_PRINT", "Bilješka stavke", 140, 1, Infragistics.Win.HAlign.Left, Nothing, True, False, 0, False, False, False, False)

            GridSettingsColumns(Me.grdItems, "BL_DATE_DOCUMENT", "Datum", 80, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(Me.grdItems, "PAY_NAME", "Način" & vbNewLine & "plaćanja", 100, 3, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "USER_FACTURED", "Korisnik" & vbNewLine & "fakturirao", 100, 4, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)

            GridSettingsColumns(Me.grdItems, "PARTNER_NAME", "Partner", 100, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "MT_NAZIV", "Profitni centar", 100, 6, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)

            GridSettingsColumns(Me.grdItems, "ART_SIFRA", "Šifra", 50, 7, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "ART_NAZIV", "Artikal", 100, 8, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            ' The Sastav and Uvoznik captions come from SetControlStatic rather than fixed text.
            GridSettingsColumns(Me.grdItems, "ART_SASTAV", SetControlStatic("Sastav", "ART_SASTAV", True), 80, 9, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "AG_NAME", "Grupa", 100, 10, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "UVOZNIK", SetControlStatic("Uvoznik", "ART_UVOZNIK", False), 100, 11, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)

            GridSettingsColumns(Me.grdItems, "BA_ART_OPIS", "Opis", 200, 12, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "BA_ART_OPIS2", "Dodatni" & vbNewLine & "opis", 100, 13, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "BA_MJERA", "Jed.", 50, 14, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "IS_USLUGA", "Usluga", 70, 15, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)

            GridSettingsColumns(Me.grdItems, "BA_PRICE", "Cijena", 70, 16, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "TAX_VALUE", "PDV", 50, 17, Infragistics.Win.HAlign.Right, "#,##0.##")
            GridSettingsColumns(Me.grdItems, "BA_COUNT", "Kol.", 50, 18, Infragistics.Win.HAlign.Right, "#,##0.##")
            GridSettingsColumns(Me.grdItems, "BA_DISCOUNT", "Rabat ", 50, 19, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "TOTAL", "VP iznos" & vbNewLine & "stavke", 70, 20, Infragistics.Win.HAlign.Right, "#,##0.00")

            GridSettingsColumns(Me.grdItems, "TOTAL_BRUTO", "MP iznos" & vbNewLine & "stavke", 71, 21, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "PRICE_WITH_AVANS", "MPI stavke" & vbNewLine & "- AVANS", 70, 22, Infragistics.Win.HAlign.Right, "#,##0.00")

            ' The HONORAR column is configured only when the company OIB in G_Postavke_DB matches
            ' this exact value.
            If G_Postavke_DB.COMPANY.OIB = "12345678903" Then
                GridSettingsColumns(Me.grdItems, "HONORAR", "Honorar", 70, 23, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, True)
            End If

            ' These lines run after the column setup, so the local Show_PDV, Show_SIFRA and
            ' Show_OPIS settings set the final hidden state of these three columns.
            grdItems.DisplayLayout.Bands(0).Columns("TAX_VALUE").Hidden = Not G_Postavke_LOCAL.Show_PDV
            grdItems.DisplayLayout.Bands(0).Columns("ART_SIFRA").Hidden = Not G_Postavke_LOCAL.Show_SIFRA
            grdItems.DisplayLayout.Bands(0).Columns("BA_ART_OPIS").Hidden = Not G_Postavke_LOCAL.Show_OPIS
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub grdRS_sum_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            If GetValue(e.Row, "CNT_COLOR") IsNot Nothing Then
                If Not (GetValue(e.Row, "CNT_COLOR") = 0) Then e.Row.Cells("Label").Appearance.BackColor = System.Drawing.Color.FromArgb(GetValue(e.Row, "CNT_COLOR"))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid to an .xls file. A user without CanExportToExcell permission gets no dialog
    ''' and no message. Cancelling the save dialog also ends the method quietly.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Try

            If (G_Korisnik_Logged.CanExportToExcell = False) Then

                Exit Sub
            End If

            Dim dlg As New SaveFileDialog()

            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim _f As String
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                _f = dlg.FileName
            Else
                Exit Sub
            End If


            Dim _workBook As New Infragistics.Documents.Excel.Workbook
            Dim _workSheet As Infragistics.Documents.Excel.Worksheet


            ' The first cell of the Obracun sheet holds the filter description in large dark-blue
            ' text. The grid export starts at row index 2, which leaves one empty row under that
            ' title.
            _workSheet = _workBook.Worksheets.Add("Obracun")
            _workSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            _workSheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            _workSheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' The exporter writes the grid as it is laid out, so the export follows the current
            ' column setup, filtering and grouping.
            Me.UltraGridExcelExporter1.Export(Me.grdItems, _workSheet, 2, 0)
            _workBook.Save(_f)

            ' After saving, the user is asked whether to open the file. It is started by its own
            ' path, so the system opens it with the application registered for .xls files.
            Cursor.Current = Cursors.Default
            Dim _message = "Excell file uspješno kreiran! Ime file-a:" & vbNewLine & _f & vbNewLine & "Želite li otvoriti dokument?"
            If (MessageBox.Show(_message, "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                Dim _p As New Process
                _p.StartInfo.Arguments = """" & _f & """" & " /e"
                _p.StartInfo.FileName = _f
                _p.Start()
            End If

        Catch ex As Exception
            ' On failure the cursor is reset and the error text is shown as an information
            ' message. A file may already have been written if the error came after Save.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class

' Manages the item grid of a reservation form and the buttons that act on it, including creating a
' work order from the reservation. SetDataGridAppearence lays out grdStavke's columns and adds a
' sum under TOTAL_MPC. The add and edit buttons both open the frm_SER_NALOG_ITEM_MPC dialog and,
' if it reports a change, copy its m_Imput_REZ values into a new row of m_dtDataSource or into the
' active grid row. Delete only flags the row as DELETED, and every successful change sets
' Me.ISChanged. The work order button either opens the order already linked through
' m_Reservation.NALOG_ID or picks an order form from local settings, then updates the reservation
' status, refreshes m_Reservation and reloads the form through LoadData.
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Util
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Configures grdStavke for the reservation items: two-line headers, a bold right-aligned sum
    ''' of TOTAL_MPC, column captions, widths and order, multi-line description columns and
    ''' suggest-style lookup on name and code. Any exception, such as a column key missing from the
    ''' bound data, is shown through SHOW_EXCEPTION_MESSAGE and ends the method, so settings after
    ''' the failing line are not applied.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            Dim SummaryColumnKey As String
            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Raised
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.InGroupByRows

            'Set the SummaryColumnKey variable equal to the column Key
            SummaryColumnKey = "TOTAL_MPC" 'TOTAL_MPC

            'Check to see if the column is visible and if so add the SummarySetting
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnKey) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnKey) = True Then
                ' Runs only when no summary with this key exists yet and the column is present, so
                ' calling the method again neither adds a second sum nor fails on a missing
                ' column.
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(SummaryColumnKey), Infragistics.Win.UltraWinGrid.SummaryPosition.Right)
                ' The format puts thousands separators and two decimals on the sum, e.g. 1234.5 is
                ' shown as 1,234.50.
                grdStavke.DisplayLayout.Bands(0).Summaries(SummaryColumnKey).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(SummaryColumnKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(SummaryColumnKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            ' The add row is switched on here and switched off again after the column setup; the
            ' final value is the one that counts for later code.
            grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop


            ' Besides key, caption, width, position, alignment and format, these three calls pass
            ' the local settings SHOW_BAR_KOD, Show_SIFRA and Show_OPIS, so these columns depend
            ' on configuration while the others rely on the helper's defaults.
            GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, Infragistics.Win.HAlign.Left, Nothing)

            GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 50, 5, Infragistics.Win.HAlign.Left, Nothing)

            GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.00") 'CENA
            ' The vbNewLine in the caption splits the header over two lines, which only fits
            ' because ColHeaderLines was set to 2 above.
            GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- rabat", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.00")

            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 40, 12, Infragistics.Win.HAlign.Right, "#,##0.00") 'KOLICINA
            GridSettingsColumns(grdStavke, "TOTAL_MPC", "Iznos", 60, 13, Infragistics.Win.HAlign.Right, "#,##0.00") 'IZNOS


            ' Leaves the grid without an add row; btnArticleList_Click tests this setting to tell
            ' the article list whether adding is allowed, so it passes False once this method has
            ' run.
            grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

            ' Description columns grow with their text: auto-size editing, free row sizing and
            ' multi-line cells let a long OPIS or DESCRIPTION_ADDITIONAL raise the row height
            ' instead of being cut off.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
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

            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


            ' Contains filtering means typing part of a name, e.g. "ab", suggests every entry that
            ' holds "ab" anywhere, not only those starting with it.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the article list modally; the third argument is True only while the grid's add row is
    ''' enabled. The list form is disposed right after it closes.
    ''' </summary>
    Private Sub btnArticleList_Click(sender As Object, e As System.EventArgs)
        Try
            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(4, False, grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No, -1, False, False, False, 3, False, "", True, "", False, 2, False)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the whole number of days between the start and end pickers after both are passed
    ''' through DateToMinHour. TimeSpan.Days truncates toward zero, so with start on the 3rd and end
    ''' on the 5th the result is 2, an end date before the start gives a negative count, and a value
    ''' that cannot be converted to a date returns 0.
    ''' </summary>
    Public Function GetDays() As Integer
        Try
            Dim dt_start As DateTime = DateToMinHour(CDate(dtStartDate.Value))
            Dim dt_end As DateTime = DateToMinHour(CDate(dtEndDate.Value))
            Dim ts As TimeSpan = dt_end.Subtract(dt_start)

            Return ts.Days
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Adds an item through the frm_SER_NALOG_ITEM_MPC dialog and, if the dialog reports a change,
    ''' appends a new row to m_dtDataSource filled from the dialog's m_Imput_REZ.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Dim HelperDaysCount As Integer
            ' The day count is used only when REZ_PASS_NUM_DAY_TO_COUNT is set. Otherwise, and
            ' whenever GetDays gives 0 or less (same day, reversed dates, or a conversion error),
            ' the dialog receives 1.
            If G_Postavke_LOCAL.REZ_PASS_NUM_DAY_TO_COUNT Then HelperDaysCount = GetDays()
            If HelperDaysCount <= 0 Then HelperDaysCount = 1
            Dim FRM_ADD_ART As New frm_SER_NALOG_ITEM_MPC(m_Reservation, G_Postavke_LOCAL.Show_OPIS, HelperDaysCount)
            FRM_ADD_ART.SetMode(3)
            FRM_ADD_ART.ShowDialog()

            If FRM_ADD_ART.ISChanged Then
                Me.ISChanged = True
                ' Rows.Add with no values appends an empty row to the table at once and the fields
                ' are filled afterwards, so an exception part way through leaves a partly filled
                ' row in m_dtDataSource.
                Dim NEWRow As DataRow = m_dtDataSource.Rows.Add()
                NEWRow("ID") = 0
                NEWRow("NAZIV") = FRM_ADD_ART.m_Imput_REZ.ARTIKAL
                NEWRow("OPIS") = FRM_ADD_ART.m_Imput_REZ.ARTIKAL_OPIS
                NEWRow("ARTIKAL_ID") = FRM_ADD_ART.m_Imput_REZ.ArticleID
                NEWRow("PDV_ID") = FRM_ADD_ART.m_Imput_REZ.TAXES_ID
                NEWRow("CODE") = FRM_ADD_ART.m_Imput_REZ.SIFRA
                NEWRow("QUANTITY") = FRM_ADD_ART.m_Imput_REZ.COUNT
                NEWRow("RABAT") = FRM_ADD_ART.m_Imput_REZ.DISCOUNT
                NEWRow("JED_MJERE") = FRM_ADD_ART.m_Imput_REZ.ARTIKAL_MJERA
                NEWRow("PRICE") = FRM_ADD_ART.m_Imput_REZ.PRICE
                NEWRow("MPC") = FRM_ADD_ART.m_Imput_REZ.MPC
                NEWRow("DESCRIPTION_ADDITIONAL") = FRM_ADD_ART.m_Imput_REZ.ARTIKAL_OPIS2
                NEWRow("DELETED") = False
                ' New and edited rows both get DELETED False and the fixed text "BRIŠI" in the
                ' DELETE column.
                NEWRow("DELETE") = "BRIŠI"
                NEWRow("MPC_RABAT") = FRM_ADD_ART.m_Imput_REZ.MPC_WITH_DISCOUNT
                ' The total is the discounted price times the quantity plus 0.0001, e.g. 12.50 × 3
                ' gives 37.5001, shown as 37.50. The edit handler stores the product without the
                ' added 0.0001.
                NEWRow("TOTAL_MPC") = (FRM_ADD_ART.m_Imput_REZ.MPC_WITH_DISCOUNT * FRM_ADD_ART.m_Imput_REZ.COUNT) + 0.0001

                NEWRow("USER_ASIGNED_ID") = FRM_ADD_ART.m_Imput_REZ.USER_ID
                NEWRow("USER_ASIGNED") = FRM_ADD_ART.m_Imput_REZ.USER
                ' Tries to select the grid row whose RA_ID equals the dialog's ID and then moves
                ' focus to the grid.
                GridRowSelect(grdStavke, FRM_ADD_ART.m_Imput_REZ.ID, "RA_ID")
                Me.ActiveControl = grdStavke
            End If
            ' Disposed only after all values have been read from m_Imput_REZ.
            FRM_ADD_ART.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Edits the active row: builds a REZ_ArticleItem from it, preloads the dialog with LoadData
    ''' (always with 1 day, unlike btnAdd_Click), and on change writes the results back into the
    ''' row's cells. Nothing happens when no row is active.
    ''' </summary>
    Private Sub btnDetail_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try
            If grdStavke.ActiveRow IsNot Nothing Then
                Dim REZ_ITEM As New REZ_ArticleItem(grdStavke.ActiveRow)

                Dim FRM_ADD_ART As New frm_SER_NALOG_ITEM_MPC(m_Reservation, G_Postavke_LOCAL.Show_OPIS, 1D)
                FRM_ADD_ART.LoadData(REZ_ITEM)
                FRM_ADD_ART.ShowDialog()

                If FRM_ADD_ART.ISChanged Then
                    Me.ISChanged = True
                    ' Writes go to the grid row's cells rather than to m_dtDataSource directly.
                    Dim EditCol As Infragistics.Win.UltraWinGrid.UltraGridRow = grdStavke.ActiveRow
                    EditCol.Cells("NAZIV").Value = FRM_ADD_ART.m_Imput_REZ.ARTIKAL
                    EditCol.Cells("OPIS").Value = FRM_ADD_ART.m_Imput_REZ.ARTIKAL_OPIS
                    EditCol.Cells("ARTIKAL_ID").Value = FRM_ADD_ART.m_Imput_REZ.ArticleID
                    EditCol.Cells("PDV_ID").Value = FRM_ADD_ART.m_Imput_REZ.TAXES_ID
                    EditCol.Cells("CODE").Value = FRM_ADD_ART.m_Imput_REZ.SIFRA
                    EditCol.Cells("QUANTITY").Value = FRM_ADD_ART.m_Imput_REZ.COUNT
                    EditCol.Cells("RABAT").Value = FRM_ADD_ART.m_Imput_REZ.DISCOUNT
                    EditCol.Cells("JED_MJERE").Value = FRM_ADD_ART.m_Imput_REZ.ARTIKAL_MJERA
                    EditCol.Cells("PRICE").Value = FRM_ADD_ART.m_Imput_REZ.PRICE
                    EditCol.Cells("USER_ASIGNED_ID").Value = FRM_ADD_ART.m_Imput_REZ.USER_ID
                    EditCol.Cells("USER_ASIGNED").Value = FRM_ADD_ART.m_Imput_REZ.USER
                    EditCol.Cells("MPC").Value = FRM_ADD_ART.m_Imput_REZ.MPC
                    EditCol.Cells("DESCRIPTION_ADDITIONAL").Value = FRM_ADD_ART.m_Imput_REZ.ARTIKAL_OPIS2
                    ' Saving an edit also clears any DELETED flag set earlier on this row.
                    EditCol.Cells("DELETED").Value = False
                    EditCol.Cells("DELETE").Value = "BRIŠI"
                    EditCol.Cells("MPC_RABAT").Value = FRM_ADD_ART.m_Imput_REZ.MPC_WITH_DISCOUNT
                    ' No 0.0001 is added here, unlike the total for a new row.
                    EditCol.Cells("TOTAL_MPC").Value = FRM_ADD_ART.m_Imput_REZ.MPC_WITH_DISCOUNT * FRM_ADD_ART.m_Imput_REZ.COUNT

                    GridRowSelect(grdStavke, FRM_ADD_ART.m_Imput_REZ.ID, "RA_ID")
                    Me.ActiveControl = grdStavke
                End If
                FRM_ADD_ART.Dispose()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Soft delete: after a Yes confirmation the active row stays in the data but is marked DELETED
    ''' = True; any other answer leaves it unchanged.
    ''' </summary>
    Private Sub btnDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If grdStavke.ActiveRow IsNot Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Return


                grdStavke.ActiveRow.Cells("DELETED").Value = True

                Me.ISChanged = True

                Me.ActiveControl = grdStavke
                ' Commits the pending cell edit to the bound data source; otherwise the DELETED
                ' value can remain only in the grid's edit state.
                grdStavke.UpdateData()   ' update table for Get changes !!! 
            End If
        Catch ex As Exception
            ' Errors are passed through GetErrorMessage before being shown as an information box.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Creates a work order from the reservation, or opens the one already linked. It requires the
    ''' service module licence, and creating (but not opening) is refused when SYS_YEAR_CLOSED is
    ''' set.
    ''' </summary>
    Private Sub btnNalog_Click(sender As System.Object, e As System.EventArgs) Handles btnNalog.Click
        Try
            If DRATATO.mod_Global.G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If


            ' A positive NALOG_ID means an order already exists for this reservation, so the user
            ' is only offered to open it and no second order is created.
            If m_Reservation.NALOG_ID > 0 Then

                If MessageBox.Show("Iz rezervacije je već kreiran nalog " + m_Reservation.NALOG_LABEL + "!" + ControlChars.NewLine + "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ShowServisniNalogDetail(m_Reservation.NALOG_ID)
                End If

            Else

                If G_Postavke_DB.SYS_YEAR_CLOSED Then '---ZAKLJUČAN SUSTAV
                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                ' SER_NALOG_TYPE_INDEX picks the order form: 2 is frm_FRIZ_Nalog, 1 the AUTO form,
                ' 0 the BASE form and 3 the OPTOMETRIJA form. Any other value falls through to the
                ' DISPLAY_START_FORM_INDEX check below.
                If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then
                    Dim FRM_NALOG As New frm_FRIZ_Nalog
                    FRM_NALOG.LoadRezervacija(m_Reservation)
                    FRM_NALOG.ShowDialog()

                    ' Only a saved order triggers follow-up work. The status change sits in its
                    ' own Try, so if UpdateStatus fails, Refresh and LoadData still run.
                    If FRM_NALOG.ISChanged = True Then

                        ' The reservation status is changed only when a default order status is
                        ' configured, i.e. REZ_DEFAULT_NALOG_STATUS_ID is above 0.
                        If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                            Try
                                m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                m_Reservation.UpdateStatus()
                                Me.ISChanged = True

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If

                        ' Refresh runs before LoadData so the form is rebuilt from the refreshed
                        ' reservation.
                        m_Reservation.Refresh()
                        LoadData(m_Reservation)
                    End If
                ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Then
                    ' Same sequence as the branch above, using the AUTO order form.
                    Dim FRM_NALOG As New frm_SER_ServisniNalog_AUTO
                    FRM_NALOG.LoadRezervacija(m_Reservation)
                    FRM_NALOG.ShowDialog()

                    If FRM_NALOG.ISChanged = True Then

                        If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                            Try
                                m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                m_Reservation.UpdateStatus()
                                Me.ISChanged = True

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If

                        m_Reservation.Refresh()
                        LoadData(m_Reservation)
                    End If
                ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                    ' Same sequence, using the BASE order form.
                    Dim FRM_NALOG As New frm_SER_ServisniNalog_BASE
                    FRM_NALOG.LoadRezervacija(m_Reservation)
                    FRM_NALOG.ShowDialog()

                    If FRM_NALOG.ISChanged = True Then

                        If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                            Try
                                m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                m_Reservation.UpdateStatus()
                                Me.ISChanged = True

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If

                        m_Reservation.Refresh()
                        LoadData(m_Reservation)
                    End If

                ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Then
                    ' Same sequence, using the OPTOMETRIJA order form.
                    Dim FRM_NALOG As New frm_SER_ServisniNalog_OPTOMETRIJA
                    FRM_NALOG.LoadRezervacija(m_Reservation)
                    FRM_NALOG.ShowDialog()

                    If FRM_NALOG.ISChanged = True Then

                        If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                            Try
                                m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                m_Reservation.UpdateStatus()
                                Me.ISChanged = True

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If

                        m_Reservation.Refresh()
                        LoadData(m_Reservation)
                    End If
                ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 0 Then
                    Dim FRM_CHOSE As New DRATATO.frm_BASE_ChoseFORM(True)
                    FRM_CHOSE.ADD_OPTION(2, "Radni nalog - AUTO", 0)
                    FRM_CHOSE.ADD_OPTION(1, "Radni nalog - OSNOVNI", 0)
                    FRM_CHOSE.ADD_OPTION(3, "Nalog - SALON", 0)
                    FRM_CHOSE.ADD_OPTION(100, "Odustani", 0)

                    ' Only an OK result acts. Option 100, or any other choice, matches no branch
                    ' and nothing is created.
                    If FRM_CHOSE.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        If FRM_CHOSE.OptionChosed = 2 Then
                            Dim FRM_NALOG As New frm_SER_ServisniNalog_AUTO
                            FRM_NALOG.LoadRezervacija(m_Reservation)
                            FRM_NALOG.ShowDialog()

                            If FRM_NALOG.ISChanged = True Then

                                If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                                    Try
                                        m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                        m_Reservation.UpdateStatus()
                                        Me.ISChanged = True

                                    Catch ex As Exception
                                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                                    End Try
                                End If

                                m_Reservation.Refresh()
                                LoadData(m_Reservation)
                            End If
                        ElseIf FRM_CHOSE.OptionChosed = 3 Then

                            ' Option 3 opens frm_FRIZ_Nalog, the same form as SER_NALOG_TYPE_INDEX
                            ' 2, with the same status update, refresh and reload.
                            Dim FRM_NALOG As New frm_FRIZ_Nalog
                            FRM_NALOG.LoadRezervacija(m_Reservation)
                            FRM_NALOG.ShowDialog()

                            If FRM_NALOG.ISChanged = True Then
                                If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                                    Try
                                        m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                        m_Reservation.UpdateStatus()
                                        Me.ISChanged = True

                                    Catch ex As Exception
                                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                                    End Try
                                End If

                                m_Reservation.Refresh()
                                LoadData(m_Reservation)
                            End If

                        ElseIf FRM_CHOSE.OptionChosed = 1 Then
                            Dim FRM_NALOG As New frm_SER_ServisniNalog_BASE
                            FRM_NALOG.LoadRezervacija(m_Reservation)
                            FRM_NALOG.ShowDialog()

                            If FRM_NALOG.ISChanged = True Then
                                If G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID > 0 Then
                                    Try
                                        m_Reservation.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID
                                        m_Reservation.UpdateStatus()
                                        Me.ISChanged = True

                                    Catch ex As Exception
                                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                                    End Try
                                End If

                                m_Reservation.Refresh()
                                LoadData(m_Reservation)
                            End If
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            ' Exceptions from the checks or from opening the order forms are reported here, so the
            ' reservation form stays open.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

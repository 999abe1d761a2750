' Sets up the results grid of a sales report by article, with sale value, purchase value and RUC
' figures, and runs the search that fills it. A click on the Find button calls SetFilter, which
' prepares m_Filter and m_FilterIspis. It then fetches the data through a modal frm_BASE_DB_Get
' dialog, appends seven empty Double columns to the returned table if PRICE_NABAVA is missing, and
' binds the table to grdItems through a DataView. Binding raises grdItems.InitializeLayout, which
' sets captions, formats and positions for each column and adds bottom sum summaries only for
' columns that exist. The click handler then starts a new background worker and blocks on a modal
' progress form until the worker finishes or the user cancels. M_DT_RES, m_dvResult, bwWORK,
' _FRM_PROGRESS and bIsSelectActive are form-level state shared with code in other parts of the
' class.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_IZV_FIN_RUC_ARTICAL
    Inherits System.Windows.Forms.Form

    'UN-3323
    Private Sub grdOffers_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout

        ' Any exception shows only its message, and every layout step after the failing one is
        ' skipped, so the grid stays partly configured.
        Try
            mod_GUI.GridSettingsColors(grdItems, True)

            ' Two header lines let the captions below that contain ControlChars.NewLine, such as
            ' "VPI" and "račun", show both lines.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' OutlookGroupBy adds the group-by box that the prompt text below labels; rows grouped
            ' this way are excluded from the row count that btnFind_Click shows.
            grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            ' The BL_LABEL column is drawn as an underlined, bold, blue button only when
            ' bIsSelectActive is False; otherwise it keeps the default cell look.
            If Not bIsSelectActive Then
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.ForeColor = Color.Blue
            End If

            ' Summaries appear in a fixed area at the bottom of the grid without a caption row, so
            ' only the formatted sums are shown.
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed

            ' Each block adds a sum only when no summary with that key exists yet and the band has
            ' a column of that name. A repeated layout run therefore adds no duplicates, and a
            ' result without the column simply gets no sum. Both operands of And are evaluated,
            ' which is harmless because both are plain lookups.
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("RUC_TOTAL") _
                    And grdItems.DisplayLayout.Bands(0).Columns.Exists("RUC_TOTAL") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("RUC_TOTAL", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("RUC_TOTAL"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' The format shows the sum with thousands grouping and two decimals after a
                ' leading space. For example, rows of 1000 and 234.5 sum to 1234.5, which shows as
                ' " 1,234.50" with the current culture's separators.
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_TOTAL").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_TOTAL").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_TOTAL").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            ' VPC_NABAVA_* and RUC_* columns are usually the Double columns that btnFind_Click
            ' appends before binding. They start as DBNull, and the sum treats them as empty until
            ' values are written into them.
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("VPC_NABAVA_ARTIKLI_ROBA") _
                    And grdItems.DisplayLayout.Bands(0).Columns.Exists("VPC_NABAVA_ARTIKLI_ROBA") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("VPC_NABAVA_ARTIKLI_ROBA", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("VPC_NABAVA_ARTIKLI_ROBA"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_NABAVA_ARTIKLI_ROBA").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_NABAVA_ARTIKLI_ROBA").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_NABAVA_ARTIKLI_ROBA").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("VPC_NABAVA_ARTIKLI_USLUGE") _
                And grdItems.DisplayLayout.Bands(0).Columns.Exists("VPC_NABAVA_ARTIKLI_USLUGE") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("VPC_NABAVA_ARTIKLI_USLUGE", SummaryType.Sum, _
                                                            grdItems.DisplayLayout.Bands(0).Columns("VPC_NABAVA_ARTIKLI_USLUGE"), _
                                                            Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_NABAVA_ARTIKLI_USLUGE").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_NABAVA_ARTIKLI_USLUGE").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_NABAVA_ARTIKLI_USLUGE").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("VPC_PRICE_ARTIKLI_ROBA") _
             And grdItems.DisplayLayout.Bands(0).Columns.Exists("VPC_PRICE_ARTIKLI_ROBA") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("VPC_PRICE_ARTIKLI_ROBA", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("VPC_PRICE_ARTIKLI_ROBA"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_PRICE_ARTIKLI_ROBA").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_PRICE_ARTIKLI_ROBA").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_PRICE_ARTIKLI_ROBA").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("VPC_PRICE_ARTIKLI_USLUGE") _
                And grdItems.DisplayLayout.Bands(0).Columns.Exists("VPC_PRICE_ARTIKLI_USLUGE") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("VPC_PRICE_ARTIKLI_USLUGE", SummaryType.Sum, _
                                                            grdItems.DisplayLayout.Bands(0).Columns("VPC_PRICE_ARTIKLI_USLUGE"), _
                                                            Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_PRICE_ARTIKLI_USLUGE").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_PRICE_ARTIKLI_USLUGE").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("VPC_PRICE_ARTIKLI_USLUGE").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            'prozvodi RUC
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("RUC_ARTIKLI_ROBA") _
                    And grdItems.DisplayLayout.Bands(0).Columns.Exists("RUC_ARTIKLI_ROBA") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("RUC_ARTIKLI_ROBA", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("RUC_ARTIKLI_ROBA"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_ARTIKLI_ROBA").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_ARTIKLI_ROBA").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_ARTIKLI_ROBA").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("RUC_ARTIKLI_USLUGE") _
                    And grdItems.DisplayLayout.Bands(0).Columns.Exists("RUC_ARTIKLI_USLUGE") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("RUC_ARTIKLI_USLUGE", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("RUC_ARTIKLI_USLUGE"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_ARTIKLI_USLUGE").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_ARTIKLI_USLUGE").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_ARTIKLI_USLUGE").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' When RUC_TOTAL exists, the first block already added its summary, so this guard
            ' finds it present and adds nothing.
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("RUC_TOTAL") _
                    And grdItems.DisplayLayout.Bands(0).Columns.Exists("RUC_TOTAL") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("RUC_TOTAL", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("RUC_TOTAL"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_TOTAL").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_TOTAL").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("RUC_TOTAL").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' BA_COUNT is a quantity, but it is summed with the same two-decimal format:
            ' quantities 3 and 2.5 show as " 5.50".
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists("BA_COUNT") _
                    And grdItems.DisplayLayout.Bands(0).Columns.Exists("BA_COUNT") Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add("BA_COUNT", SummaryType.Sum, _
                                                                grdItems.DisplayLayout.Bands(0).Columns("BA_COUNT"), _
                                                                Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries("BA_COUNT").DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries("BA_COUNT").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries("BA_COUNT").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            ' This column passes the local setting G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA in the
            ' argument slot where other calls pass cbShowAdditionalArticalData.Checked. That value
            ' is read only while the layout initializes.
            mod_GUI.GridSettingsColumns(grdItems, "BL_DESC_NO_PRINT", "Bilješka računa", 40, 0, HAlign.Center, Nothing, False, DRATATO.mod_Global.G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 80, 1, HAlign.Left, Nothing)
            ' The checkbox state is read only during layout initialization. Toggling it after a
            ' search changes these columns only when the grid's layout is initialized again, for
            ' example by the next Find that rebinds the data.
            mod_GUI.GridSettingsColumns(grdItems, "USER_FACTURED", "Fakturirao", 80, 2, HAlign.Left, Nothing, False, cbShowAdditionalArticalData.Checked, 0, False, False, False, False)

            mod_GUI.GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum" + ControlChars.NewLine + "računa", 80, 3, HAlign.Left, "dd.MM.yyyy")

            mod_GUI.GridSettingsColumns(grdItems, "CompanyName", "Kupac", 150, 4, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "DOBAVLAC", "Dobavljač", 150, 5, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "MT_NAZIV", "Profitni centar", 100, 6, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "BL_PRICE", "VPI" + ControlChars.NewLine + "račun", 100, 7, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BL_FIS_TOTAL", "MPI" + ControlChars.NewLine + "račun", 100, 8, HAlign.Right, "#,##0.00")
            ' Unlike the other columns, ART_NAZIV passes True for both flags in this slot pair, so
            ' its settings do not depend on the checkbox.
            mod_GUI.GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 100, 9, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 80, 10, HAlign.Left, Nothing, False, cbShowAdditionalArticalData.Checked, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdItems, "ART_FIRST_MPC", "Prva MPC" + ControlChars.NewLine + "cijena", 80, 11, HAlign.Right, "#,##0.00", False, cbShowAdditionalArticalData.Checked, 0, False, False, False, False)

            mod_GUI.GridSettingsColumns(grdItems, "AG_NAME", "Grupa" + ControlChars.NewLine + "artikla", 80, 12, HAlign.Left, Nothing, False, cbShowAdditionalArticalData.Checked, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdItems, "AGM_NAME", "Nad grupa", 80, 13, HAlign.Left, Nothing)

            ' The position arguments jump from 13 to 23. The columns keep their relative order
            ' because each call gets a larger value than the one before.
            mod_GUI.GridSettingsColumns(grdItems, "IS_USLUGA", "Usluga", 50, 23, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "ART_IS_KOMISIJA", "Komisija", 50, 24, HAlign.Center, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "BA_COUNT", "Količina", 50, 25, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BA_PRICE", "VPC", 70, 26, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BA_DISCOUNT", "Rabat", 50, 27, HAlign.Right, "#,##0.00")

            mod_GUI.GridSettingsColumns(grdItems, "VPC_PRICE_ARTIKLI_ROBA", "VPI" + ControlChars.NewLine + "roba", 90, 28, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "VPC_PRICE_ARTIKLI_USLUGE", "VPI" + ControlChars.NewLine + "usluge", 90, 29, HAlign.Right, "#,##0.00")


            mod_GUI.GridSettingsColumns(grdItems, "VPC_NABAVA_ARTIKLI_ROBA", " VPI nabava" + ControlChars.NewLine + "roba", 100, 30, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "VPC_NABAVA_ARTIKLI_USLUGE", "VPI nabava" + ControlChars.NewLine + "usluge", 100, 31, HAlign.Right, "#,##0.00")

            mod_GUI.GridSettingsColumns(grdItems, "RUC_ARTIKLI_ROBA", "RUC" + ControlChars.NewLine + "roba", 100, 32, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "RUC_ARTIKLI_USLUGE", "RUC" + ControlChars.NewLine + "usluge", 100, 33, HAlign.Right, "#,##0.00")
            ' RUC_TOTAL gets its caption, width and format here whether or not its summary was
            ' added above; the summary blocks and these column calls are independent.
            mod_GUI.GridSettingsColumns(grdItems, "RUC_TOTAL", "RUC", 100, 34, HAlign.Right, "#,##0.00")


            ' With "#,##0.##", decimals appear only when present: 25 shows as "25" and 13.5 as
            ' "13.5".
            mod_GUI.GridSettingsColumns(grdItems, "TAX_VALUE", "PDV %", 50, 35, HAlign.Right, "#,##0.##")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub


    'UN-3323
    Public Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try

            ' SetFilter must run first because m_Filter is passed to the fetch dialog below and
            ' m_FilterIspis is shown in lblResult after a successful fetch.
            SetFilter()

            ' The dialog runs the DB_GET_FIN_RUC_BY_ARTICAL action with m_Filter while it is shown
            ' modally. Its isOK, ResObj and m_bw_ErrMess are read only after ShowDialog returns.
            Dim rka As New frm_BASE_DB_Get
            rka.SetAction(DB_ACTIONS.DB_GET_FIN_RUC_BY_ARTICAL, m_Filter)
            rka.ShowDialog()

            ' On success, ResObj becomes M_DT_RES. The DataView is created before the extra
            ' columns are added, and it still exposes them because a DataView follows its table's
            ' current columns.
            If rka.isOK Then
                M_DT_RES = rka.ResObj
                m_dvResult = New DataView(M_DT_RES)
                ' Only PRICE_NABAVA is checked. If the fetched table already has it, none of the
                ' seven columns are added, and a missing one then simply lacks its summary in the
                ' layout.
                If Not M_DT_RES.Columns.Contains("PRICE_NABAVA") Then
                    M_DT_RES.Columns.Add("PRICE_NABAVA", GetType(Double))
                    M_DT_RES.Columns.Add("NABAVNI_IZNOS", GetType(Double))
                    M_DT_RES.Columns.Add("VPC_NABAVA_ARTIKLI_USLUGE", GetType(Double))
                    M_DT_RES.Columns.Add("VPC_NABAVA_ARTIKLI_ROBA", GetType(Double))
                    M_DT_RES.Columns.Add("RUC_ARTIKLI_ROBA", GetType(Double))
                    M_DT_RES.Columns.Add("RUC_ARTIKLI_USLUGE", GetType(Double))
                    M_DT_RES.Columns.Add("RUC_TOTAL", GetType(Double))
                End If
                ' The columns must be added before this assignment, because binding raises
                ' InitializeLayout and its summary guards only see columns that exist at that
                ' moment.
                grdItems.DataSource = m_dvResult
                ' GetFilteredInNonGroupByRows counts data rows that pass the grid's filters and
                ' leaves out group-by header rows. Right after binding with no filter, that count
                ' equals the number of rows in M_DT_RES.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                lblResult.Text = m_FilterIspis
                Me.ActiveControl = grdItems
            Else
                ' On failure, the dialog's error text is shown and the handler returns before any
                ' worker or progress form is created, so the grid keeps its previous data source.
                MessageBox.Show(
                        rka.m_bw_ErrMess,
                        "Greška",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
                rka.Dispose()
                Exit Sub
            End If
            ' The fetch dialog is disposed on both paths: here after success, and inside the
            ' failure branch before Exit Sub.
            rka.Dispose()
            ' A new worker is created on every search. Cancellation support is needed for the
            ' CancelAsync call below, and progress reporting is needed to advance the progress
            ' form.
            bwWORK = New System.ComponentModel.BackgroundWorker

            bwWORK.WorkerSupportsCancellation = True
            bwWORK.WorkerReportsProgress = True

            ' The progress range runs from 0 to the row count, so the worker is expected to report
            ' progress per row of M_DT_RES. It exists before the worker starts, whose completion
            ' closes it (with no row that can come at once).
            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Rekapitulacija prodaje po artiklima", 0, M_DT_RES.Rows.Count, True)
            bwWORK.RunWorkerAsync()
            ' ShowDialog blocks this handler until the progress form closes. Closing it with
            ' Cancel only requests cancellation: CancelAsync sets CancellationPending, and the
            ' worker must check that flag itself, so it may still be running when this handler
            ' returns.
            If _FRM_PROGRESS.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                bwWORK.CancelAsync()
            End If
            ' Disposed after its modal loop has ended (disposing it inside RunWorkerCompleted keeps Mono's loop running).
            _FRM_PROGRESS.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

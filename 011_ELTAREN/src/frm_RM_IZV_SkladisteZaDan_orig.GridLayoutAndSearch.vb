' Sets up and drives a per-article stock report for one date: it lays out the grdItems grid,
' builds the empty result table and fills it on a background worker behind a modal progress
' dialog, then prints, exports to Excel or opens detail and document forms. btnFind_Click is the
' main path. It checks m_Filter, calls SetFilter, loads G_Articles once if needed, replaces
' m_DT_RESULT and m_dvResult, filters articles into m_dvArtikli with m_FilterString, and starts
' bwWORK. Printing reads m_dvResult, and both printing and export read m_FilterIspis, so they
' depend on a search having run first. btnAdd_Click runs the search again when a document form
' reports a change.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Partial Class frm_RM_IZV_SkladisteZaDan_orig
    Inherits System.Windows.Forms.Form

#Region "Variable"

#End Region
#Region "Form Behavior"


    ''' <summary>
    ''' Handles grdItems.InitializeLayout despite its name. It first adds bold, right-aligned Sum
    ''' totals for seven quantity and value columns, then sets caption, width, position, alignment
    ''' and format for each displayed column through mod_GUI.GridSettingsColumns. Any exception is
    ''' reported through SHOW_EXCEPTION_MESSAGE instead of being raised from the event.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            Dim cKey As String
            Dim column_name As String
            mod_GUI.GridSettingsColors(grdItems, True)
            ' Two header lines let captions built with vbCrLf, such as "Jed." and "mjere", show on
            ' two rows instead of being cut off.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            ' SortMulti lets the user sort by several columns at once from the headers instead of
            ' replacing the sort on each click.
            grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            ' BottomFixed keeps the totals row pinned under the visible rows, so it stays in view
            ' while the grid scrolls.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            column_name = "STANJE"
            cKey = column_name
            ' The Exists check on Summaries stops a duplicate key from being added when the layout
            ' initializes again on a later rebind. The Columns.Exists check skips keys the bound
            ' data lacks. VB's And evaluates both sides either way.
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' Totals use two fixed decimals with grouping, so a sum of 1234.5 shows as
                ' 1,234.50 under an invariant-style culture; the actual separators follow the
                ' current culture.
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            column_name = "ULAZ"
            cKey = column_name
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            column_name = "IZLAZ"
            cKey = column_name
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            column_name = "VRIJEDNOST_MPC"
            cKey = column_name
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            column_name = "BR_PAKIRANJA"
            cKey = column_name
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            column_name = "VRIJEDNOST_VPC"
            cKey = column_name
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            column_name = "VRIJEDNOST_NABAVA"
            cKey = column_name
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(cKey) And grdItems.DisplayLayout.Bands(0).Columns.Exists(column_name) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(cKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(column_name), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(cKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            'Setting Columns**************************************************************************************************************
            If bIsSelectActive Then
                ' The two branches differ only in the eighth argument: False while bIsSelectActive
                ' is set and True otherwise. The positions passed as the fifth argument run 0–9
                ' and 11–20, so 10 is unused.
                mod_GUI.GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 90, 0, Infragistics.Win.HAlign.Left, , False, True)
            Else
                mod_GUI.GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 90, 0, Infragistics.Win.HAlign.Left, , True, True)
            End If

            mod_GUI.GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 90, 1, Infragistics.Win.HAlign.Left)
            ' Columns that take cbShowAdditionalArticalData.Checked as their last argument are
            ' tied to that checkbox. The grid applies the current state only when its layout
            ' initializes, so toggling the box has no effect until the next rebind.
            mod_GUI.GridSettingsColumns(grdItems, "ART_BAR_KOD", "Bar kod", 100, 2, Infragistics.Win.HAlign.Left, , , cbShowAdditionalArticalData.Checked)
            mod_GUI.GridSettingsColumns(grdItems, "ART_MJERA", "Jed." & vbCrLf & "mjere", 50, 3, Infragistics.Win.HAlign.Left)
            mod_GUI.GridSettingsColumns(grdItems, "ART_PAKIRANJE", "Pakiranje", 50, 4, Infragistics.Win.HAlign.Left, , , cbShowAdditionalArticalData.Checked)

            mod_GUI.GridSettingsColumns(grdItems, "ART_FIRST_MPC", "Prva MPC" & vbCrLf & "cijena", 80, 5, Infragistics.Win.HAlign.Right, "#,##0.00", , cbShowAdditionalArticalData.Checked)

            mod_GUI.GridSettingsColumns(grdItems, "AG_NAME", "Grupa" & vbCrLf & "artikla", 80, 6, Infragistics.Win.HAlign.Left, , , cbShowAdditionalArticalData.Checked)
            mod_GUI.GridSettingsColumns(grdItems, "AGM_NAME", "Nad grupa", 80, 7, Infragistics.Win.HAlign.Left, , , cbShowAdditionalArticalData.Checked)

            mod_GUI.GridSettingsColumns(grdItems, "ART_NORMATIV_ID", "Normativ", 80, 8, Infragistics.Win.HAlign.Left, , True, cbShowAdditionalArticalData.Checked)
            mod_GUI.GridSettingsColumns(grdItems, "ART_IS_KOMISIJA", "Komisijski" & vbCrLf & "artikal", 60, 9, Infragistics.Win.HAlign.Left, , , cbShowAdditionalArticalData.Checked)

            mod_GUI.GridSettingsColumns(grdItems, "ART_PRICE_NABAVA", "Nabavna" & vbCrLf & "cijena", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "ART_PRICE", "VP" & vbCrLf & "cijena", 50, 12, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "ART_MPC", "MP" & vbCrLf & "cijena", 50, 13, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' The format "#,##0.00##" shows two to four decimals on quantities: 1.5 shows as 1.50
            ' and 1.23456 as 1.2346. Value columns use a fixed two-decimal format.
            mod_GUI.GridSettingsColumns(grdItems, "ULAZ", "Ulaz", 50, 14, Infragistics.Win.HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(grdItems, "IZLAZ", "Izlaz", 50, 15, Infragistics.Win.HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(grdItems, "STANJE", "Stanje", 50, 16, Infragistics.Win.HAlign.Right, "#,##0.00##")
            mod_GUI.GridSettingsColumns(grdItems, "VRIJEDNOST_NABAVA", "Nabava" & vbCrLf & "iznos", 50, 17, Infragistics.Win.HAlign.Right, "#,##0.00")

            mod_GUI.GridSettingsColumns(grdItems, "VRIJEDNOST_VPC", "VP" & vbCrLf & "iznos", 50, 18, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "VRIJEDNOST_MPC", "MP" & vbCrLf & "iznos", 50, 19, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BR_PAKIRANJA", "Pakiranja", 50, 20, Infragistics.Win.HAlign.Right, "#,##0.00")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns a new, empty table whose column names match the keys the grid layout configures, so
    ''' the summaries and column settings attach by name. BR_PAKIRANJA and ART_FIRST_MPC are not
    ''' defined here, so when the grid shows this table the Columns.Exists guard skips the
    ''' BR_PAKIRANJA total.
    ''' </summary>
    Function Create_DataSource() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("ART_SIFRA", GetType(String))
        dt.Columns.Add("ART_NAZIV", GetType(String))

        dt.Columns.Add("ART_BAR_KOD", GetType(String))
        dt.Columns.Add("ART_PAKIRANJE", GetType(Double))
        dt.Columns.Add("ART_MJERA", GetType(String))
        dt.Columns.Add("ART_POVRATNA_NAKNADA", GetType(Double))

        dt.Columns.Add("ULAZ", GetType(Double))
        dt.Columns.Add("IZLAZ", GetType(Double))
        dt.Columns.Add("STANJE", GetType(Double))

        dt.Columns.Add("AG_NAME", GetType(String))
        dt.Columns.Add("AGM_NAME", GetType(String))

        dt.Columns.Add("ART_PRICE_NABAVA", GetType(Double))

        'prodajna
        dt.Columns.Add("ART_MPC", GetType(Double))
        dt.Columns.Add("ART_PRICE", GetType(Double))
        dt.Columns.Add("TAX_ID", GetType(Integer))
        dt.Columns.Add("ART_NORMATIV_ID", GetType(Integer))
        dt.Columns.Add("ART_IS_KOMISIJA", GetType(Boolean))

        dt.Columns.Add("VRIJEDNOST_NABAVA", GetType(Double))
        dt.Columns.Add("VRIJEDNOST_VPC", GetType(Double))
        dt.Columns.Add("VRIJEDNOST_MPC", GetType(Double))

        ' Assigning to the function name sets the return value, which is returned when the
        ' function ends.
        Create_DataSource = dt

    End Function

    Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            'provjera glave
            If m_Filter.SKLADISTE_ID = 0 Then
                ' A SKLADISTE_ID of 0 means nothing has been chosen, so the search stops here and
                ' focus moves to the selection button.
                MessageBox.Show("Odaberite skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnListaSkladista.Focus()
                Exit Sub
            End If

            ' SetFilter has to run before m_FilterString is read below; otherwise the article view
            ' would be filtered with the previous search's criteria.
            SetFilter()

            ' G_Articles is loaded only once, through a modal frm_BASE_DB_Get run with action 704.
            ' If loading fails, the error is shown and execution still continues to the steps
            ' below.
            If G_Articles Is Nothing Then
                Dim cBaseDB As New frm_BASE_DB_Get
                cBaseDB.SetAction(704, Nothing)
                cBaseDB.ShowDialog()
                If Not cBaseDB.isOK Then
                    MessageBox.Show(cBaseDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                cBaseDB.Dispose()
            End If


            ' Each search starts from a new empty table, dropping earlier results. m_dvResult
            ' wraps it, and that view is what btnPrint_Click checks and prints.
            m_DT_RESULT = Create_DataSource()
            m_dvResult = New DataView(m_DT_RESULT)


            ' A separate DataView applies m_FilterString without changing the shared G_Articles
            ' table or any other view over it.
            m_dvArtikli = New DataView(G_Articles)
            m_dvArtikli.RowFilter = m_FilterString


            ' A new worker is created for each search. It enables cancellation, which the progress
            ' dialog's Cancel result needs, and progress reporting.
            bwWORK = New System.ComponentModel.BackgroundWorker
            bwWORK.WorkerSupportsCancellation = True
            bwWORK.WorkerReportsProgress = True

            ' The dialog is given m_dvArtikli.Count, the number of articles left after
            ' m_FilterString is applied. It exists before the worker starts, whose completion
            ' closes it.
            _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Dobavljanje stanja skladišta na " & DateToString(m_Filter.DateFrom, False) & "!", 0, m_dvArtikli.Count, True)

            ' The worker starts before ShowDialog because ShowDialog blocks until the dialog
            ' closes. CancelAsync only sets CancellationPending, so the work stops only where the
            ' worker checks that flag.
            bwWORK.RunWorkerAsync()
            If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                bwWORK.CancelAsync()
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes the form.
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Printing needs a finished search with at least one row. A form that has never
            ' searched has m_dvResult as Nothing, and that case is caught here too.
            If m_dvResult Is Nothing OrElse m_dvResult.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Works on a local copy so the appended lines do not build up in m_FilterIspis over
            ' repeated prints or appear in the Excel title.
            Dim FilterIspis = m_FilterIspis

            If cbNegative.Checked Then
                ' Each checked option trims the text and appends one line. With cbNegative and
                ' cbZeroCount both checked, two lines are added after the base filter text.
                FilterIspis = FilterIspis.Trim & vbCrLf & "Ispis artikala s negativnih vrijednosti stanja"
            End If
            If cbZeroCount.Checked Then
                FilterIspis = FilterIspis.Trim & vbCrLf & "Ispis artikala s vrijednosti stanja koji nije 0"
            End If
            If cbNoTrafic.Checked Then
                FilterIspis = FilterIspis.Trim & vbCrLf & "Ispis artikala s ostvarenim prometom"
            End If

            Dim rpt As New frm_Report
            ' With preview enabled, the report is loaded into the viewer's LocalReport and shown.
            ' Otherwise a standalone LocalReport is filled the same way and sent to
            ' BASE_PrintReport with 1 as the second argument.
            If My.Settings.ShowReportPreview Then
                rpt.RM_ISPIS_STANJE_SKLADISTA(rpt.rptViewer.LocalReport, m_dvResult, FilterIspis, m_Filter)
                rpt.ShowDialog()
            Else
                Dim params As New Microsoft.Reporting.WinForms.LocalReport
                rpt.RM_ISPIS_STANJE_SKLADISTA(params, m_dvResult, FilterIspis, m_Filter)
                Dim rptPrint As New DRATATO.BASE_PrintReport
                rptPrint.PrintReport(params, 1, "", "")
            End If
            ' Disposed on both paths after use, so the report form does not stay alive after
            ' printing.
            rpt.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Only users with USR_CAN_ADMINISTRATE_WAREHOUSE can start a new document from this
            ' form.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim ISChanged As Boolean
            Try
                ' frm_RM_DOKUMENTI_Lista returns the selected document kind in CHOSED_ID. Only 1,
                ' 3, 4 and 5 open an editor, each with SetMode(3); any other positive value does
                ' nothing.
                Dim Frm = New frm_RM_DOKUMENTI_Lista(True, 3, 0)
                If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If Frm.CHOSED_ID > 0 Then
                        Select Case Frm.CHOSED_ID
                            Case 1
                                Dim child_doc As New frm_RM_PRIMKA_ORIG
                                child_doc.SetMode(3)
                                child_doc.ShowDialog()
                                If child_doc.ISChanged Then
                                    ISChanged = True
                                End If
                            Case 3
                                Dim child_doc As New frm_RM_OTPREMNICA
                                child_doc.SetMode(3)
                                child_doc.ShowDialog()
                                If child_doc.ISChanged Then
                                    ISChanged = True
                                End If
                            Case 5
                                Dim child_doc As New frm_RM_POVRAT_DOBAVLJACU
                                child_doc.SetMode(3)
                                child_doc.ShowDialog()
                                If child_doc.ISChanged Then
                                    ISChanged = True
                                End If
                            Case 4
                                Dim child_doc As New frm_RM_POVRAT_KUPCA
                                child_doc.SetMode(3)
                                child_doc.ShowDialog()
                                If child_doc.ISChanged Then
                                    ISChanged = True
                                End If
                        End Select
                        ' When any opened editor reports ISChanged, the search runs again with the
                        ' current filter, which repeats the SKLADISTE_ID check and rebuilds the
                        ' result table.
                        If ISChanged Then
                            btnFind_Click(Nothing, Nothing)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' The inner handler reports errors from the document dialogs; the outer one covers
                ' the permission check.
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs)
        Try
            ' When no row is active the method does nothing, so a click without a selection is
            ' ignored silently.
            If grdItems.ActiveRow Is Nothing Then
            Else
                ' Reads ARTIKAL_ID from the active row and opens the detail in the context of the
                ' warehouse currently held in m_Filter.
                Dim art_id As Integer = CInt(GetValue(grdItems.ActiveRow, "ARTIKAL_ID"))
                ShowArticalDetail(art_id, m_Filter.SKLADISTE_ID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblCompany_Click(sender As Object, e As EventArgs)
        Try
            ' CompanyID of 0 or less is treated as no company, and no detail window opens.
            If m_Filter.CompanyID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_Filter.CompanyID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserAssign_Click(sender As Object, e As EventArgs)
        Try
            ' KorisnikID of 0 or less is treated as no user, and no detail window opens.
            If m_Filter.KorisnikID > 0 Then
                DRATATO.mod_Functions.ShowUserDetail(m_Filter.KorisnikID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click

        Try
            ' CanExportToExcell decides whether export is allowed. When it returns False the
            ' method exits with no message here.
            If Not G_Korisnik_Logged.CanExportToExcell() Then Exit Sub
            Dim saveData As New SaveFileDialog()
            With saveData
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim FileName As String
            If saveData.ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileName = saveData.FileName
            Else
                Exit Sub
            End If
            Dim ULTRA_WORKBOOK As New Infragistics.Documents.Excel.Workbook
            Dim ULTRA_SHEET As Infragistics.Documents.Excel.Worksheet
            ' Row 0 holds m_FilterIspis as a title. The Infragistics font height of 300 is in
            ' twentieths of a point, which is 15 points.
            ULTRA_SHEET = ULTRA_WORKBOOK.Worksheets.Add("Kartica_artikla")
            ULTRA_SHEET.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            ULTRA_SHEET.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ULTRA_SHEET.Rows(0).Cells(0).Value = m_FilterIspis

            ' Export begins at row 1, column 0, so the grid lands under the title without
            ' overwriting it. It exports the grid as displayed, including its sort and visible
            ' columns.
            UltraGridExcelExporter1.Export(grdItems, ULTRA_SHEET, 1, 0)

            ' Save writes the workbook in the .xls format that the dialog's default extension and
            ' filter require.
            ULTRA_WORKBOOK.Save(FileName)

            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + vbCrLf + FileName + vbCrLf + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim myProcess As New Diagnostics.Process()
                ' FileName is the document path itself, so the shell's association for .xls
                ' decides which program opens it. The quoted path and /e are passed to that
                ' program as arguments.
                myProcess.StartInfo.Arguments = Chr(34) & FileName & Chr(34) & " /e"
                myProcess.StartInfo.FileName = FileName
                myProcess.Start()
            End If

        Catch ex As Exception
            ' The cursor is reset on failure as well, and the error is shown as an information
            ' message instead of through SHOW_EXCEPTION_MESSAGE.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The handler is empty, so clicking lblTitle has no effect.
    ''' </summary>
    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub

#End Region

End Class

' Lays out the bill list grid, runs the bill search and handles the buttons of the bill
' administration form. SetFilter fills m_Filter, and a database dialog run with action 701 returns
' a DataTable. That table is wrapped in m_dvResult and bound to grdItems. Print reads m_dvResult,
' while add, detail and delete re-run btnFind_Click to refresh the grid and then reselect a row by
' BL_ID. In select mode (bIsSelectActive) btnOK_Click hands the chosen bill back to the caller
' through the public CHOSED_ fields.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI

Partial Public Class frm_FIN_BillList_Administration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' View over the last search result; it is both the grid's data source and the source for
    ''' printing, and each successful search replaces it with a view over the new table.
    ''' </summary>
    Private m_dvResult As DataView

    ''' <summary>
    ''' Output for the caller of a modal select dialog; only btnOK_Click writes it, just before
    ''' setting DialogResult to OK.
    ''' </summary>
    Public CHOSED_BILL_ID As Integer
    ''' <summary>
    ''' The grid's selected rows at the moment OK was pressed; this can hold several rows, unlike
    ''' CHOSED_BILL_ID which comes from the active row only.
    ''' </summary>
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    ''' <summary>
    ''' Copied from the save-path dialog just before the background print worker starts, so they
    ''' hold the choices made for that run.
    ''' </summary>
    Private m_broj_ispisa As Integer
    Private m_path_save As String

    ''' <summary>
    ''' Modal progress dialog shown while bwPrint_A4 runs; its range runs from 0 to the number of
    ''' rows in m_dvResult.
    ''' </summary>
    Private _FRM_PROGRESS As frm_HELP_PROGRES

    ''' <summary>
    ''' Builds the grid layout: colours, two-line headers, bottom summaries and per-column settings.
    ''' Each summary is added only if its key does not exist yet, so repeated layout passes, such as
    ''' rebinding after each search, do not add a duplicate key.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            Dim sKey As String

            Call GridSettingsColors(grdItems, True)

            ' Two header lines are needed because many captions below contain vbCrLf, for example
            ' "Bruto" and "vrijednost".
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' Outside select mode the bill label is styled like a link-button (blue, bold,
            ' underlined); in select mode it stays a plain cell.
            If Not bIsSelectActive Then
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.ForeColor = Color.Blue
            End If

            ' Summaries are pinned to a fixed area at the bottom of the grid and shown without a
            ' caption, so only the formatted totals appear.
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            ' Sum over the whole column, formatted with grouping and two decimals; for example,
            ' 1234.5 appears as 1,234.50 under an English culture and uses the current culture's
            ' separators otherwise.
            sKey = "BL_PRICE"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            sKey = "BL_TOTAL"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            sKey = "BILL_OTVOREN"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' Unlike the three sums above, this one first checks that the column is in the result,
            ' because Columns(sKey) is only reached when the result actually contains TOTAL_EUR.
            sKey = "TOTAL_EUR"
            If grdItems.DisplayLayout.Bands(0).Columns.Exists(sKey) Then
                If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey) Then
                    grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = " {0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If
            End If

            ' Arguments run key, caption, width, position, alignment, then display format (Nothing
            ' means no format). Some calls also pass a setting or a checkbox value, so those
            ' columns depend on that value at the time the layout runs.
            Call GridSettingsColumns(grdItems, "BL_DESC_NO_PRINT", "Bilješka", 40, 0, Infragistics.Win.HAlign.Center, Nothing, True, G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 80, 1, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "TIP", "Tip", 70, 2, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 3, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "PARTNER_OIB", "OIB", 90, 4, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "MT_NAZIV", "Profitni centar", 100, 5, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR, 0, False, False, False, False)
            ' This column depends on either the profit-centre setting or the fiscalisation-detail
            ' checkbox; for example, it still gets True with the setting off as long as the box is
            ' checked.
            Call GridSettingsColumns(grdItems, "SKL_NAME", "Skladište", 100, 6, Infragistics.Win.HAlign.Left, Nothing, False, (G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Or cbFiskalizacijaDetail.Checked), 0, False, False, False, False)
            ' Date formats differ per column: the bill date shows the time, while the currency
            ' date shows the date only.
            Call GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum" & vbCrLf & "računa", 100, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            Call GridSettingsColumns(grdItems, "BL_DATE_VALUTA", "Datum" & vbCrLf & "valute", 80, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Call GridSettingsColumns(grdItems, "DAYS_PASS", "Dana do" & vbCrLf & "valute plačanja", 80, 9, Infragistics.Win.HAlign.Right, "#,##0.##")
            Call GridSettingsColumns(grdItems, "BL_PRICE", "Netto" & vbCrLf & "vrijednost", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdItems, "BL_TOTAL", "Bruto" & vbCrLf & "vrijednost", 100, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdItems, "BILL_OTVOREN", "Bruto" & vbCrLf & "Otvoreno", 100, 12, Infragistics.Win.HAlign.Right, "#,##0.00")

            ' From here on, the fiscalisation columns all take cbFiskalizacijaDetail.Checked in
            ' the same argument slot, so toggling that box only changes them on the next layout
            ' pass.
            Call GridSettingsColumns(grdItems, "BL_FIS_UUID", "UUID:", 100, 22, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_NP", "NP", 80, 23, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm", False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_PARAGON_BROJ", "Paragon" & vbCrLf & "broj", 60, 24, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_VRIJEME_SLANJA", "Datum" & vbCrLf & "slanja", 80, 25, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm", False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_VRIJEME_OBRADE", "Datum" & vbCrLf & "potvrde", 80, 26, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm", False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_ZASTITNI_KOD", "Zaštitni" & vbCrLf & "kod", 150, 27, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_JIR", "JIR", 150, 28, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "NAKNADNA_DOSTAVA", "Naknadna" & vbCrLf & "dostava", 50, 29, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)

            Call GridSettingsColumns(grdItems, "BL_FISK2_ID", "eRN - ID", 150, 50, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FISK2_STATUS", "eRN - Status", 120, 31, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "FISK_TIP", "Tip" & vbCrLf & "fiskalizacije", 60, 32, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)

            Call GridSettingsColumns(grdItems, "BL_DESCRIPTION", "Napomena", 200, 33, Infragistics.Win.HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, True, False, False)

            ' Only in test mode, an unbound string column is added the first time. On later passes
            ' the existing column is unhidden instead of being added again, which would create a
            ' duplicate key.
            If G_Postavke_LOCAL.TEST_MODE Then
                If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("PROVJERA_POREZNA") Then
                    grdItems.DisplayLayout.Bands(0).Columns.Add("PROVJERA_POREZNA")
                    grdItems.DisplayLayout.Bands(0).Columns("PROVJERA_POREZNA").DataType = GetType(String)
                Else
                    grdItems.DisplayLayout.Bands(0).Columns("PROVJERA_POREZNA").Hidden = False
                End If
                Call GridSettingsColumns(grdItems, "PROVJERA_POREZNA", "PROVJERA POREZNA", 80, 34, Infragistics.Win.HAlign.Center, Nothing, True, True, 0, False, False, False, False)
            End If

        Catch ex As Exception
            ' Errors are only shown, so a failure part-way leaves the layout partly applied.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Public, so it can also be called directly to refresh. SetFilter must run first so that
    ''' m_Filter matches the current controls before the dialog loads data for action 701.
    ''' </summary>
    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            SetFilter()

            Dim FRM_GET As New frm_BASE_DB_Get
            FRM_GET.SetAction(701, m_Filter)

            FRM_GET.ShowDialog()

            If FRM_GET.isOK Then

                ' The dialog's result object is treated as a DataTable; the view over it becomes
                ' the new grid source and replaces the previous result.
                Dim dt As DataTable = FRM_GET.ResObj
                m_dvResult = New DataView(dt)
                grdItems.DataSource = m_dvResult

                ' The count uses rows that pass the grid's column filters and are not group-by
                ' rows, so it can be lower than the table's row count.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

                lblResult.Text = m_FilterIspis

                ' Activates the last row and scrolls it to the top of the view, then gives the
                ' grid focus; an empty result skips this.
                If grdItems.Rows.Count > 0 Then
                    grdItems.Rows(grdItems.Rows.Count - 1).Activate()
                    grdItems.ActiveRowScrollRegion.FirstRow = grdItems.ActiveRow
                    Me.ActiveControl = grdItems
                End If

            Else
                ' On failure the dialog's own error text is shown, and the grid keeps its previous
                ' data.
                MessageBox.Show(FRM_GET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            FRM_GET.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Option 1 prints a report of the list, either through the preview window or directly on a
    ''' LocalReport. Option 2 asks for a copy count or save path and runs the print on a background
    ''' worker behind a progress dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If m_dvResult.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim FRM_OPT As New frm_FIN_PrintOption
            FRM_OPT.ShowDialog()

            If FRM_OPT.OptionChosed = 1 Then
                Dim FRM As New frm_Report
                If My.Settings.ShowReportPreview Then

                    ' The report gets m_dvResult.Table, which is the whole underlying table rather
                    ' than the view's rows. The preview is shown, or the report printed, only when
                    ' the report function returns True.
                    If FRM.FIN_ISPIS_RacuniLista(FRM.rptViewer.LocalReport, m_dvResult.Table, m_FilterIspis) Then
                        FRM.ShowDialog()
                    End If

                Else
                    Dim m_LocRep As New Microsoft.Reporting.WinForms.LocalReport
                    If FRM.FIN_ISPIS_RacuniLista(m_LocRep, m_dvResult.Table, m_FilterIspis) Then
                        Dim REP As New BASE_PrintReport
                        Call REP.PrintReport(m_LocRep, 1, "", "")
                    End If
                End If

            ElseIf FRM_OPT.OptionChosed = 2 Then
                Dim frm_p As New frm_HELP_Print_SavePath
                If frm_p.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_broj_ispisa = frm_p.m_broj_ispisa
                    m_path_save = frm_p.m_path_save

                    ' If the dialog returned OK but gave neither a count nor a path, both dialogs
                    ' are disposed and nothing is started.
                    If m_broj_ispisa = 0 And m_path_save = "" Then
                        frm_p.Dispose()
                        FRM_OPT.Dispose()
                        Exit Sub
                    End If

                    ' A new worker is made for each run. Cancellation support must be on, or
                    ' CancelAsync would throw InvalidOperationException.
                    bwPrint_A4 = New System.ComponentModel.BackgroundWorker()
                    bwPrint_A4.WorkerSupportsCancellation = True
                    bwPrint_A4.WorkerReportsProgress = True
                    ' The worker starts before the progress dialog opens, and ShowDialog then
                    ' blocks this handler until the dialog closes.
                    bwPrint_A4.RunWorkerAsync()
                    _FRM_PROGRESS = New frm_HELP_PROGRES("", "Ispis liste računa", 0, m_dvResult.Count, True)
                    ' Cancel only requests a stop through CancelAsync; the work itself has to
                    ' check CancellationPending to stop.
                    If _FRM_PROGRESS.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                        bwPrint_A4.CancelAsync()
                    End If
                End If
                frm_p.Dispose()
            End If

            FRM_OPT.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: closed year, user rights, then the back-office licence flag. A new bill
    ''' is created only if all three pass.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If G_LicenceStruct.IS_BackOffice_Registered Then
                    MessageBox.Show("Nedostupna opcija." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Resets the specification id in the shared filter before NewBill receives it,
                    ' so the value from the last search is not carried into the new bill.
                    m_Filter.BILL_SPECIFICATION_ID = 0

                    ' On success the list is reloaded, and the bill just created (G_LAST_BILL_ID)
                    ' is selected in the refreshed grid.
                    If NewBill(Nothing, Nothing, Nothing, True, Nothing, Nothing, Nothing, m_Filter, Nothing, 0) Then
                        Call btnFind_Click(Nothing, Nothing)
                        Call GridRowSelect(grdItems, G_LAST_BILL_ID, "BL_ID")
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow IsNot Nothing Then
                ' The id is read before the refresh, because btnFind_Click rebinds the grid and
                ' the active row does not survive that.
                Dim BL_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")

                ' Refreshes and reselects only when the detail call returns True.
                If ShowBillDetail(BL_ID) Then

                    Call btnFind_Click(Nothing, Nothing)

                    Call GridRowSelect(grdItems, BL_ID, "BL_ID")

                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Needs an active row and the administration right. It then asks for confirmation
            ' before deleting by BL_ID and reloading the list.
            If grdItems.ActiveRow IsNot Nothing Then
                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim BL_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")

                        Dim BILL As New FIN_Bill(BL_ID)
                        BILL.Delete()

                        Call btnFind_Click(Nothing, Nothing)

                    End If
                End If
            End If

        Catch ex As Exception
            ' Errors here are passed through GetErrorMessage and shown as an info box, unlike the
            ' other handlers.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Only a picked company with an id above zero changes the filter and the label; the new filter
    ''' is used on the next search.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for users: the id, name and label are updated only when a user with an id above
    ''' zero is returned.
    ''' </summary>
    Private Sub btnListUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try

            Dim frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = frm.CHOSED_USER_ID
                    m_Filter.Korisnik = frm.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            ' The label acts as a link only once a company is set in the filter; an id of zero
            ' does nothing.
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserAssign.Click
        Try
            ' Opens user details only when a user id is set in the filter.
            If m_Filter.KorisnikID > 0 Then
                ShowUserDetail(m_Filter.KorisnikID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbPlacanja_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPlacanja.CheckedChanged
        ' The payment combo is shown only while its checkbox is ticked.
        cmbPlacanja.Visible = cbPlacanja.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Without an active row nothing is set and the dialog stays open. Otherwise setting
            ' DialogResult closes a modal form, and the caller reads the CHOSED_ fields.
            If grdItems.ActiveRow IsNot Nothing Then
                CHOSED_BILL_ID = GetValue(grdItems.ActiveRow, "BL_ID")
                CHOSED_BILL_NAME = GetValue(grdItems.ActiveRow, "BL_LABEL")
                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes a modal form with Cancel and leaves the CHOSED_ fields unchanged.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class

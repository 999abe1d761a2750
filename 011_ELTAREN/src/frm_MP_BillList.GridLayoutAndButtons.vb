' Lays out and drives a form that lists retail bills with their fiscalisation data. btnFind_Click
' calls SetFilter, passes m_Filter to a database fetch dialog and keeps the returned table in
' m_dtResult and m_dvResult. The grid, the two print paths and the Excel export all read those
' fields, so they reflect the last successful search. The filter pickers write into m_Filter and
' mirror the choice into a label. The checkbox handlers open a picker only once m_FORM_LOADED is
' set. Detail and delete rerun the search to refresh the grid.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.mod_DataQueries
Imports DRATATO.mod_Language
Imports DRATATO.ModelBaza.Model1
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports System.ComponentModel
Imports DRATATO.frm_POS_A4_Remote

Partial Public Class frm_MP_BillList
    Inherits Form

    ''' <summary>
    ''' Runs when the grid raises InitializeLayout and again, with Nothing arguments, from
    ''' cbFiskalizacijaDetail_CheckedChanged, so it must not use sender or e. Every step here is
    ''' safe to repeat. Summaries are added only if missing, and the column settings are simply
    ''' reapplied with the current checkbox state.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            Call GridSettingsColors(grdItems, True)

            ' Two header lines let captions built with vbCrLf, such as "Način" & vbCrLf &
            ' "plaćanja", show on two rows instead of being cut off.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

            ' Sums are shown on group-by rows, so each group carries its own totals when the user
            ' groups by a column.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.InGroupByRows

            Dim bandM As Integer = 0
            Dim ccKey As String = "BL_FIS_TOTAL"

            ' A sum is added only when no summary with this key exists yet and the bound data has
            ' the column. On the first layout pass it is created; on a rerun from the checkbox,
            ' Summaries.Exists is true and the block is skipped, so Add never receives a duplicate
            ' key.
            If Not grdItems.DisplayLayout.Bands(bandM).Summaries.Exists(ccKey) And grdItems.DisplayLayout.Bands(bandM).Columns.Exists(ccKey) Then
                grdItems.DisplayLayout.Bands(bandM).Summaries.Add(ccKey, SummaryType.Sum, grdItems.DisplayLayout.Bands(bandM).Columns(ccKey), SummaryPosition.UseSummaryPositionColumn)
                ' The format gives thousands grouping and two decimals. For example, 1234.5 shows
                ' as 1,234.50 where the current culture uses those separators, and the leading
                ' space stays in the text.
                grdItems.DisplayLayout.Bands(bandM).Summaries(ccKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(bandM).Summaries(ccKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(bandM).Summaries(ccKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' The same guarded summary is repeated for the VAT column, reusing bandM and changing
            ' only ccKey.
            ccKey = "BL_PDV"
            If Not grdItems.DisplayLayout.Bands(bandM).Summaries.Exists(ccKey) And grdItems.DisplayLayout.Bands(bandM).Columns.Exists(ccKey) Then
                grdItems.DisplayLayout.Bands(bandM).Summaries.Add(ccKey, SummaryType.Sum, grdItems.DisplayLayout.Bands(bandM).Columns(ccKey), SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(bandM).Summaries(ccKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(bandM).Summaries(ccKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(bandM).Summaries(ccKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            ' The number after the width sets the column order, 0 to 17. The argument after the
            ' format is what differs between calls. Here it is
            ' G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA, for BL_LABEL it is Not bIsSelectActive, and
            ' for the fiscal columns it is cbFiskalizacijaDetail.Checked. That is why rerunning
            ' this method on a checkbox change updates those columns.
            Call GridSettingsColumns(grdItems, "BL_DESC_NO_PRINT", "Bilješka", 40, 0, HAlign.Center, Nothing, True, G_Postavke_LOCAL.FIN_SHOW_BILL_BILJESKA, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 80, 1, HAlign.Left, Nothing, Not bIsSelectActive, True, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "TIP", "Tip", 120, 2, HAlign.Left, Nothing)


            Call GridSettingsColumns(grdItems, "PAY_NAME", "Način" & vbCrLf & "plaćanja", 120, 3, HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 4, HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum" & vbCrLf & "računa", 120, 5, HAlign.Left, "dd.MM.yyyy. HH:mm")

            Call GridSettingsColumns(grdItems, "USER_FACTURED", "Dokument" & vbCrLf & "sastavio", 120, 6, HAlign.Left, Nothing)
            ' BL_FIS_NP and the BL_FIS_*, NAKNADNA_DOSTAVA and FISK_TIP columns below all take
            ' cbFiskalizacijaDetail.Checked, so they follow that checkbox as one group.
            Call GridSettingsColumns(grdItems, "BL_FIS_NP", "NP", 80, 7, HAlign.Left, "dd.MM.yyyy. HH:mm", False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_PDV", "PDV", 100, 8, HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdItems, "BL_FIS_TOTAL", "Iznos", 100, 9, HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdItems, "BL_FIS_UUID", "UUID:", 100, 10, HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_PARAGON_BROJ", "Paragon" & vbCrLf & "broj", 60, 11, HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)


            Call GridSettingsColumns(grdItems, "BL_FIS_VRIJEME_SLANJA", "Datum" & vbCrLf & "slanja", 80, 12, HAlign.Left, "dd.MM.yyyy. HH:mm", False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)


            Call GridSettingsColumns(grdItems, "BL_FIS_VRIJEME_OBRADE", "Datum" & vbCrLf & "potvrde", 80, 13, HAlign.Left, "dd.MM.yyyy. HH:mm", False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)


            Call GridSettingsColumns(grdItems, "BL_FIS_ZASTITNI_KOD", "Zaštitni" & vbCrLf & "kod", 150, 14, HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "BL_FIS_JIR", "JIR", 150, 15, HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)

            Call GridSettingsColumns(grdItems, "NAKNADNA_DOSTAVA", "Naknadna" & vbCrLf & "dostava", 50, 16, HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)

            Call GridSettingsColumns(grdItems, "FISK_TIP", "Tip" & vbCrLf & "fiskalizacije", 60, 17, HAlign.Left, Nothing, False, cbFiskalizacijaDetail.Checked, 0, False, False, False, False)



        Catch ex As Exception
            ' Any failure is shown as a message, and the layout stays as far as it got.
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Public and also called with Nothing arguments after a detail edit or a delete, to reload the
    ''' list. SetFilter must run first so m_Filter and m_FilterIspis match the current controls
    ''' before the fetch dialog reads them.
    ''' </summary>
    Public Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try

            Call SetFilter()


            Dim _frm_BASE_DB_Get As New frm_BASE_DB_Get()

            Call _frm_BASE_DB_Get.SetAction(754, m_Filter) '754 lista racuna - maloprodaja - racuni fiskalizacija
            _frm_BASE_DB_Get.ShowDialog()

            If _frm_BASE_DB_Get.isOK = True Then

                ' ResObj is treated as a DataTable. A new DataView is wrapped around it on each
                ' search, so the grid binding and m_dvResult always point at the latest result.
                m_dtResult = _frm_BASE_DB_Get.ResObj
                m_dvResult = New DataView(m_dtResult)

                grdItems.DataSource = m_dvResult
                lblResult.Text = m_FilterIspis

                ' The count comes from GetFilteredInNonGroupByRows. Rows hidden by a grid filter
                ' are excluded, and group-by header rows are not counted.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                If grdItems.Rows.Count > 0 Then
                    ' The last row in bound order is activated and scrolled to the top of the
                    ' view, and focus moves to the grid so keyboard navigation starts there.
                    grdItems.Rows(grdItems.Rows.Count - 1).Activate()
                    grdItems.ActiveRowScrollRegion.FirstRow = grdItems.ActiveRow
                    Me.ActiveControl = grdItems
                End If
            Else
                ' When the fetch dialog reports failure, its own error text is shown and the grid
                ' keeps its previous data.
                MessageBox.Show(_frm_BASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _frm_BASE_DB_Get.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Checks the view's row count before any dialog opens, so an empty result never
            ' reaches the report code.
            If m_dvResult.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frm_FIN_PrintOption As New frm_FIN_PrintOption()
            frm_FIN_PrintOption.ShowDialog()

            ' Option 1 builds the list report from the view's underlying table and the filter
            ' caption. Depending on My.Settings.ShowReportPreview, it fills the viewer's
            ' LocalReport and shows it, or fills a standalone LocalReport and prints it directly.
            ' Either way, printing happens only if MP_ISPIS_RacuniLista returns True.
            If frm_FIN_PrintOption.OptionChosed = 1 Then

                Dim frmRep As New frm_Report

                If My.Settings.ShowReportPreview = True Then


                    If frmRep.MP_ISPIS_RacuniLista(frmRep.rptViewer.LocalReport, m_dvResult.Table, m_FilterIspis) Then
                        frmRep.ShowDialog()
                    End If


                Else

                    Dim _rptL As New LocalReport()
                    If frmRep.MP_ISPIS_RacuniLista(_rptL, m_dvResult.Table, m_FilterIspis) Then
                        Dim _pr As New BASE_PrintReport

                        Call _pr.PrintReport(_rptL, 1, "", "")

                    End If

                End If


            ElseIf frm_FIN_PrintOption.OptionChosed = 2 Then

                Dim _frm_HELP_Print_SavePath As New frm_HELP_Print_SavePath
                If _frm_HELP_Print_SavePath.ShowDialog = DialogResult.OK Then

                    ' Option 2 asks for a copy count and a save path. When both are empty, nothing
                    ' is printed. The early exit disposes both dialogs itself because it skips the
                    ' Dispose calls further down.
                    m_broj_ispisa = _frm_HELP_Print_SavePath.m_broj_ispisa
                    m_path_save = _frm_HELP_Print_SavePath.m_path_save
                    If m_broj_ispisa = 0 And m_path_save = "" Then
                        _frm_HELP_Print_SavePath.Dispose()
                        frm_FIN_PrintOption.Dispose()
                        Exit Sub
                    End If

                    ' A fresh worker is created each time and started before the progress form
                    ' opens. The modal progress form, sized to m_dvResult.Count, blocks this
                    ' handler until it closes. A Cancel result only calls CancelAsync, which sets
                    ' CancellationPending for the worker to observe.
                    bwPrint_A4 = New BackgroundWorker
                    bwPrint_A4.WorkerSupportsCancellation = True
                    bwPrint_A4.WorkerReportsProgress = True

                    bwPrint_A4.RunWorkerAsync()

                    _FRM_PROGRESS = New frm_HELP_PROGRES("", "Ispis liste računa", 0, m_dvResult.Count, True)
                    If _FRM_PROGRESS.ShowDialog() = Windows.Forms.DialogResult.Cancel Then bwPrint_A4.CancelAsync()


                End If
                _frm_HELP_Print_SavePath.Dispose()

            End If

            frm_FIN_PrintOption.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#Region "Detail"
    ''' <summary>
    ''' Opens the bill from the active row's BL_ID. The list is reloaded only when ShowBillDetail
    ''' returns True; when no row is active, nothing happens.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs)
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim _CHOSED_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")


                If ShowBillDetail(_CHOSED_ID) = True Then
                    Call btnFind_Click(Nothing, Nothing)
                End If

            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        Try
            If Not grdItems.ActiveRow Is Nothing Then

                ' Deletion needs an active row, the USR_CAN_ADMINISTRATE_BILLS right and an
                ' explicit Yes. Without the right, an info message explains why nothing happened.
                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then

                    If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim _CHOSED_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")

                        ' The bill is loaded by its BL_ID and deleted, then the search reruns so
                        ' the removed row disappears from the grid and the totals.
                        Dim _Bill As New FIN_Bill(_CHOSED_ID)
                        _Bill.Delete()

                        Call btnFind_Click(Nothing, Nothing)

                    End If

                Else
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If
        Catch ex As Exception
            ' Delete errors are passed through GetErrorMessage before display, unlike the other
            ' handlers, which show ex.Message.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

#End Region

#Region "FILTER"
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try

            Dim frm_BASE_CompanyList As New frm_BASE_CompanyList(1, True, False)

            ' The company filter changes only on OK with an ID above zero. Cancelling or returning
            ' 0 keeps the previous CompanyName, CompanyID and label, which are always updated
            ' together.
            If frm_BASE_CompanyList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm_BASE_CompanyList.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frm_BASE_CompanyList.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm_BASE_CompanyList.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frm_BASE_CompanyList.CHOSED_COMPANY_ID
                End If
            End If
            frm_BASE_CompanyList.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim _frm As New frm_BASE_UserList_1(True, True, False)

            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Same rule for the user filter. KorisnikID and Korisnik are set together, and the
                ' label shows the stored name.
                If _frm.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = _frm.CHOSED_USER_ID
                    m_Filter.Korisnik = _frm.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If

            End If
            _frm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' A CompanyID of 0 means no company is chosen, so clicking the label only opens
            ' details once a picker has set an ID.
            If m_Filter.CompanyID > 0 Then
                Call ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub lblUserAssign_Click(sender As Object, e As EventArgs) Handles lblUserAssign.Click
        Try
            If m_Filter.KorisnikID > 0 Then
                Call ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' With no active row the click does nothing and the form stays open. Exceptions here
            ' are discarded without a message.
            If Not grdItems.ActiveRow Is Nothing Then

                CHOSED_BILL_ID = GetValue(grdItems.ActiveRow, "BL_ID")
                CHOSED_BILL_NAME = GetValue(grdItems.ActiveRow, "BL_LABEL")
                ' CHOSED_ROWS holds the grid's selected rows, which can differ from the active row
                ' that supplies CHOSED_BILL_ID and CHOSED_BILL_NAME.
                CHOSED_ROWS = grdItems.Selected.Rows

                ' Setting DialogResult closes the form when it is shown modally, handing these
                ' values back to the caller.
                DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            End If
        Catch ex As Exception
        End Try



    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnListNacinPlacanja_Click(sender As Object, e As EventArgs) Handles btnListNacinPlacanja.Click
        Try
            Dim _frm As New frm_BASE_PaymentTypeista(True, False, False, False, False)

            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' As with the other pickers, PAYMENT_TYPE_ID and PAYMENT_TYPE change only on OK
                ' with an ID above zero.
                If _frm.CHOSED_PT_ID > 0 Then
                    m_Filter.PAYMENT_TYPE_ID = _frm.CHOSED_PT_ID
                    m_Filter.PAYMENT_TYPE = _frm.CHOSED_PT_NAME
                    lblNacinPlacanja.Text = m_Filter.PAYMENT_TYPE
                End If
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub cbUser_CheckedChanged(sender As Object, e As EventArgs) Handles cbUser.CheckedChanged
        ' The panel follows the checkbox. m_FORM_LOADED stops the picker from opening while the
        ' form is still setting checkbox states during load. Unchecking only hides the panel;
        ' m_Filter's user values are left untouched here.
        panUser.Visible = cbUser.Checked
        If cbUser.Checked And m_FORM_LOADED Then
            Call btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbNacinPlacanja_CheckedChanged(sender As Object, e As EventArgs) Handles cbNacinPlacanja.CheckedChanged
        panNacinPlacanja.Visible = cbNacinPlacanja.Checked
        If cbNacinPlacanja.Checked And m_FORM_LOADED Then Call btnListNacinPlacanja_Click(Nothing, Nothing)
    End Sub

#End Region

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click

        Try
            ' Without export rights, the handler exits silently.
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub


            Dim saveFileDialog1 As New SaveFileDialog()
            With saveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"

            End With


            Dim _fname As String
            If saveFileDialog1.ShowDialog() = DialogResult.OK Then

                ' Display File Name
                _fname = saveFileDialog1.FileName

            Else
                Exit Sub

            End If

            Dim ef As New Workbook()
            ' Row 0 holds the filter caption as a title. Font height is in twentieths of a point,
            ' so 300 gives 15 pt.
            Dim sheet1 As Worksheet = ef.Worksheets.Add("Racuni")
            sheet1.Rows(0).Cells(0).CellFormat.Font.Color = Drawing.Color.DarkBlue
            sheet1.Rows(0).Cells(0).CellFormat.Font.Height = 300

            sheet1.Rows(0).Cells(0).Value = m_FilterIspis

            ' The grid is exported from row 1, column 0, directly under the title, using the
            ' grid's current layout and filtering.
            Me.UltraGridExcelExporter1.Export(grdItems, sheet1, 1, 0)

            ef.Save(_fname)
            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & _fname & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim xlApp As New Process()

                ' The file itself is started so the system's associated application opens it. The
                ' quoted path and /e are passed to that application as arguments.
                xlApp.StartInfo.Arguments = ControlChars.Quote & _fname & ControlChars.Quote & " /e"
                xlApp.StartInfo.FileName = _fname
                xlApp.Start()
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cbFiskalizacijaDetail_CheckedChanged(sender As Object, e As EventArgs) Handles cbFiskalizacijaDetail.CheckedChanged
        ' Re-applies the whole layout so the fiscal-detail columns show or hide to match the new
        ' checkbox state.
        Call grdOffers_InitializeLayout(Nothing, Nothing)
    End Sub

    Private Sub btnPrint_POS_Click(sender As Object, e As EventArgs) Handles btnPrint_POS.Click
        Try


            Dim _frm_FIN_PrintOption As New frm_FIN_PrintOption()
            _frm_FIN_PrintOption.ShowDialog()

            ' Option 1 hands the whole view and the filter caption to the POS print form as a
            ' FIN_REPORT, with print mode 4.
            If _frm_FIN_PrintOption.OptionChosed = 1 Then
                Dim _frm_PUBLIC_print_POS As New frm_PUBLIC_print_POS("ISPIS RAČUNI", -1)

                Dim rpt As New FIN_REPORT

                rpt.DV_IMPUT = m_dvResult
                rpt.FILTER_ISPIS = m_FilterIspis
                Call _frm_PUBLIC_print_POS.SetPrintOptions(4, rpt)
                _frm_PUBLIC_print_POS.ShowDialog()

            ElseIf _frm_FIN_PrintOption.OptionChosed = 2 Then
                ' Option 2 uses bwPrint, a different worker from the A4 path. Its progress maximum
                ' is the table's row count rather than the view's count. Unlike btnPrint_Click,
                ' there is no empty-list check first.
                bwPrint = New BackgroundWorker
                bwPrint.WorkerSupportsCancellation = True
                bwPrint.WorkerReportsProgress = True

                bwPrint.RunWorkerAsync()

                _FRM_PROGRESS = New frm_HELP_PROGRES("", "Ispis liste maloprodajnih računa", 0, m_dtResult.Rows.Count, True)
                If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then bwPrint.CancelAsync()


            End If

            _frm_FIN_PrintOption.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Bound to btnRekapitulacija. It needs the recapitulation right and exits silently without it.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles btnRekapitulacija.Click

        Try

            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub

            Dim ff As New BASE_FILTER

            ' The recap filter comes from the global business premises and payment device plus the
            ' two date pickers. m_Filter's company, user, contact and payment-type choices are not
            ' passed on.
            ff.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_MP.ID)
            ff.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora


            ff.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            ff.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            ff.DateFrom = dtStart.Value
            ff.DateTo = dtEnd.Value
            Dim _frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA As New frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA(ff, False)
            _frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA.ShowDialog()
            _frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub


    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            Dim CompanyId As Guid = m_Filter.ContactID
            ' Guid.Empty means no contact is chosen, so details open only after
            ' btnListContacts_Click has stored one.
            If Not CompanyId.Equals(Guid.Empty) Then
                Call ShowContactDetail(m_Filter.ContactID, 2, False) 'NASA FIRMA
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cbContact_CheckedChanged(sender As Object, e As EventArgs) Handles cbContact.CheckedChanged
        ' Same pattern as the user checkbox: show the panel, and open the contact picker only
        ' after load.
        panContact.Visible = cbContact.Checked
        If cbContact.Checked And m_FORM_LOADED Then Call btnListContacts_Click(Nothing, Nothing)
    End Sub


    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try


            ' The contact list opens scoped to the company currently in m_Filter.
            Dim _frm As New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True) 'kontakti za odabranu firmu

            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' On OK, both the contact and its company are copied into m_Filter and the labels.
                ' Picking a contact can therefore replace an earlier company choice, and unlike
                ' the company picker there is no ID above zero check.
                m_Filter.ContactName = _frm.CHOSED_CONTACT_NAME
                lblContact.Text = _frm.CHOSED_CONTACT_NAME
                m_Filter.ContactID = _frm.CHOSED_CONTACT_ID

                m_Filter.CompanyName = _frm.CHOSED_COMPANY_NAME
                lblCompany.Text = _frm.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = _frm.CHOSED_COMPANY_ID

            End If
            _frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

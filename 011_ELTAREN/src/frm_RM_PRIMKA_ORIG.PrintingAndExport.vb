' Handles the document form once its background load finishes, and then serves its print, export,
' filter, service-order and info buttons. The load's completion handler closes the progress
' window, binds grdStavke to oDV and copies header fields from m_DODUMENT into the labels, so
' later actions read the document and grid in that state. The three report buttons and the direct
' print act only when m_mode is 2, each filling a frm_Report viewer from m_DODUMENT and going on
' only if the fill returns True. Excel export, file export, POS printing and the service-order
' picker also read m_DODUMENT, and the picker writes the chosen order back into it.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports DRATATO

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the worker's UserState to the progress window, always with 0 as the second argument.
    ''' It is skipped once that window is gone or disposed, and any exception here is swallowed.
    ''' </summary>
    Private Sub bwWORK_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try

            If _FRM_PROGRESS IsNot Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try

            ' Closing, recalculating and focusing the grid happen only while the progress window
            ' is still alive, so a second completion after disposal skips them.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                Recalculate_Document_Data()
                Me.ActiveControl = grdStavke

            End If

            ' The grid is bound and the header labels are filled before the error check below, so
            ' they show whatever loaded even when the run failed.
            grdStavke.DataSource = oDV
            lblCompany.Text = m_DODUMENT.COMPANY_NAME

            dtDateDobavljac.Value = m_DODUMENT.DATE_PARTNER_DOCUMENT
            txtDobavljacLabel.Text = m_DODUMENT.PARTNER_DOCUMENT_NAZIV
            ' The caption counts rows that pass the active filter and are not group-by rows, so it
            ' matches what the user sees.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString

            ' With export option 4, every row's MARZA cell is overwritten with the single
            ' m_MARZA_PERCENTAGE.
            If m_EXPORT_OPTION = 4 Then
                Dim i As Integer
                For i = 0 To grdStavke.Rows.Count - 1
                    grdStavke.Rows(i).Cells("MARZA").Value = m_MARZA_PERCENTAGE
                Next
            End If

            ' A run that ended on an error (bwWORK_DoWork passes it on) is reported, and its
            ' import is not marked as consumed.
            If e.Error IsNot Nothing Then
                SHOW_EXCEPTION_MESSAGE(e.Error.Message)
                Exit Sub
            End If

            ' The import record is updated only for export option 1 with a positive M_IMPORTED_ID.
            ' Both operands of And are evaluated, and the check is reached only after the error
            ' check above has passed.
            If M_IMPORTED_ID > 0 And m_EXPORT_OPTION = 1 Then
                Dim DALC As New DAL_DB_NAVA(G_Postavke_LOCAL.EXTERN_NAVA)
                DALC.UvozPodataka_Update_Import(M_IMPORTED_ID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try

            ' Only m_mode 2 can preview. The report is shown only if RM_ISPIS_PRIMKA fills the
            ' viewer and returns True.
            If m_mode = 2 Then
                Using frmRept As New frm_Report
                With frmRept
                    If .RM_ISPIS_PRIMKA(frmRept.rptViewer.LocalReport, m_DODUMENT) Then
                        .ShowDialog()
                        ' This runs after the modal preview closes. A new BackgroundWorker
                        ' replaces bwFileSave before being started, and Using then disposes the
                        ' report form.
                        bwFileSave = New BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End With
                End Using
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Fills the same report as the preview but sends it straight to BASE_PrintReport, so
            ' no viewer is shown.
            If m_mode = 2 Then
                Dim rep As New Microsoft.Reporting.WinForms.LocalReport
                Using frmRept As New frm_Report
                With frmRept
                    If .RM_ISPIS_PRIMKA(frmRept.rptViewer.LocalReport, m_DODUMENT) Then
                        Dim bc As New DRATATO.BASE_PrintReport
                        bc.PrintReport(frmRept.rptViewer.LocalReport, 1, "", "")
                    End If

                End With
                End Using
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_SamoKolicine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview_SamoKolicine.Click
        Try

            ' Follows the same flow as btnPrintPreview_Click_1 but fills the
            ' RM_ISPIS_PRIMKA_SAMO_KOLICINE layout instead.
            If m_mode = 2 Then
                Using frmRept As New frm_Report
                With frmRept
                    If .RM_ISPIS_PRIMKA_SAMO_KOLICINE(frmRept.rptViewer.LocalReport, m_DODUMENT) Then
                        .ShowDialog()
                        bwFileSave = New BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End With
                End Using
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOtkupniBlok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtkupniBlok_A4.Click
        Try

            ' Follows the same preview-then-worker flow with the RM_ISPIS_OTKUPNI_BLOK layout,
            ' bound to the A4 button.
            If m_mode = 2 Then
                Using frmRept As New frm_Report
                With frmRept
                    If .RM_ISPIS_OTKUPNI_BLOK(frmRept.rptViewer.LocalReport, m_DODUMENT) Then
                        .ShowDialog()
                        bwFileSave = New BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End With
                End Using
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            ' Each click flips FILTER_ACTIVE. Turning filtering on shows the filter row with
            ' Contains as the default operator.
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdStavke.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow

            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER

                ' Both branches set the same operator and UI type, so switching back on restores
                ' the same filter row.
                grdStavke.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                Dim ubr As UltraGridBand
                ' Filters are cleared in every band. Otherwise rows hidden by earlier criteria
                ' would stay hidden after filtering is turned off.
                For Each ubr In grdStavke.DisplayLayout.Bands
                    ubr.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            ' Users without export rights leave here silently, with no message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub
            Dim sFilePath As String
            Dim d As New SaveFileDialog
            With d
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If d.ShowDialog = DialogResult.OK Then
                sFilePath = d.FileName
            Else
                Exit Sub
            End If

            Dim workbook As New Infragistics.Documents.Excel.Workbook()
            Dim worksheet = workbook.Worksheets.Add("Stavke")
            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' Excel font height is in twentieths of a point, so 300 gives a 15-point title.
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = "Primka: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' The grid is written from row 1, column 0, which leaves row 0 for the title line set
            ' above.
            UltraGridExcelExporter1.Export(grdStavke, worksheet, 1, 0)
            workbook.Save(sFilePath)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFilePath & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim p As New System.Diagnostics.Process
                p.StartInfo.Arguments = """" & sFilePath & """" & " /e"
                ' With the path as FileName, Start opens the file with whatever program the shell
                ' associates with .xls.
                p.StartInfo.FileName = sFilePath
                p.Start()
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Dim BF As New BASE_FILTER
            BF.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
            Using FG As New frm_BASE_DB_Get
            ' The picker is run with action 510 for this document's header ID. Its ResObj is the
            ' data exported below, and m_bw_ErrMess is shown when isOK is False.
            FG.SetAction(510, BF)
            FG.ShowDialog()
            If FG.isOK Then
                Dim ImeDat As String
                Dim DodatakNaNaziDatoteke As String
                Dim FBD As New Windows.Forms.FolderBrowserDialog

                If FBD.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DodatakNaNaziDatoteke = FBD.SelectedPath
                Else
                    ' Cancelling the folder choice leaves the handler, and Using still disposes FG
                    ' on the way out.
                    Exit Sub
                End If
                ' Slashes become underscores, and the timestamp uses underscores, so the label
                ' cannot add path separators. A label "PR 15/3 " becomes "SD_PR
                ' 15_3_Export_<timestamp>.px" inside the chosen folder.
                ImeDat = DodatakNaNaziDatoteke & "\" & "SD_" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL.Trim.Replace("/", "_") & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"
                Export_SkladDoc_ToTelravoDocument(ImeDat, FG.ResObj)
                Cursor.Current = Cursors.Default
                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbCrLf & ImeDat, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(FG.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOtkupniBlok_POS_Click(sender As Object, e As EventArgs) Handles btnOtkupniBlok_POS.Click
        Try
            ' Unlike the A4 reports this is not limited to m_mode 2. The document is wrapped in a
            ' FIN_REPORT and handed to the POS print form with option 14.
            Dim frm_PRINT_POS As New frm_PUBLIC_print_POS("ISPIS OTKUPNOG BLOKA", -1)
            Dim FR As New FIN_REPORT
            FR.RM_DOKUMENT = m_DODUMENT
            frm_PRINT_POS.SetPrintOptions(14, FR)
            frm_PRINT_POS.ShowDialog()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSN_Click(sender As Object, e As EventArgs) Handles lblSN.Click
        ' Opens whichever SERVISNI_NALOG_ID the document holds, including one just linked by
        ' btnSNList_Click.
        ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub

    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The picker is limited to the document's own company and receives the payment flags
            ' set here.
            Dim bf As New BASE_FILTER
            bf.KorisnikID = 0
            bf.Korisnik = ""
            bf.IS_PLACANJE = True
            bf.PLACANJE_INDEX = 1
            bf.CompanyID = m_DODUMENT.COMPANY_ID
            bf.CompanyName = m_DODUMENT.COMPANY_NAME
            ' Or evaluates every operand, so SER_HAVE_OPERACIJE True picks the AUTO list even when
            ' the type index is 0. With index 2 and that flag False, the final branch runs and
            ' nothing happens.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(bf, True, 0, False)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.grdItems.ActiveRow IsNot Nothing Then
                        ' The link and label are set before asking about items, so the order stays
                        ' linked even if the user answers No.
                        m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                        lblSN.Text = frm.CHOSED_NAME
                        If MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Dim SN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                            ' Loads the chosen order's articles into the document, then enables
                            ' price recalculation.
                            LoadSN_Articles(SN, False)
                            btnRecalculate_PRICES.Enabled = True
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(bf, True, False)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.grdItems.ActiveRow IsNot Nothing Then
                        m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                        lblSN.Text = frm.CHOSED_NAME
                        If MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Dim SN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                            LoadSN_Articles(SN, False)
                            btnRecalculate_PRICES.Enabled = True
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Try
            ' Creation info is skipped in m_mode 3.
            If m_mode <> 3 Then
                Dim frmINFO As New frm_BASE_CreationInfo(m_DODUMENT.USER_CREATED, m_DODUMENT.DATE_CREATED)
                frmINFO.StartPosition = FormStartPosition.Manual
                ' Places the info window just left of the cursor, at the cursor's height. With the
                ' cursor at (800, 400) and a width of 300, the window opens at (500, 400).
                Dim p_top As Integer = Cursor.Position.X - frmINFO.Width
                Dim p_L As Integer = Cursor.Position.Y
                frmINFO.Location = New Point(p_top, p_L)
                frmINFO.ShowDialog()
                frmINFO.Dispose()

            End If

        Catch ex As Exception
        End Try
    End Sub

End Class

' Extends the commission-return document form with bulk item import, Excel export, grid filtering,
' printing and handing the document to a receipt form. The auto-import button opens a choice
' dialog. Stock-level import adds the chosen warehouse rows straight through AddArticle. The
' sales-period import copies the chosen sales rows into the shared _DT_KOM table and starts the
' bwOdjava worker, which adds each row to the grid and reports its index to a modal progress
' dialog. The grid is detached while the worker runs and rebound to oDV when it completes.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports System.ComponentModel
Imports Infragistics.Win


Partial Public Class frm_RM_ODJAVA_KOMISIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The warehouse-administration right and m_mode are checked before any choice is offered; with
    ''' m_mode equal to 2 the button does nothing, while the print buttons act only in that same
    ''' mode.
    ''' </summary>
    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
        Try


            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_mode = 2 Then Exit Sub

            ' The dialog returns the id of the picked option in OptionChosed: 2 is the
            ' sales-period import, 4 is the stock import, and 3 matches no branch below, so it
            ' closes without changes.
            Dim frmCH As New frm_BASE_ChoseFORM(True)
            Call frmCH.ADD_OPTION(2, "Unos artikala na osnovi prodanih komisijskih artikala za period", 0)
            Call frmCH.ADD_OPTION(4, "Unos artikala iz stanja skladišta", 0)
            Call frmCH.ADD_OPTION(3, "Odustani", 0)

            If frmCH.ShowDialog = Windows.Forms.DialogResult.OK Then

                If frmCH.OptionChosed = 4 Then

                    If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If m_mode = 2 Then Exit Sub

                    Dim IsOK_WAREHOUSE As Boolean = True
                    Dim STR_WAREHOUSE_PROB As String = ""
                    ' A document whose SKLADISTE_ID is 0 aborts the import, focuses the warehouse
                    ' picker and shows the message.
                    If m_DODUMENT.SKLADISTE_ID = 0 Then
                        STR_WAREHOUSE_PROB = "Unesite skladište!"
                        Call btnListaSkladista.Focus()
                        IsOK_WAREHOUSE = False
                    End If

                    If Not IsOK_WAREHOUSE And STR_WAREHOUSE_PROB <> "" Then
                        MessageBox.Show(STR_WAREHOUSE_PROB, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        SendKeys.Send("{ENTER}")
                        Exit Sub
                    End If

                    Dim FILTER As New BASE_FILTER
                    ' Stock is requested as of the current day through DateToMaxHour; the stock
                    ' report form returns the rows the user picked in CHOSED_ROWS.
                    FILTER.DateFrom = DateToMaxHour(Now)
                    Dim frmS As New frm_RM_IZV_SkladisteNoNabPrice(FILTER, True, True, False, False)

                    If frmS.ShowDialog = Windows.Forms.DialogResult.OK Then

                        For I As Integer = 0 To frmS.CHOSED_ROWS.Count - 1
                            ' Errors are swallowed per row, so one bad row does not stop the
                            ' others from being added.
                            Try
                                Dim art_id As Integer = GetValue(frmS.CHOSED_ROWS(I), "ART_ID")
                                Dim TURNOVER_QUANTITY As Double = GetValue(frmS.CHOSED_ROWS(I), "STANJE")
                                ' Zero stock is skipped and the sign is flipped, so a stock of 7
                                ' adds the article with -7 and a stock of -3 adds it with 3.
                                If TURNOVER_QUANTITY = 0 Then Continue For

                                Call AddArticle(art_id, TURNOVER_QUANTITY * -1)
                            Catch ex As Exception
                            End Try
                        Next

                    End If
                    Call frmS.Dispose()

                ElseIf frmCH.OptionChosed = 1 Then

                    Dim IsOK_WAREHOUSE As Boolean = True
                    Dim STR_WAREHOUSE_PROB As String = ""
                    If m_DODUMENT.SKLADISTE_ID = 0 Then
                        STR_WAREHOUSE_PROB = "Unesite skladište!"
                        Call btnListaSkladista.Focus()
                        IsOK_WAREHOUSE = False
                    End If

                    If Not IsOK_WAREHOUSE And STR_WAREHOUSE_PROB <> "" Then
                        MessageBox.Show(STR_WAREHOUSE_PROB, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        SendKeys.Send("{ENTER}")
                        Exit Sub
                    End If


                    Dim FILTER As New BASE_FILTER
                    FILTER.DateFrom = DateToMaxHour(Now)
                    FILTER.INDEX = 1
                    Dim frmS As New frm_RM_IZV_SkladisteNoNabPrice(FILTER, True, True, False, False)

                    If frmS.ShowDialog = Windows.Forms.DialogResult.OK Then

                        For I As Integer = 0 To frmS.CHOSED_ROWS.Count - 1
                            Try
                                Dim art_id As Integer = GetValue(frmS.CHOSED_ROWS(I), "ART_ID")
                                ' Negating and then taking Math.Abs gives the absolute stock, so a
                                ' stock of 5 or -5 both add the article with quantity 5.
                                Dim TURNOVER_QUANTITY As Double = -GetValue(frmS.CHOSED_ROWS(I), "STANJE")
                                Call AddArticle(art_id, Math.Abs(TURNOVER_QUANTITY))
                            Catch ex As Exception
                            End Try
                        Next

                    End If
                    Call frmS.Dispose()

                ElseIf frmCH.OptionChosed = 2 Then


                    ' The default period runs from the first day of the current month to the end
                    ' of today, limited to the document's supplier and to commission articles. The
                    ' report form can change the dates, which is why the description below reads
                    ' dtStart and dtEnd from it.
                    Dim FILTER As New BASE_FILTER
                    FILTER.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
                    FILTER.DateTo = DateToMaxHour(Now)
                    FILTER.CompanyID_DOBAVLJAC = m_DODUMENT.COMPANY_ID
                    FILTER.CompanyName_DOBAVLJAC = m_DODUMENT.COMPANY_NAME
                    FILTER.ARTIKL_IS_KOMISIJA = 1
                    FILTER.INDEX = 1
                    Dim frmS As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(FILTER, True, True)

                    If frmS.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' The period line is appended to the description; Trim removes the leading
                        ' line break when the description was empty.
                        txtDescription.Text &= vbNewLine & "Odjava komisije za period: " & DateToString(frmS.dtStart.Value, False) & " do " & DateToString(frmS.dtEnd.Value, False)
                        txtDescription.Text = txtDescription.Text.Trim

                        ' _DT_KOM is rebuilt on each import and is the only input bwOdjava_DoWork
                        ' reads. Columns added by name only are String columns, so DoWork converts
                        ' each value back through GetValue.
                        _DT_KOM = New DataTable
                        _DT_KOM.Columns.Add("ART_ID")
                        _DT_KOM.Columns.Add("KOLICINA")
                        _DT_KOM.Columns.Add("DISCOUNT")
                        _DT_KOM.Columns.Add("PRICE_NABAVA")
                        _DT_KOM.Columns.Add("PRICE_VPC")
                        _DT_KOM.Columns.Add("PRICE_MPC")

                        Dim NN As DataRow
                        Dim CI As Integer
                        For CI = 0 To frmS.CHOSED_ROWS.Count - 1
                            NN = _DT_KOM.Rows.Add
                            NN.Item("ART_ID") = GetValue(frmS.CHOSED_ROWS(CI), "ART_ID")
                            NN.Item("KOLICINA") = GetValue(frmS.CHOSED_ROWS(CI), "KOLICINA")
                            NN.Item("PRICE_NABAVA") = GetValue(frmS.CHOSED_ROWS(CI), "PRICE_NABAVA")
                            ' Report columns are renamed here: BA_PRICE becomes PRICE_VPC and
                            ' BA_MPC becomes PRICE_MPC.
                            NN.Item("PRICE_VPC") = GetValue(frmS.CHOSED_ROWS(CI), "BA_PRICE")
                            NN.Item("PRICE_MPC") = GetValue(frmS.CHOSED_ROWS(CI), "BA_MPC")

                            ' The sold discount is carried over only when the ODJAVA_WITH_DISCOUNT
                            ' setting is on; otherwise every line gets discount 0.
                            If G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT Then
                                NN.Item("DISCOUNT") = GetValue(frmS.CHOSED_ROWS(CI), "BA_DISCOUNT")
                            Else
                                NN.Item("DISCOUNT") = 0
                            End If
                        Next

                        ' The grid is unbound so the rows the worker adds do not drive the grid
                        ' while it runs; bwOdjava_RunWorkerCompleted binds it to oDV again.
                        Me.grdStavke.DataSource = Nothing
                        bwOdjava = New BackgroundWorker()
                        bwOdjava.WorkerSupportsCancellation = True
                        bwOdjava.WorkerReportsProgress = True
                        ' The worker starts before the progress dialog is shown. ShowDialog blocks
                        ' until the completion handler closes the dialog, and a Cancel result only
                        ' requests cancellation, which DoWork checks before each row. The dialog's
                        ' range, 0 to CHOSED_ROWS.Count, matches the rows put into _DT_KOM.
                        bwOdjava.RunWorkerAsync()
                        _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz komisijskih artikala za period: " & DateToString(frmS.dtStart.Value, False) & " do " & DateToString(frmS.dtEnd.Value, False) & "!", 0, frmS.CHOSED_ROWS.Count, True)
                        If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then bwOdjava.CancelAsync()
                    End If
                    Call frmS.Dispose()

                End If
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try

            ' Users without the export right get no file and no message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim objSFD As New SaveFileDialog
            With objSFD
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim fName As String
            If objSFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                fName = objSFD.FileName
            Else
                Exit Sub
            End If

            Dim wb As New Infragistics.Documents.Excel.Workbook
            ' Row 0 holds a dark-blue title with the document label, so the grid export below
            ' starts at row 1, column 0.
            Dim ws As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Stavke")
            ws.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ws.Rows(0).Cells(0).Value = "Odjava komisije: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            UltraGridExcelExporter1.Export(Me.grdStavke, ws, 1, 0)
            wb.Save(fName)
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fName & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' FileName is the saved .xls path, so the system opens it with the program
                ' associated with that file type; the quoted path and /e are passed as arguments.
                Dim App As New System.Diagnostics.Process
                App.StartInfo.Arguments = """" & fName & """" & " /e"
                App.StartInfo.FileName = fName
                App.Start()
            End If
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a background thread and walks _DT_KOM in order, passing each row's six values to
    ''' AddArticleToGrid. Conversion or add errors skip only that row.
    ''' </summary>
    Private Sub bwOdjava_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles bwOdjava.DoWork
        Try

            bwOdjava.WorkerReportsProgress = True


            Dim I As Integer
            Dim ART_ID As Integer
            Dim KOLICINA As Double
            Dim DISCOUNT As Double
            Dim PRICE_NABAVA As Double

            Dim PRICE_VPC As Double
            Dim PRICE_MPC As Double
            For I = 0 To _DT_KOM.Rows.Count - 1
                Try

                    ' Cancellation stops the loop, but the rows already added stay in the
                    ' document.
                    If bwOdjava.CancellationPending Then Exit For

                    ART_ID = GetValue(_DT_KOM.Rows(I), "ART_ID")
                    KOLICINA = GetValue(_DT_KOM.Rows(I), "KOLICINA")
                    DISCOUNT = GetValue(_DT_KOM.Rows(I), "DISCOUNT")
                    PRICE_NABAVA = GetValue(_DT_KOM.Rows(I), "PRICE_NABAVA")
                    PRICE_VPC = GetValue(_DT_KOM.Rows(I), "PRICE_VPC")
                    PRICE_MPC = GetValue(_DT_KOM.Rows(I), "PRICE_MPC")

                    Call AddArticleToGrid(ART_ID, KOLICINA, DISCOUNT, PRICE_NABAVA, PRICE_VPC, PRICE_MPC)

                Catch ex As Exception
                End Try
                ' The row index goes out as UserState, with percentage 0, even for a row that
                ' failed, so the progress dialog advances once for every row.
                bwOdjava.ReportProgress(0, I)
            Next


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets _DT_KOM to an empty table with only the ART_ID and KOLICINA columns.
    ''' </summary>
    Public Sub ROWS_SELECTED()
        Try


            _DT_KOM = New DataTable
            _DT_KOM.Columns.Add("ART_ID")
            _DT_KOM.Columns.Add("KOLICINA")


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and forwards the row index to the progress dialog. It skips the update
    ''' when the dialog has not been created or has already been disposed.
    ''' </summary>
    Private Sub bwOdjava_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bwOdjava.ProgressChanged
        Try

            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    Call _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closing the still-open dialog lets ShowDialog in btnAutoImport_Click return. Totals are
    ''' recalculated and focus moves to the grid only on that path, while rebinding and the row
    ''' count run in every case.
    ''' </summary>
    Private Sub bwOdjava_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwOdjava.RunWorkerCompleted
        Try
            If _FRM_PROGRESS.IsDisposed = False Then
                Call _FRM_PROGRESS.Close()
                Call _FRM_PROGRESS.Dispose()


                Call Recalculate_Document_Data()

                Me.ActiveControl = Me.grdStavke

            End If
            Me.grdStavke.DataSource = oDV
            ' The count covers only rows that pass the active filters and are not group-by rows.
            Me.grdStavke.Text = "Broj stavki u listi: " & Me.grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Hands the commission return to a receipt form once the document is editable and the module
    ''' is licensed.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles UltraButton1.Click
        Try

            If CanEdit_RM_Document(Me.m_DODUMENT, False) = False Then
                Exit Sub
            End If

            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A value above 0 in DOC_ZAGLAVLJE_STORNED_BY_ID is treated as the id of an already
            ' created receipt. The user is offered that receipt instead of a new one.
            If Me.m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then

                If MessageBox.Show("Već je kreirana primka!" & vbNewLine & "Želite li otvoriti detalje primke?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Call Show_RM_DocumentDetail(Me.m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
                Exit Sub

            End If

            ' The receipt form is filled from this document, and this form reloads its data only
            ' when the receipt form reports a change.
            Dim frm As New frm_RM_PRIMKA_ORIG
            Call frm.LoadOdjavaKomisije(Me.m_DODUMENT)
            Call frm.ShowDialog()

            If frm.ISChanged Then
                Call RefreshData()
            End If
            Call frm.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try


            ' Each click flips FILTER_ACTIVE, switching the grid's filter row and the button image
            ' together.
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE Then
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                Me.grdStavke.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                Me.grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = CType(15, FilterOperatorDefaultValue)
                Me.grdStavke.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
            Else
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                Me.grdStavke.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                Me.grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = CType(15, FilterOperatorDefaultValue)
                Me.grdStavke.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                Dim B As UltraGridBand
                ' Turning filtering off also clears the column filters in every band, so rows
                ' hidden by earlier filters show again.
                For Each B In Me.grdStavke.DisplayLayout.Bands
                    B.ColumnFilters.ClearAllFilters()
                Next

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints only when m_mode is 2. The preview is shown only if RM_ISPIS_DOCUMENT reports
    ''' success, and the report form is disposed either way.
    ''' </summary>
    Private Sub btnPrintPreview_Click_1(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try

            If m_mode = 2 Then


                Dim FRM As New frm_Report

                If FRM.RM_ISPIS_DOCUMENT(FRM.rptViewer.LocalReport, Me.m_DODUMENT, False, False) Then
                    FRM.ShowDialog()
                    bwFileSave = New BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                Call FRM.Dispose()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwFileSave_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileSave.DoWork
    End Sub

    ''' <summary>
    ''' Same flow as btnPrintPreview_Click_1, except that the last argument to RM_ISPIS_DOCUMENT is
    ''' True.
    ''' </summary>
    Private Sub btnPrintPreview_SamoKolicine_Click(sender As Object, e As EventArgs) Handles btnPrintPreview_SamoKolicine.Click
        Try

            If m_mode = 2 Then


                Dim FRM As New frm_Report

                If FRM.RM_ISPIS_DOCUMENT(FRM.rptViewer.LocalReport, Me.m_DODUMENT, False, True) Then
                    FRM.ShowDialog()
                    bwFileSave = New BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                Call FRM.Dispose()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

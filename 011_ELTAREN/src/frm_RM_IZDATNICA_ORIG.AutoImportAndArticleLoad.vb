' Fills a warehouse issue document's item grid from one of several sources: raw-material
' recapitulations by norms for shipped or sold articles, a semicolon-delimited px file, current
' warehouse stock, an Excel list, or the linked service order. For the recapitulation and file
' sources, the click handler prepares rows in _DT_KOM or _dt and records the source in
' m_EXPORT_OPTION. It then unbinds grdStavke, starts bwWORK, and shows a modal progress form whose
' Cancel button requests cancellation. bwWORK_DoWork picks its source from m_EXPORT_OPTION, adds
' each row to m_ds_Stavke through AddArticleToGrid, and reports the row index. The completion
' handler closes the progress form, recalculates, and rebinds the grid to oDV. Stock and
' service-order imports add their items directly on the UI thread, without the worker.
Imports DRATATO
Imports DRATATO.mod_Global

Partial Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

#Region "ADD ARTICLES BY AUTO IMPORT"


    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click

        Try

            ' Any import needs warehouse-administration rights; without them the user is told so
            ' and nothing is changed.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Mode 2 is the only mode in which printing is allowed further down, and importing is
            ' refused in it.
            If m_mode = 2 Then Exit Sub


            Dim x1 As New DRATATO.frm_BASE_ChoseFORM(True)

            ' The first argument is the id that comes back as OptionChosed and selects a branch
            ' below. The order of the ADD_OPTION calls only sets the display order.
            x1.ADD_OPTION(5, "Uvoz artikala u izdatnicu na osnovi repromaterijala po normativima otpremljenih artikala - OTPREMNICE", 0)
            x1.ADD_OPTION(1, "Uvoz artikala u izdatnicu na osnovi repromaterijala po normativima prodanih artikala - RAČUNI", 0)
            x1.ADD_OPTION(2, "Uvoz artikala iz produx datoteke (externa primka ili izdatnica)", 0)
            x1.ADD_OPTION(4, "Unos artikala iz stanja skladišta", 0)
            x1.ADD_OPTION(7, "Uvoz iz excel liste", 0)
            ' Re-loading from a service order is offered only when the document is linked to one,
            ' that is, when SERVISNI_NALOG_ID is non-zero.
            If m_DODUMENT.SERVISNI_NALOG_ID <> 0 Then
                x1.ADD_OPTION(6, "Ponovni usnos artikala iz naloga: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL, 0)
            End If
            x1.ADD_OPTION(3, "Odustani", 0)

            If x1.ShowDialog() = DialogResult.OK Then
                If x1.OptionChosed = 7 Then

                    Dim xxx As New frm_ITEM_GRID_UVOZ(67, True, False, False, False)
                    If xxx.ShowDialog() = DialogResult.OK Then
                        ' The dialog's result table replaces m_DT. Its row count becomes the
                        ' progress maximum, and an empty table starts nothing.
                        m_DT = xxx.m_dtRes
                        If m_DT.Rows.Count > 0 Then
                            ' The worker starts before the progress form is assigned, so early
                            ' progress events can find _FRM_PROGRESS still Nothing or left over
                            ' from a previous run. The ProgressChanged handler checks for both.
                            bwImportExcel = New System.ComponentModel.BackgroundWorker
                            bwImportExcel.WorkerSupportsCancellation = True
                            bwImportExcel.WorkerReportsProgress = True
                            bwImportExcel.RunWorkerAsync()

                            _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Uvoz stanja iz excel datoteke!", 0, m_DT.Rows.Count, True)
                            If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                                bwImportExcel.CancelAsync()
                            End If

                        End If
                    End If
                    xxx.Dispose()

                ElseIf x1.OptionChosed = 4 Then
                    If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If m_mode = 2 Then
                        Exit Sub
                    End If

                    Dim r As Boolean = True
                    Dim rm As String = ""

                    ' A warehouse must be chosen first, because stock quantities and article data
                    ' are read per warehouse.
                    If m_DODUMENT.SKLADISTE_ID = 0 Then
                        rm = "Unesite skladište!"
                        btnListaSkladista.Focus()
                        r = False
                    End If

                    If r = False And rm <> "" Then
                        Windows.Forms.MessageBox.Show(rm, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        SendKeys.Send("{ENTER}")
                        Exit Sub
                    End If
                    Dim fil As New BASE_FILTER
                    ' Stock is taken as of the DateToMaxHour value of the current moment, so all
                    ' of today's movements count.
                    fil.DateFrom = DateToMaxHour(Now)
                    Dim xxdd As New frm_RM_IZV_SkladisteNoNabPrice(fil, True, True, False, False)
                    If xxdd.ShowDialog = Windows.Forms.DialogResult.OK Then
                        For i = 0 To xxdd.CHOSED_ROWS.Count - 1

                            ' Errors are swallowed per row, so one unreadable row does not stop
                            ' the remaining chosen rows from being added.
                            Try

                                Dim art_id As Integer = GetValue(xxdd.CHOSED_ROWS(i), "ART_ID")
                                Dim art_count As Double = GetValue(xxdd.CHOSED_ROWS(i), "STANJE")

                                ' Only rows with positive stock are added, so Math.Abs leaves the
                                ' value unchanged here. Zero and negative stock rows are skipped.
                                If art_count > 0 Then
                                    AddArticle(art_id, Math.Abs(art_count))
                                End If

                            Catch ex As Exception
                            End Try

                        Next
                    End If

                    xxdd.Dispose()


                ElseIf x1.OptionChosed = 5 Then

                    ' m_EXPORT_OPTION tells bwWORK_DoWork which table to read. Only 2 reads _dt;
                    ' every other value reads _DT_KOM.
                    m_EXPORT_OPTION = 5

                    Dim Filter As New BASE_FILTER
                    ' With no stored date in the settings, the period starts on the first day of
                    ' the current month. Otherwise it starts the day after the stored date, so a
                    ' stored 14th gives a start on the 15th.
                    If G_RM_POSTAVKE.SER_DATE_IZD_REPRO = Nothing Then
                        Filter.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
                    Else
                        Filter.DateFrom = DateToMinHour(G_RM_POSTAVKE.SER_DATE_IZD_REPRO.AddDays(1))
                    End If

                    Filter.DateTo = DateToMaxHour(Now)
                    ' Restricts the recapitulation to articles that have a norm, since the issued
                    ' quantities come from those norms.
                    Filter.ARTIKL_WITH_NORMATIV = 1


                    Dim fZL As New frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_OTPREMNICA(Filter, True, True)
                    If fZL.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' The period is appended on a new line. Trim removes the leading line
                        ' break when the description was empty.
                        txtDescription.Text = txtDescription.Text & vbNewLine & "Izdatnica repromaterijala po otpremnicama za period: " & DateToString(fZL.m_Filter.DateFrom, False) & " do " & DateToString(fZL.m_Filter.DateTo, False)
                        txtDescription.Text = txtDescription.Text.Trim

                        ' _DT_KOM is rebuilt on every import. ART_IS_USLUGA is typed Boolean
                        ' because DoWork tests it with Not; the other columns are untyped and are
                        ' converted when read.
                        _DT_KOM = New DataTable
                        _DT_KOM.Columns.Add("ART_ID")
                        _DT_KOM.Columns.Add("KOLICINA")
                        _DT_KOM.Columns.Add("ART_IS_USLUGA", GetType(Boolean))
                        _DT_KOM.Columns.Add("NORM_ID")

                        For i = 0 To fZL.CHOSED_ROWS.Count - 1
                            Dim r As DataRow = _DT_KOM.Rows.Add
                            r("ART_ID") = GetValue(fZL.CHOSED_ROWS(i), "ART_ID")
                            r("KOLICINA") = GetValue(fZL.CHOSED_ROWS(i), "ART_COUNT")
                            r("ART_IS_USLUGA") = GetValue(fZL.CHOSED_ROWS(i), "ART_IS_USLUGA")
                            r("NORM_ID") = GetValue(fZL.CHOSED_ROWS(i), "NORM_ID")

                        Next


                        ' The grid is unbound while the worker adds rows to m_ds_Stavke and is
                        ' rebound to oDV in RunWorkerCompleted.
                        grdStavke.DataSource = Nothing
                        bwWORK = New System.ComponentModel.BackgroundWorker
                        bwWORK.WorkerSupportsCancellation = True
                        bwWORK.WorkerReportsProgress = True
                        bwWORK.RunWorkerAsync()
                        ' The progress maximum is the number of chosen rows. DoWork reports the
                        ' zero-based index, so for 10 rows the last value reported is 9.
                        _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Uvoz artikala u izdatnicu" & DateToString(fZL.dtStart.Value, False) & " do " & DateToString(fZL.dtEnd.Value, False) & "!", 0, fZL.CHOSED_ROWS.Count, True)
                        If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                            bwWORK.CancelAsync()
                        End If

                    End If
                    fZL.Dispose()
                ElseIf x1.OptionChosed = 6 Then

                    If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If m_mode = 2 Then Exit Sub


                    Dim r As Boolean = True
                    Dim rm As String = ""

                    If m_DODUMENT.SKLADISTE_ID = 0 Then
                        rm = "Unesite skladište!"
                        btnListaSkladista.Focus()
                        r = False
                    End If

                    If r = False And rm <> "" Then
                        Windows.Forms.MessageBox.Show(rm, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        SendKeys.Send("{ENTER}")
                        Exit Sub
                    End If

                    ' Every existing item is marked DELETED before the order is re-read, with a
                    ' recalculation after each row. Errors on individual rows are ignored.
                    For i = 0 To grdStavke.Rows.Count - 1

                        Try
                            grdStavke.Rows(i).Cells("DELETED").Value = True
                            Recalculate_Document_Data()

                        Catch ex As Exception
                        End Try

                    Next

                    Dim T As SER_Nalog = New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)

                    ' Operation-based articles are loaded only when operations are enabled in the
                    ' settings and the order's type is 4. All other orders load their plain
                    ' articles.
                    If G_Postavke_DB.SER_HAVE_OPERACIJE And T.TIP_ID = 4 Then
                        LoadSN_OperacijeArticles(T)
                    Else
                        LoadSN_Articles(T)
                    End If


                ElseIf x1.OptionChosed = 1 Then

                    ' Same flow as option 5, but the quantities come from the recapitulation by
                    ' sold articles on invoices.
                    m_EXPORT_OPTION = 1

                    Dim Filter As New BASE_FILTER
                    If G_RM_POSTAVKE.SER_DATE_IZD_REPRO = Nothing Then
                        Filter.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
                    Else
                        Filter.DateFrom = DateToMinHour(G_RM_POSTAVKE.SER_DATE_IZD_REPRO.AddDays(1))
                    End If

                    Filter.DateTo = DateToMaxHour(Now)
                    Filter.ARTIKL_WITH_NORMATIV = 1

                    Dim fZL As New frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_RACUNA(Filter, True, True)
                    If fZL.ShowDialog = Windows.Forms.DialogResult.OK Then


                        txtDescription.Text = txtDescription.Text & vbNewLine & "Izdatnica repromaterijala za period: " & DateToString(fZL.m_Filter.DateFrom, False) & " do " & DateToString(fZL.m_Filter.DateTo, False)
                        txtDescription.Text = txtDescription.Text.Trim


                        _DT_KOM = New DataTable
                        _DT_KOM.Columns.Add("ART_ID")
                        _DT_KOM.Columns.Add("KOLICINA")
                        _DT_KOM.Columns.Add("ART_IS_USLUGA", GetType(Boolean))
                        _DT_KOM.Columns.Add("NORM_ID")

                        For i = 0 To fZL.CHOSED_ROWS.Count - 1
                            Dim r As DataRow = _DT_KOM.Rows.Add
                            r("ART_ID") = GetValue(fZL.CHOSED_ROWS(i), "ART_ID")
                            r("KOLICINA") = GetValue(fZL.CHOSED_ROWS(i), "ART_COUNT")
                            r("ART_IS_USLUGA") = GetValue(fZL.CHOSED_ROWS(i), "ART_IS_USLUGA")
                            r("NORM_ID") = GetValue(fZL.CHOSED_ROWS(i), "NORM_ID")

                        Next


                        grdStavke.DataSource = Nothing
                        bwWORK = New System.ComponentModel.BackgroundWorker
                        bwWORK.WorkerSupportsCancellation = True
                        bwWORK.WorkerReportsProgress = True
                        bwWORK.RunWorkerAsync()
                        _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Uvoz artikala u izdatnicu" & DateToString(fZL.dtStart.Value, False) & " do " & DateToString(fZL.dtEnd.Value, False) & "!", 0, fZL.CHOSED_ROWS.Count, True)
                        If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                            bwWORK.CancelAsync()
                        End If

                    End If
                    fZL.Dispose()

                ElseIf x1.OptionChosed = 2 Then


                    m_EXPORT_OPTION = 2

                    ' Of is a reserved word in Visual Basic, so the variable name is bracketed.
                    Dim [of] As New OpenFileDialog()
                    [of].Filter = "px File(*.px)|*.px"
                    [of].FilterIndex = 1
                    [of].RestoreDirectory = True

                    Dim txtPath As String
                    Dim txtNAZIV As String = ""

                    If [of].ShowDialog() = Windows.Forms.DialogResult.OK Then
                        txtPath = [of].FileName
                    Else
                        Exit Sub
                    End If

                    ' The file is read as semicolon-delimited text in code page 1250. An empty
                    ' result starts no worker.
                    _dt = mod_IO_Files.OpenDelimitedFile(txtPath, True, ";", 1250)
                    If _dt.Rows.Count > 0 Then
                        grdStavke.DataSource = Nothing
                        bwWORK = New System.ComponentModel.BackgroundWorker
                        bwWORK.WorkerSupportsCancellation = True
                        bwWORK.WorkerReportsProgress = True
                        bwWORK.RunWorkerAsync()
                        ' The progress caption takes DOC_LABEL from the first row only.
                        _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Uvoz datoteke: " & GetStringValue(_dt.Rows(0), "DOC_LABEL") & "!", 0, _dt.Rows.Count, True)
                        If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                            bwWORK.CancelAsync()
                        End If
                    End If

                ElseIf x1.OptionChosed = 3 Then
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "LOAD ARTICLES"

    ''' <summary>
    ''' Runs on the worker thread, so message boxes and other UI work are routed through Me.Invoke,
    ''' either here or in AddArticleToGrid.
    ''' </summary>
    Private Sub bwWORK_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try


            If m_EXPORT_OPTION = 2 Then

                Dim DAL As New DAL_DB_FINANCE(G_ConString)

                If _dt.Rows.Count > 0 Then
                End If

                For i = 0 To _dt.Rows.Count - 1
                    Try

                        ' Cancellation is checked before each row, and rows already added stay in
                        ' the grid.
                        If bwWORK.CancellationPending = True Then Exit For

                        Dim ART_ID As Integer = 0
                        Dim ART_SIFRA As String = GetValue(_dt.Rows(i), "ART_SIFRA")
                        Dim ART_NAZIV_OLD As String = GetValue(_dt.Rows(i), "ART_NAZIV")
                        Dim ART_PRICE As Double = GetValue(_dt.Rows(i), "PRICE_NABAVA")
                        Dim ART_COUNT As Double = GetValue(_dt.Rows(i), "STAVKA_COUNT")
                        Dim ART_NAZIV As String

                        ' Matching is by article code. If the stored name equals the file name
                        ' ignoring case ("Bolt" vs "BOLT"), the existing ID is used; if the names
                        ' differ, the user decides.
                        Dim list As DataTable = DAL.FIN_ARTIKLI_GetBySifra(ART_SIFRA)
                        If list.Rows.Count > 0 Then
                            ART_NAZIV = GetValue(list.Rows(0), "ART_NAZIV")
                            If ART_NAZIV.ToUpper.Equals(ART_NAZIV_OLD.ToUpper) Then
                                ART_ID = GetValue(list.Rows(0), "ART_ID")
                            ElseIf MessageBox.Show("Artikal ima istu šifru: '" & ART_SIFRA & "' ali različit naziv. " & vbNewLine & "Da li je artikal '" & ART_NAZIV_OLD & "' istovjetan artiklu iz liste artikala pod nazivom '" & ART_NAZIV & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                ART_ID = GetValue(list.Rows(0), "ART_ID")
                            End If
                        End If

                        ' When no article matched, or the user answered No, a new article is
                        ' created from the whole file row.
                        If ART_ID = 0 Then
                            ART_ID = mod_Functions.CreateNewArticleTelravoDoc(_dt.Rows(i))
                        End If

                        AddArticleToGrid(ART_ID, Math.Abs(ART_COUNT))

                    Catch ex As Exception
                        ' i + 1 turns the loop index into the 1-based item number shown to the
                        ' user.
                        Me.Invoke(New MethodInvoker(Sub() MessageBox.Show("Stavka " & (i + 1).ToString & " nije uvezena: " & ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)))
                    End Try
                    ' Progress is reported for failed rows too, so the bar still reaches the end.
                    bwWORK.ReportProgress(0, i)
                Next

            Else

                bwWORK.WorkerReportsProgress = True
                For i = 0 To _DT_KOM.Rows.Count - 1
                    Try

                        If bwWORK.CancellationPending = True Then Exit For

                        ' Service articles are skipped, so only material items reach the issue
                        ' document.
                        If Not GetValue(_DT_KOM.Rows(i), "ART_IS_USLUGA") Then
                            Dim ART_ID As Integer = GetValue(_DT_KOM.Rows(i), "ART_ID")
                            ' The quantity is negated and then passed through Math.Abs, so 3 and
                            ' -3 both add 3. The added quantity is never negative.
                            Dim ART_KOM As Double = -GetValue(_DT_KOM.Rows(i), "KOLICINA")
                            Dim NORM_ID As Integer = GetValue(_DT_KOM.Rows(i), "NORM_ID")

                            AddArticleToGrid(ART_ID, Math.Abs(ART_KOM), NORM_ID)

                        End If

                    Catch ex As Exception

                    End Try
                    bwWORK.ReportProgress(0, i)
                Next
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Adds one grid row for an article with the given quantity, reading its data for the
    ''' document's warehouse. Callers on the worker thread rely on the Invoke in the error branch to
    ''' show failures.
    ''' </summary>
    Sub AddArticleToGrid(ByVal iID As Integer, ByVal dCount As Double, Optional ByVal iNORM_ID As Integer = 0)
        Dim r As DataRow = Nothing
        Try
            Dim art As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)

            ' The row is added before its fields are filled, so a failure part-way through leaves
            ' a row that must be removed below.
            r = m_ds_Stavke.Rows.Add

            r("NAZIV") = art.NAZIV
            r("OPIS") = art.NAZIV
            r("ARTIKAL_ID") = art.ArticleID
            r("CODE") = art.SIFRA
            r("QUANTITY") = dCount
            r("QUANTITY_SKL") = art.ART_COUNT_ON_SKLADISTE
            r("RABAT") = 0
            r("JED_MJERE") = art.MJERA
            r("PRICE") = art.PRICE_NABAVA
            ' With RABAT fixed at 0 the discount changes nothing. For example, PRICE 12.5 gives
            ' PRICE_RABAT 12.5, PRICE_TOT 12.5, and with quantity 4 a TOTAL of 50.
            r("PRICE_RABAT") = r("PRICE") - (r("PRICE") * r("RABAT")) / 100
            r("PRICE_ZAV") = 0
            r("PRICE_JED_PRODAJNI_MPC") = art.MPC
            r("PRICE_TOT") = r("PRICE_RABAT") + r("PRICE_ZAV")
            r("PRICE_JED_PRODAJNI") = art.PRICE
            r("MARZA") = 0
            r("TOTAL") = r("PRICE_TOT") * r("QUANTITY")
            r("TOTAL_MPC") = r("PRICE_JED_PRODAJNI_MPC") * r("QUANTITY")
            r("TOTAL_ZAV") = r("PRICE_ZAV") * r("QUANTITY")
            ' Rows are removed logically through this flag; only a row that failed to load is taken
            ' out of the table.
            r("DELETED") = False
            r("DELETE") = "BRIŠI"
            r("NORM_ID") = iNORM_ID
            r("PN") = art.POVRATNA_NAKNADA
            r("PDV") = art.TAX_value
            r("PDV_ID") = art.TAXES_ID
            r("DESCRIPTION_ADDITIONAL") = ""
            r("KPD") = art.ART_SIFRA_KPD

        Catch ex As Exception
            ' The half-filled row is removed so the grid never keeps a row with missing prices.
            If r IsNot Nothing Then m_ds_Stavke.Rows.Remove(r)
            Me.Invoke(New MethodInvoker(Sub() MessageBox.Show("Artikal nije dodan u izdatnicu: " & ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)))
        End Try
    End Sub

    ''' <summary>
    ''' Resets _DT_KOM to a two-column table holding only article IDs and quantities.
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
    ''' UserState carries the row index from DoWork. The handler does nothing once the progress form
    ''' is gone or disposed.
    ''' </summary>
    Private Sub bwWORK_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged

        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try

            ' Closing the progress form ends its modal ShowDialog in the click handler. The
            ' recalculation runs only when that form was still open.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Recalculate_Document_Data()
                Me.ActiveControl = grdStavke
            End If


            ' The grid is rebound to oDV after the worker finishes, so the rows added during the
            ' import become visible.
            grdStavke.DataSource = oDV

            ' The caption counts the rows that pass the current filter, excluding group-by rows.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString


        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "BTN PRINT KOLICINE"

    Private Sub btnPrintKolicine_Click(sender As Object, e As EventArgs) Handles btnPrintKolicine.Click
        Try

            ' Quantity printing is available only in mode 2. bwFileSave starts after the report
            ' viewer closes, and only when the report was prepared.
            If m_mode = 2 Then
                Dim x As New frm_Report
                If x.RM_ISPIS_IZDATNICA_SHORT(x.rptViewer.LocalReport, m_DODUMENT, True) Then
                    x.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                x.Dispose()
            End If

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click

        Try

            ' The item grid's appearance is re-applied only when the settings dialog is confirmed.
            Dim x As New frm_GRID_SETTINGS(False)
            If x.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence_STAVKE()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class

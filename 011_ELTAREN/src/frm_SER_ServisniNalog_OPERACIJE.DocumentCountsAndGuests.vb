' Handles the operations view of a service order (m_Nalog), covering its document folder, the
' counts of documents linked to the order, operation edit and delete, adding items, and the
' journal grid. CheckFiles starts a BackgroundWorker. Its DoWork handler counts the files under
' the order's document path into m_FileCount, and its completion handler writes that count onto
' btnDokumenti. GetDocumentsCounts stores a query result in m_Nalog.dtDocumentCounts, which
' DisplayDocumentsCountsOnButtons then reads from the first row. Handlers that change data call
' m_Nalog.Refresh and then LoadData to rebuild the view, and they reselect the edited row by ID
' afterward.
Imports System.ComponentModel

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the document list only when the global orders path setting is filled in and the order
    ''' yields a non-empty document path. With no global path, the user is offered the service
    ''' administration form instead.
    ''' </summary>
    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' Trim makes a value of only spaces count as not configured, so it takes the
            ' administration branch.
            If G_Postavke_DB.SER_NALOZI_PATH.Trim <> "" Then
                Dim strDocPath = m_Nalog.GetDocumentPath

                If strDocPath <> "" Then
                    Dim frm As frm_Base_DocumentLista = New frm_Base_DocumentLista(strDocPath, True, True, False)
                    frm.ShowDialog()
                    frm.Dispose()

                    ' Recounts the files after the modal list closes, so the button shows whatever
                    ' the user added or removed in the dialog.
                    Me.CheckFiles()
                End If
            Else
                If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As frm_Admin_SYSTEM_SERVIS = New frm_Admin_SYSTEM_SERVIS
                    ' RefreshData is called before ShowDialog here, as in the warehouse branch of
                    ' btnAddGUEST_Click.
                    frm.RefreshData()

                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub CheckFiles()
        Try
            ' Each call makes a new worker rather than reusing the old one, because RunWorkerAsync
            ' on a worker that is still busy throws. Since the Handles clauses name bwFileCount,
            ' assigning the field attaches DoWork and RunWorkerCompleted to the new instance.
            Me.bwFileCount = New BackgroundWorker
            Me.bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs action 1006 for the order ID through a modal frm_BASE_DB_Get. On success it caches
    ''' ResObj as the order's count table and repaints the buttons. On failure it shows the form's
    ''' error text, and the previous counts and labels are left as they were.
    ''' </summary>
    Public Sub GetDocumentsCounts()
        Try
            Dim frmGet As frm_BASE_DB_Get = New frm_BASE_DB_Get
            frmGet.SetAction(1006, m_Nalog.ID)

            frmGet.ShowDialog()

            If frmGet.isOK = True Then
                m_Nalog.dtDocumentCounts = frmGet.ResObj

                Call DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' Disposed on both paths, since the form is only read after ShowDialog returns.
            frmGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub DisplayDocumentsCountsOnButtons()
        Try
            ' All five counts are read before any button is touched. If the table has no row or a
            ' value fails CInt, the empty Catch below swallows the error and every button keeps
            ' its old text and icon.
            Dim NALOGS_COUNT As Integer = CInt(GetValue(m_Nalog.dtDocumentCounts.Rows(0), "POD_NALOZI_COUNT"))
            Dim NARUDZBE_COUNT As Integer = CInt(GetValue(m_Nalog.dtDocumentCounts.Rows(0), "NARUDZBE_COUNT"))
            Dim SKLADISNI_COUNT As Integer = CInt(GetValue(m_Nalog.dtDocumentCounts.Rows(0), "SKL_DOC_COUNT"))
            Dim URA_COUNT As Integer = CInt(GetValue(m_Nalog.dtDocumentCounts.Rows(0), "URA_DOC_COUNT"))
            Dim BILL_COUNT As Integer = CInt(GetValue(m_Nalog.dtDocumentCounts.Rows(0), "BILL_COUNT"))

            'Display counts on buttons:
            If SKLADISNI_COUNT > 0 Then
                ' Each button follows the same rule: a count above zero gives the green icon and
                ' the count in parentheses, and zero or less gives the red icon and a plain label.
                ' For example, SKL_DOC_COUNT = 3 shows "Skladišni dokumenti (3)".
                btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnSkladisniDokumenti.Text = "Skladišni dokumenti (" & SKLADISNI_COUNT.ToString & ")"
            Else
                btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnSkladisniDokumenti.Text = "Skladišni dokumenti"
            End If

            If NARUDZBE_COUNT > 0 Then
                btnNarudzbe.Appearance.Image = My.Resources.LGH_GREEN
                btnNarudzbe.Text = "Narudžbe dobavljaču (" & NARUDZBE_COUNT.ToString & ")"
            Else
                btnNarudzbe.Appearance.Image = My.Resources.LGH_RED
                btnNarudzbe.Text = "Narudžbe dobavljaču "
            End If

            ' POD_NALOZI_COUNT drives btnListRN, so a column name and its button do not always
            ' share a name.
            If NALOGS_COUNT > 0 Then
                btnListRN.Appearance.Image = My.Resources.LGH_GREEN
                btnListRN.Text = "POD-Radni nalozi (" & NALOGS_COUNT.ToString & ")"
            Else
                btnListRN.Appearance.Image = My.Resources.LGH_RED
                btnListRN.Text = "POD-Radni nalozi"
            End If

            If URA_COUNT > 0 Then
                btnURA.Appearance.Image = My.Resources.LGH_GREEN
                btnURA.Text = "Ulazni računi - kooperanti (" & URA_COUNT.ToString & ")"
            Else
                btnURA.Appearance.Image = My.Resources.LGH_RED
                btnURA.Text = "Ulazni računi - kooperanti"
            End If

            ' BILL_COUNT feeds btnRacuni. Editing items in btnAddGUEST_Click is also gated on the
            ' order's BILL_ID.
            If BILL_COUNT > 0 Then
                btnRacuni.Appearance.Image = My.Resources.LGH_GREEN
                btnRacuni.Text = "Računi vezani za nalog (" & BILL_COUNT.ToString & ")"
            Else
                btnRacuni.Appearance.Image = My.Resources.LGH_RED
                btnRacuni.Text = "Računi vezani za nalog"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs off the UI thread, so it only writes the m_FileCount field and never touches controls.
    ''' The count includes files in all subfolders.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim StrDocPath As String = m_Nalog.GetDocumentPath
            ' A missing folder skips the count entirely.
            If IO.Directory.Exists(StrDocPath) Then
                ' GetFiles with AllDirectories throws if any subfolder can't be read. The empty
                ' Catch then ends the work without changing m_FileCount.
                m_FileCount = IO.Directory.GetFiles(StrDocPath, "*", System.IO.SearchOption.AllDirectories).Count
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the m_FileCount field written by DoWork instead of e.Result. BackgroundWorker raises
    ''' this event on the thread that started it when that thread has a UI synchronization context,
    ''' which lets it set btnDokumenti directly.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail of the selected operation. A True return triggers a full reload, after
    ''' which every item row is expanded and the same operation (by SNO_ID) is selected again,
    ''' because LoadData rebuilds the grid rows.
    ''' </summary>
    Private Sub btnDetail_Operacija_Click(sender As Object, e As EventArgs) Handles btnDetail_Operacija.Click
        Try
            If grdOperacije.ActiveRow IsNot Nothing Then
                Dim idOperacije As Integer = GetValue(grdOperacije.ActiveRow, "SNO_ID")

                If ShowOperacijaDetail(idOperacije) = True Then
                    m_Nalog.Refresh()
                    LoadData(m_Nalog)

                    ' ExpandAll(True) also expands nested child bands, not just the top level.
                    grdStavke.Rows.ExpandAll(True)

                    GridRowSelect(grdOperacije, idOperacije, "SNO_ID")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is refused while the system year is closed. Otherwise it asks for confirmation,
    ''' deletes through a SER_Operacija loaded by ID, then refreshes and reloads the order. Any
    ''' error is shown as an informational message via GetErrorMessage.
    ''' </summary>
    Private Sub btnDelete_Operacija_Click(sender As Object, e As EventArgs) Handles btnDelete_Operacija.Click
        Try
            If Me.grdOperacije.ActiveRow IsNot Nothing Then
                If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Exit Sub
                End If

                If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The ID is read after the confirmation box; a modal message box leaves the
                    ' active row unchanged.
                    Dim idOperacije As Integer = GetValue(Me.grdOperacije.ActiveRow, "SNO_ID")
                    Dim objOper As SER_Operacija = New SER_Operacija(idOperacije)
                    objOper.Delete()

                    Me.m_Nalog.Refresh()
                    Me.LoadData(Me.m_Nalog)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Adds an item row to m_dtDataSource in memory and sets ISChanged, without writing to the
    ''' database here. Orders that already have a bill (BILL_ID &gt; 0) are locked unless the local
    ''' setting allows changes. m_SKLADISTE_TIP chooses the entry dialog: 2 uses the MPC form, 1 the
    ''' VPC form, 0 offers setup, and any other value does nothing.
    ''' </summary>
    Private Sub btnAddGUEST_Click(sender As Object, e As EventArgs) Handles btnAddGUEST.Click
        Try
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If

            If m_SKLADISTE_TIP = 2 Then
                Dim frm As frm_SER_NALOG_ITEM_MPC = New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1D, "")
                frm.SetMode(3)
                frm.ShowDialog()

                If frm.ISChanged = True Then
                    ' A duplicate article is only a warning: answering Yes adds a second row for
                    ' the same article.
                    If ArticalAlreadyExists(frm.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            ' Disposed here because Exit Sub skips the Dispose at the end of this
                            ' branch.
                            frm.Dispose()
                            Exit Sub
                        End If
                    End If

                    Me.ISChanged = True

                    ' Rows.Add with no values appends a row of column defaults at once; the fields
                    ' are then filled in place. ID is set to 0.
                    Dim noviRed As DataRow = m_dtDataSource.Rows.Add()
                    noviRed("ID") = 0
                    noviRed("NAZIV") = frm.m_Imput_SN.ARTIKAL
                    noviRed("OPIS") = frm.m_Imput_SN.ARTIKAL_OPIS
                    noviRed("ARTIKAL_ID") = frm.m_Imput_SN.ArticleID
                    noviRed("PDV_ID") = frm.m_Imput_SN.TAXES_ID
                    noviRed("CODE") = frm.m_Imput_SN.SIFRA
                    noviRed("QUANTITY") = frm.m_Imput_SN.COUNT
                    noviRed("RABAT") = frm.m_Imput_SN.DISCOUNT
                    noviRed("JED_MJERE") = frm.m_Imput_SN.ARTIKAL_MJERA
                    noviRed("DESCRIPTION_ADDITIONAL") = frm.m_Imput_SN.ARTIKAL_OPIS2
                    noviRed("DELETED") = False
                    noviRed("DELETE") = "BRIŠI"

                    noviRed("MPC") = frm.m_Imput_SN.MPC
                    noviRed("MPC_RABAT") = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                    ' Line gross is the discounted MPC times the quantity plus 0.0001. For
                    ' example, 12.50 × 2 stores 25.0001.
                    noviRed("TOTAL_MPC") = (frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT) + 0.0001
                    noviRed("PRICE") = frm.m_Imput_SN.PRICE
                    ' PRICE_RABAT = PRICE × (1 − DISCOUNT/100); for example, 100 with 15 gives 85.
                    ' The next line reads this stored value back, so it must be assigned first.
                    ' Quantity 3 then gives TOTAL_VPC = 255.00 after rounding to 2 places.
                    noviRed("PRICE_RABAT") = frm.m_Imput_SN.PRICE * (1 - (frm.m_Imput_SN.DISCOUNT / 100))
                    noviRed("TOTAL_VPC") = RoundDecimal(frm.m_Imput_SN.COUNT * noviRed("PRICE_RABAT"), 2)

                    noviRed("PDV") = frm.m_Imput_SN.TAX_value
                    noviRed("PDV_ID") = frm.m_Imput_SN.TAXES_ID

                    noviRed("USER_ASIGNED_ID") = frm.m_Imput_SN.USER_ID
                    noviRed("USER_ASIGNED") = frm.m_Imput_SN.USER
                    noviRed("IS_USLUGA") = frm.m_Imput_SN.ARTICAL_IS_USLUGA
                    noviRed("SNA_IS_DODATNO") = frm.m_Imput_SN.IS_DODATNO

                    ' Moves focus to the items grid so the new row can be reviewed or edited
                    ' straight away.
                    Me.ActiveControl = Me.grdStavke
                End If

                frm.Dispose()
            ElseIf m_SKLADISTE_TIP = 1 Then
                ' The VPC dialog takes only the order and a string, with no description flag or
                ' starting quantity.
                Dim frm As frm_SER_NALOG_ITEM_VPC = New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                frm.SetMode(3)
                frm.ShowDialog()

                If frm.ISChanged = True Then
                    If ArticalAlreadyExists(frm.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            frm.Dispose()
                            Exit Sub
                        End If
                    End If

                    Me.ISChanged = True
                    Dim noviRed As DataRow

                    ' The column mapping and price formulas repeat the MPC branch, so a change to
                    ' either branch should be mirrored in the other.
                    noviRed = m_dtDataSource.Rows.Add()
                    noviRed("ID") = 0
                    noviRed("NAZIV") = frm.m_Imput_SN.ARTIKAL
                    noviRed("OPIS") = frm.m_Imput_SN.ARTIKAL_OPIS
                    noviRed("ARTIKAL_ID") = frm.m_Imput_SN.ArticleID
                    noviRed("PDV_ID") = frm.m_Imput_SN.TAXES_ID
                    noviRed("CODE") = frm.m_Imput_SN.SIFRA
                    noviRed("QUANTITY") = frm.m_Imput_SN.COUNT
                    noviRed("RABAT") = frm.m_Imput_SN.DISCOUNT
                    noviRed("JED_MJERE") = frm.m_Imput_SN.ARTIKAL_MJERA
                    noviRed("DESCRIPTION_ADDITIONAL") = frm.m_Imput_SN.ARTIKAL_OPIS2
                    noviRed("DELETED") = False
                    noviRed("DELETE") = "BRIŠI"

                    noviRed("MPC") = frm.m_Imput_SN.MPC
                    noviRed("MPC_RABAT") = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                    noviRed("TOTAL_MPC") = (frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT) + 0.0001
                    noviRed("PRICE") = frm.m_Imput_SN.PRICE
                    noviRed("PRICE_RABAT") = frm.m_Imput_SN.PRICE * (1 - (frm.m_Imput_SN.DISCOUNT / 100))
                    noviRed("TOTAL_VPC") = RoundDecimal(frm.m_Imput_SN.COUNT * noviRed("PRICE_RABAT"), 2)

                    noviRed("PDV") = frm.m_Imput_SN.TAX_value
                    noviRed("PDV_ID") = frm.m_Imput_SN.TAXES_ID

                    noviRed("USER_ASIGNED_ID") = frm.m_Imput_SN.USER_ID
                    noviRed("USER_ASIGNED") = frm.m_Imput_SN.USER
                    noviRed("IS_USLUGA") = frm.m_Imput_SN.ARTICAL_IS_USLUGA
                    noviRed("SNA_IS_DODATNO") = frm.m_Imput_SN.IS_DODATNO

                    Me.ActiveControl = Me.grdStavke
                End If

                frm.Dispose()
            ElseIf m_SKLADISTE_TIP = 0 Then
                ' With no service warehouse type, no item is added on this click. After the admin
                ' form closes, the type is recalculated from the configured warehouse ID so the
                ' next click picks the matching dialog.
                If MessageBox.Show("Nije postavljeno skladište za servis. Želite li postaviti potrebnu opciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frmAdmin As frm_Admin_SYSTEM_SERVIS = New frm_Admin_SYSTEM_SERVIS()

                    frmAdmin.RefreshData()
                    frmAdmin.ShowDialog()
                    frmAdmin.Dispose()

                    m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' A company ID of 0 or less means none is set, and nothing opens. Errors from the
            ' detail view are swallowed.
            If m_Nalog.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_Nalog.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            Dim idKontakt As Guid = m_Nalog.CONTACT_ID

            ' Guid.Empty stands for no linked contact, so the detail opens only for a real ID.
            If idKontakt.Equals(Guid.Empty) = False Then
                ShowContactDetail(m_Nalog.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the key of the clicked button column. SNOJ_ID edits the journal entry,
    ''' refreshes the order and reselects that entry. OPER_TEH opens the operation detail and
    ''' ignores its result, without a reload. SO_NAZIV opens the machine detail.
    ''' </summary>
    Private Sub grdJournals_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdJournals.ClickCellButton
        Try
            If e.Cell.Column.Key = "SNOJ_ID" Then
                Dim idJournal As Integer = GetValue(Me.grdJournals.ActiveRow, "SNOJ_ID")
                Dim SER_journal = New SER_JournalItem(idJournal)
                Dim frm As frm_SER_JOURNAL = New frm_SER_JOURNAL
                frm.LoadData(SER_journal)
                frm.ShowDialog()

                If frm.ISChanged Then
                    m_Nalog.Refresh()
                    ' Reselects using the ID held by the journal form after the edit, rather than
                    ' the one read before opening it.
                    GridRowSelect(grdJournals, frm.m_JOURNAL.ID, "SNOJ_ID")
                End If

                frm.Dispose()
            ElseIf e.Cell.Column.Key = "OPER_TEH" Then
                Dim idOperacije As Integer = GetValue(e.Cell.Row, "SNOJ_SNO_ID")
                ShowOperacijaDetail(idOperacije)
            ElseIf e.Cell.Column.Key = "SO_NAZIV" Then
                Dim idStroj As Integer = GetValue(e.Cell.Row, "SNOJ_STROJ_ID")
                ShowStroj(idStroj)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the journal grid on each layout initialization. Headers get two lines, the group-by
    ''' box is hidden, and summaries are fixed at the bottom without a caption. The caption strings
    ''' below use vbNewLine so each header fits those two lines.
    ''' </summary>
    Private Sub grdJournals_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdJournals.InitializeLayout
        Try
            Dim key As String

            GridSettingsColors(grdJournals, True)
            grdJournals.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdJournals.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdJournals.DisplayLayout.Bands(0).GroupHeadersVisible = False

            'Hide group box
            grdJournals.DisplayLayout.GroupByBox.Hidden = True
            grdJournals.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            grdJournals.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

            'summary band colums
            key = "TIME_ELAPSED"

            ' The sum over TIME_ELAPSED is added only when the column exists and no summary with
            ' that key is present yet. This keeps a repeated InitializeLayout from adding it a
            ' second time.
            If grdJournals.DisplayLayout.Bands(0).Summaries.Exists(key) = False And grdJournals.DisplayLayout.Bands(0).Columns.Exists(key) = True Then
                grdJournals.DisplayLayout.Bands(0).Summaries.Add(key, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdJournals.DisplayLayout.Bands(0).Columns(key), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' Shows the sum with two decimals and grouping in the current culture, for example
                ' 1234.5 as 1,234.50 under an English culture.
                grdJournals.DisplayLayout.Bands(0).Summaries(key).DisplayFormat = "{0:#,##0.00}"
                grdJournals.DisplayLayout.Bands(0).Summaries(key).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdJournals.DisplayLayout.Bands(0).Summaries(key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            'Columns:
            GridSettingsColumns(grdJournals, "SNOJ_ID", "ID", 50, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdJournals, "USER_NAZIV", "Korisnik", 120, 1, Infragistics.Win.HAlign.Left, Nothing)
            ' OPER_TEH and SO_NAZIV share the extended argument set used for SNOJ_ID; these three
            ' keys are the ones grdJournals_ClickCellButton reacts to.
            GridSettingsColumns(grdJournals, "OPER_TEH", "Operacija", 200, 2, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdJournals, "SO_NAZIV", "Stroj", 200, 3, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdJournals, "SNOJ_STROJ_MINUTES_WORKED", "Trajanje" & vbNewLine & "rada stroja (min)", 100, 4, Infragistics.Win.HAlign.Right, Nothing, False, True, 0, False, False, True, False)
            GridSettingsColumns(grdJournals, "SNOJ_DESCRIPTION", "Napomena", 200, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdJournals, "SNOJ_DATE_START", "Prijava", 120, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdJournals, "SNOJ_DATE_STOP", "Odjava", 120, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdJournals, "TIME_ELAPSED", "Trajanje" & vbNewLine & "sati", 100, 8, Infragistics.Win.HAlign.Right, Nothing)

            ' Lets long notes wrap onto several lines and rows grow to fit them. If
            ' SNOJ_DESCRIPTION is missing, the exception is swallowed and the remaining settings
            ' here are skipped.
            grdJournals.DisplayLayout.Bands(0).Columns("SNOJ_DESCRIPTION").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdJournals.DisplayLayout.Bands(0).Columns("SNOJ_DESCRIPTION").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdJournals.DisplayLayout.Bands(0).Columns("SNOJ_DESCRIPTION").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdJournals.DisplayLayout.Bands(0).Columns("SNOJ_DESCRIPTION").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception

        End Try
    End Sub
End Class

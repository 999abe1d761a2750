' Provides the reversal and linked-document handlers of the item-exchange form. Clicks on buttons
' and labels open related records: the reversed or reversing document, bill, service order, sales
' order, work order, company and contact. A reversal turns the form into a new mode 3 draft and
' copies the source document's items and dependent costs into it with negated quantities and
' prices. Article import fills _DT_KOM on the UI thread, then starts bwWORK, whose DoWork reads
' that table row by row while a progress dialog waits. All handlers share m_DODUMENT, m_mode and
' the grid tables m_ds_Stavke and m_ds_ZavisniTroskovi.
Imports DRATATO

Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Marks the row as deleted by setting its DELETED flag instead of removing it from the table;
    ''' any exception is swallowed.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs)
        RedistributeZvisniTrosak()
    End Sub


    Private Sub btnPrint_Click(sender As Object, e As EventArgs)
        Try
            ' Printing works only in mode 2. The report method returns True once the report is
            ' prepared; after the viewer closes, a new bwFileSave worker is started.
            If m_mode = 2 Then
                Dim frm As New frm_Report
                With frm
                    If .RM_ISPIS_ZAMJENA_ARTIKALA(.rptViewer.LocalReport, m_DODUMENT) Then
                        frm.ShowDialog()

                        Me.bwFileSave = New System.ComponentModel.BackgroundWorker
                        Me.bwFileSave.RunWorkerAsync()
                    End If
                End With
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            ' The edit-permission check comes first. The STORNED_BY check runs before the STORNED
            ' check, so a document that has already been reversed is never reversed again; for
            ' example, with STORNED_BY_ID = 57 the user may only open document 57.
            If Not CanEdit_RM_Document(m_DODUMENT, False) Then Exit Sub
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the source as oDocument and reads it after ClearControls and SetMode(3). Mode 3 is the
    ''' mode that OpenArticalList treats as editable, so the reversal draft can be edited before it
    ''' is saved.
    ''' </summary>
    Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(3)

            ' Both tables are emptied so the reversal holds only rows copied from the source.
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()

            ' The reversal is dated now, not with the source document's date.
            dtDateDocument.Value = Now

            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID

            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            lblDocLabel.Text = ""
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL

            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            ' Links the draft to its source; a value above 0 here is what btnStorn_Click and
            ' lblStornedDocument_Click check.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            ' With an empty item table the loop runs from 0 to -1 and adds nothing. Each row has
            ' its own Try, so a failing row shows a message and the loop continues with the next
            ' row.
            For i As Integer = 0 To CInt(oDocument.dtStavke.Rows.Count - 1)
                Try
                    Dim oRow As DataRow = m_ds_Stavke.Rows.Add
                    Dim art_id As Integer = oDocument.dtStavke.Rows(i)("SDS_ART_ID")
                    ' The article is loaded for each row, so price, MPC, tax, return fee and
                    ' packaging come from the current article data, not from the source item.
                    Dim oArt As New FIN_Artical(art_id)

                    oRow("NAZIV") = oDocument.dtStavke.Rows(i)("ART_NAZIV")
                    oRow("OPIS") = oDocument.dtStavke.Rows(i)("SDS_STAVKA_OPIS")

                    oRow("ARTIKAL_ID") = art_id
                    oRow("CODE") = oDocument.dtStavke.Rows(i)("ART_SIFRA")
                    ' Negating the quantity is what makes the row a reversal; a source count of 5
                    ' becomes -5.
                    oRow("QUANTITY") = -oDocument.dtStavke.Rows(i)("SDS_COUNT")
                    ' With RABAT fixed at 0, PRICE_RABAT equals PRICE: 10 * (1 - 0 / 100) = 10.
                    oRow("RABAT") = 0
                    oRow("JED_MJERE") = oDocument.dtStavke.Rows(i)("SDS_MJERA")
                    oRow("PRICE") = oArt.PRICE
                    oRow("PRICE_RABAT") = oRow("PRICE") * (1 - oRow("RABAT") / 100)
                    ' Unit dependent cost and total unit price are taken from the source item
                    ' rather than the article.
                    oRow("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    oRow("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")

                    oRow("PRICE_JED_PRODAJNI") = oArt.PRICE
                    oRow("PRICE_JED_PRODAJNI_MPC") = oArt.MPC
                    oRow("PDV") = oArt.TAX_value
                    oRow("PDV_ID") = oArt.TAXES_ID

                    oRow("PN") = oArt.POVRATNA_NAKNADA
                    oRow("PAKIRANJE") = oArt.ART_PAKIRANJE

                    ' Totals use the negated quantity and the source total unit price. For
                    ' PRICE_TOT 12.5 and SDS_COUNT 4, TOTAL = 12.5 * -4 = -50; TOTAL_ZAV is worked
                    ' out the same way.
                    oRow("TOTAL") = oRow("PRICE_TOT") * oRow("QUANTITY")

                    oRow("TOTAL_ZAV") = oRow("PRICE_ZAV") * oRow("QUANTITY")

                    ' New rows start not deleted, and the DELETE column gets the caption text for
                    ' its cell button.
                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Costs are copied only when the source has a cost table, each price negated
            ' (SDZ_PRICE 30 becomes -30). Recalculate_Document_Data runs only inside this branch,
            ' so a source without a cost table gets no recalculation here.
            If Not oDocument.dtZavisniTroskovi Is Nothing Then
                For i As Integer = 0 To CInt(oDocument.dtZavisniTroskovi.Rows.Count - 1)
                    Try
                        Dim oRow As DataRow = m_ds_ZavisniTroskovi.Rows.Add
                        oRow("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        oRow("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")

                        oRow("DELETED") = False
                        oRow("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblContact_Click(sender As Object, e As EventArgs)
        Try
            ' An empty Guid means no contact is set, so no detail is opened.
            If Not m_DODUMENT.CONTACT_ID.Equals(Guid.Empty) Then
                ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStornedDocument.Click
        Try
            ' An ID of 0 or less means this document reverses nothing.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStornedByDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnProdajniNalogList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSNList.Click
        Try
            ' The licence check runs before any list is opened.
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The filter is preset to the current document's company, with payment filtering on
            ' and PLACANJE_INDEX 1.
            Dim m_FILTER As New BASE_FILTER
            m_FILTER.KorisnikID = 0
            m_FILTER.Korisnik = ""
            m_FILTER.IS_PLACANJE = True
            m_FILTER.PLACANJE_INDEX = 1
            m_FILTER.CompanyID = m_DODUMENT.COMPANY_ID
            m_FILTER.CompanyName = m_DODUMENT.COMPANY_NAME
            ' The setting picks the list form: 0 uses the base list and 1 the auto list. For 2, or
            ' any other value, nothing happens.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(m_FILTER, True, False)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not frm.grdItems.ActiveRow Is Nothing Then
                        ' The link and its label are stored before the question, so answering No
                        ' keeps the service order linked but loads none of its items.
                        m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                        lblSN.Text = frm.CHOSED_NAME

                        If Not MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Exit Sub
                        Dim oSN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                        LoadSN_Articles(oSN)
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(m_FILTER, True, 0, False)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not frm.grdItems.ActiveRow Is Nothing Then
                        m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                        lblSN.Text = frm.CHOSED_NAME

                        If Not MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Exit Sub
                        Dim oSN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                        LoadSN_Articles(oSN)
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBillList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBillList.Click
        Try
            Dim m_FILTER As New BASE_FILTER
            m_FILTER.KorisnikID = 0
            m_FILTER.Korisnik = ""
            m_FILTER.IS_PLACANJE = True
            m_FILTER.PLACANJE_INDEX = 1
            m_FILTER.CompanyID = m_DODUMENT.COMPANY_ID
            m_FILTER.CompanyName = m_DODUMENT.COMPANY_NAME
            Dim frm As New frm_FIN_BillList_Administration(m_FILTER, True, False)
            frm.WindowState = FormWindowState.Maximized
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    ' The bill ID and label are read from the list's active row; as with service
                    ' orders, the link stays even if the user declines to load items.
                    Dim nReval_ID As Integer = GetValue(frm.grdItems.ActiveRow, "BL_ID")
                    m_DODUMENT.BILL_ID = nReval_ID
                    lblBill.Text = GetValue(frm.grdItems.ActiveRow, "BL_LABEL")

                    If Not MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Exit Sub
                    Dim [oR] As New FIN_Bill(m_DODUMENT.BILL_ID)
                    Load_Bill_Articles([oR])
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBill.Click
        ' Unlike the other label handlers, there is no ID guard here, so BILL_ID is passed on
        ' whatever its value.
        ShowBillDetail(m_DODUMENT.BILL_ID)
    End Sub

    Private Sub lblSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSN.Click
        ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub


    'Funkcije
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Integer = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Integer = 5)
        Dim canEdit As Boolean
        Try


            ' Editing in the list is allowed in mode 3, or in mode 1 when the RM_ALLOW_EDIT
            ' setting is on.
            If m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then canEdit = True
            ' The list form is created once and kept in m_FRM_LIST_ARTICALS; later calls only
            ' refilter it. ART_LIST_SHOW_FIRST matters only at creation and is cleared after the
            ' first show.
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, canEdit, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, canEdit, ExitAfterSelect, iArtType)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()

            ' The products value list is reloaded only when the user changed articles in the list.
            If m_FRM_LIST_ARTICALS.ISChanged Then LoadProductsValueList()
            ART_LIST_SHOW_FIRST = False

            ' When ExitAfterSelect is set and the value list is in use, the QUANTITY cell of the
            ' active row is focused and edit mode is entered and left; this needs
            ' grdStavke.ActiveRow, otherwise the exception is caught below. In all other non-view
            ' cases EnterEditModeOnAddRow is called.
            If m_mode <> 2 Then
                If ExitAfterSelect Then
                    If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                        EnterEditModeOnAddRow()
                    Else
                        Dim u_Cell As Infragistics.Win.UltraWinGrid.UltraGridCell
                        u_Cell = grdStavke.ActiveRow.Cells("QUANTITY")
                        grdStavke.ActiveCell = u_Cell
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    End If
                Else
                    EnterEditModeOnAddRow()
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintShort_Click(sender As Object, e As EventArgs)
        Try
            ' Same flow as btnPrint_Click, using the short report with False as its third
            ' argument.
            If m_mode = 2 Then
                Dim frm As New frm_Report
                With frm
                    If .RM_ISPIS_IZDATNICA_SHORT(.rptViewer.LocalReport, m_DODUMENT, False) Then
                        frm.ShowDialog()
                        Me.bwFileSave = New System.ComponentModel.BackgroundWorker
                        Me.bwFileSave.RunWorkerAsync()
                    End If
                End With
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSO_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSO.Click
        ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub

    Private Sub lblWO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWO.Click
        ShowWorkOrderDetail(m_DODUMENT.WO_ID)
    End Sub


    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Dim FILTER As New BASE_FILTER
            ' frm_BASE_DB_Get loads this document's export data by ID and reports success through
            ' isOK, with ResObj as the result.
            FILTER.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
            Dim _FRM As New frm_BASE_DB_Get
            _FRM.SetAction(eExeAction.GET_ARTICLES_RM_KALK_DOC_FOR_EXPORT, FILTER)
            _FRM.ShowDialog()

            If _FRM.isOK Then
                Dim strFileName As String
                Dim strFilePath As String
                Dim dlgBrowse_Path As New FolderBrowserDialog

                If dlgBrowse_Path.ShowDialog = Windows.Forms.DialogResult.OK Then
                    strFilePath = dlgBrowse_Path.SelectedPath
                Else
                    ' Cancelling the folder dialog disposes both dialogs and exits without
                    ' writing.
                    dlgBrowse_Path.Dispose()
                    _FRM.Dispose()
                    Exit Sub
                End If
                ' Slashes in the label are replaced because they would split the Windows path. For
                ' example, a label " RM-7/3 " gives "SD_RM-7_3_Export_" followed by the timestamp
                ' and ".px".
                strFileName = strFilePath & "\" & "SD_" & (m_DODUMENT.DOC_ZAGLAVLJE_LABEL).Trim.Replace("/", "_") & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"
                Export_SkladDoc_ToTelravoDocument(strFileName, _FRM.ResObj)

                Cursor.Current = Cursors.Default
                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbNewLine & strFileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' On failure the loader's error text is shown.
                MessageBox.Show(_FRM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _FRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs)
        Try
            ' A cost-type list opens. On OK with an active row, its ID and name are stored on the
            ' document; no label is refreshed here.
            Dim frm As New frm_ITEM_LIST(True, eLISTTYPE.Tipovi_Troskova, True, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.MJESTO_TROSKA_ID = frm.CHOSED_ID
                    m_DODUMENT.MJESTO_TROSKA_NAZIV = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs)
        Try
            ' A company ID of 0 or less means no company is set.
            If m_DODUMENT.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnArticleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArticleList.Click
        Try
            ' Opens the list without closing after selection, using search field 3 and article
            ' type 5.
            OpenArticalList(False, 3, "", 5)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAutoImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoImport.Click
        Try
            ' The permission check runs before the mode check, so users without rights see the
            ' message even in view mode.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_mode = 2 Then Exit Sub

            Dim m_FILTER As New BASE_FILTER
            ' The range runs from the first day of the current month at minimum hour to now at
            ' maximum hour, limited to articles that have a norm.
            m_FILTER.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
            m_FILTER.DateTo = DateToMaxHour(Now)
            m_FILTER.ARTIKL_WITH_NORMATIV = 1
            Dim frm As New frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_RACUNA(m_FILTER, True, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen period is appended to the description; Trim removes the leading
                ' newline when the description was empty.
                txtDescription.Text = txtDescription.Text & vbNewLine & "Izdatnica repromaterijala za period: " & DateToString(frm.dtStart.Value, False) & " do " & DateToString(frm.dtEnd.Value, False)
                txtDescription.Text = txtDescription.Text.Trim

                ' _DT_KOM is built on the UI thread as a copy of the chosen rows, so bwWORK_DoWork
                ' reads only this table and never the dialog.
                _DT_KOM = New DataTable
                _DT_KOM.Columns.Add("ART_ID")
                _DT_KOM.Columns.Add("KOLICINA")

                For i As Integer = 0 To CInt(frm.CHOSED_ROWS.Count - 1)
                    Dim oRow As DataRow = _DT_KOM.Rows.Add
                    oRow("ART_ID") = GetValue(frm.CHOSED_ROWS(i), "ART_ID")
                    oRow("KOLICINA") = GetValue(frm.CHOSED_ROWS(i), "ART_COUNT")
                Next

                grdStavke.DataSource = Nothing

                bwWORK = New System.ComponentModel.BackgroundWorker
                bwWORK.WorkerSupportsCancellation = True
                bwWORK.WorkerReportsProgress = True
                ' The worker starts before the progress dialog opens, with the row count as the
                ' dialog maximum. A Cancel result only requests cancellation; the loop checks it
                ' before each row.
                bwWORK.RunWorkerAsync()
                _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz artikala u izdatnicu" & DateToString(frm.dtStart.Value, False) & " do " & DateToString(frm.dtEnd.Value, False) & "!", CDbl(0), frm.CHOSED_ROWS.Count, True)
                If _FRM_PROGRESS.ShowDialog() = Windows.Forms.DialogResult.Cancel Then bwWORK.CancelAsync()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub bwWORK_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try
            ' Walks _DT_KOM in order and stops early when cancellation is pending.
            bwWORK.WorkerReportsProgress = True
            Dim art_id As Integer
            Dim art_count As Double

            For i As Integer = 0 To CInt(_DT_KOM.Rows.Count - 1)
                Try
                    If bwWORK.CancellationPending Then Exit For
                    art_id = GetValue(_DT_KOM.Rows(i), "ART_ID")
                    ' Negating and then taking Math.Abs means AddArticleToGrid always receives the
                    ' magnitude: KOLICINA 3 or -3 both give 3.
                    art_count = -GetValue(_DT_KOM.Rows(i), "KOLICINA")
                    AddArticleToGrid(art_id, Math.Abs(art_count))
                Catch ex As Exception
                    ' Row errors are shown on the UI thread through Invoke, and the loop continues
                    ' with the next row.
                    Me.Invoke(New MethodInvoker(Sub() SHOW_EXCEPTION_MESSAGE(ex.Message)))
                End Try
                ' Progress percent is always 0; the zero-based row index is passed as the user
                ' state.
                bwWORK.ReportProgress(0, i)
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class

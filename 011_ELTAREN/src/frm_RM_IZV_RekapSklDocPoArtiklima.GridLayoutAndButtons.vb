' Drives a warehouse-document recap report broken down by article: filter pickers fill the shared
' m_Filter object, the Find button sends it to a loader dialog and binds the returned table to
' grdItems, and the grid layout handler then groups, formats and labels the columns. Each picker
' handler writes both the ID and the display name into m_Filter and mirrors the name onto a label.
' The checkbox handlers show the matching filter panel and, once m_FORM_LOADED is set, open the
' picker straight away. Detail, add and delete refresh the list by calling btnFind_Click again,
' and OK/Cancel let the form act as a selection dialog.
Imports DRATATO
Imports ELTAREN.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.frm_BASE_CompanyList
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.BASE_FILTER
Imports DRATATO.RM_Document

Partial Public Class frm_RM_IZV_RekapSklDocPoArtiklima
    Inherits System.Windows.Forms.Form


#Region "Grid events"

    ''' <summary>
    ''' Runs whenever the grid builds its layout, including after each new DataSource assignment in
    ''' btnFind_Click, so the grouping and column setup are reapplied to every fresh result set.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)

            Me.grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            Me.grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy

            ' Clearing first keeps group-by columns from an earlier load or an earlier cmbGroup
            ' choice from piling up on top of the new ones.
            Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
            ' Index 0 adds no grouping; index 1 groups by warehouse and then by document type;
            ' index 2 groups by document type and then by document date. Each Add is ascending
            ' (False) and marked as a group-by column (True).
            If (Me.cmbGroup.SelectedIndex = 1) Then
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("SKL_NAME", False, True)
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("TIP", False, True)
            ElseIf Me.cmbGroup.SelectedIndex = 2 Then
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("TIP", False, True)
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("DATE_DOCUMENT", False, True)
            End If

            Me.grdItems.DisplayLayout.Bands(0).Summaries.Clear()

            ' The warehouse column gets the flag SKLADISTE_ID <= 0 as one of its arguments, so its
            ' setup differs between a report over all warehouses and one limited to a single
            ' warehouse.
            GridSettingsColumns(grdItems, "SKL_NAME", "Skladište", 90, 0, Infragistics.Win.HAlign.Left, Nothing, False, (Me.m_Filter.SKLADISTE_ID <= 0), 0, False, False, False, False)
            GridSettingsColumns(grdItems, "TIP", "Tip dokumenta", 70, 1, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "DOC_LABEL", "Dokument", 70, 2, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "DATE_DOCUMENT", "Datum dokumenta", 70, 3, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "MT_NAZIV", "Mjesto troška", 70, 4, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "CompanyName", "Partner", 100, 5, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "AG_NAME", "Grupa artikala", 90, 6, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 90, 7, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "STAVKA_OPIS", "Opis", 90, 8, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 80, 9, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_MJERA", "Mjera", 60, 10, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TAX_NAME", "Porezna tarifa", 70, 11, Infragistics.Win.HAlign.Left, Nothing)
            ' Column positions jump from 11 to 20 here; the quantity and amount columns that
            ' follow keep their own block of positions after the descriptive ones.
            GridSettingsColumns(grdItems, "ART_IS_KOMISIJA", "Komisija", 60, 20, Infragistics.Win.HAlign.Center, Nothing)
            ' Quantity columns show up to four decimals ("#,##0.00##"), while prices, discount and
            ' PN amount are fixed at two.
            GridSettingsColumns(grdItems, "ULAZ", "Ulaz", 60, 21, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "IZLAZ", "Izlaz", 60, 22, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "VPC", "VPC", 80, 23, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "MPC", "MPC", 80, 24, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "SDS_DISCOUNT", "Rabat (%)", 80, 25, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "IZNOS_NABAVA", "Iznos nabave", 80, 26, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "VPC_DISCOUNT", "Iznos VPC", 80, 27, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "PN_IZNOS", "Iznos PN", 80, 28, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "MPC_DISCOUNT", "Iznos MPC", 80, 29, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)

            ' Lets description rows grow to fit multi-line text instead of clipping long item
            ' descriptions.
            Me.grdItems.DisplayLayout.Bands(0).Columns("STAVKA_OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("STAVKA_OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdItems.DisplayLayout.Bands(0).Columns("STAVKA_OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Public, and also called from the add, detail and delete handlers, so any change made through
    ''' them is shown by reloading the whole result.
    ''' </summary>
    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            ' SetFilter runs before the loader so the m_Filter passed with action code 616 is the
            ' one the query uses.
            SetFilter()
            Dim bw_Result As New frm_BASE_DB_Get
            bw_Result.SetAction(616, m_Filter)
            bw_Result.ShowDialog()
            ' On failure the grid keeps its previous data and the loader's error text is shown
            ' instead.
            If bw_Result.isOK = True Then
                m_dtResult = bw_Result.ResObj
                Me.grdItems.DataSource = m_dtResult
                Me.lblResult.Text = m_FilterIspis

                ' GetFilteredInNonGroupByRows counts only data rows that pass the grid's filters,
                ' not the group header rows that OutlookGroupBy adds, so with 3 groups holding 40
                ' items the caption reads 40.
                Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString()

                Me.ActiveControl = Me.grdItems

                '>expand grupe
                btnExpand_Click(Nothing, Nothing)

            Else
                MessageBox.Show(bw_Result.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The loader dialog is disposed on both the success and the error branch.
            bw_Result.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two guards run before anything is created: a closed accounting year blocks all document
    ''' administration, then the user needs the warehouse administration right.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim addForm As frm_RM_DOKUMENTI_Lista
            Dim isAdd As Boolean
            Try
                ' The user first picks a document type from the list, filtered by m_TipSkaldista;
                ' the new document is then created for that type in the warehouse currently set in
                ' the filter.
                addForm = New frm_RM_DOKUMENTI_Lista(True, m_TipSkaldista, 0)
                If addForm.ShowDialog = Windows.Forms.DialogResult.OK Then

                    If ELTAREN.mod_Functions.NewSkladisniDokument(addForm.CHOSED_ID, Nothing, Nothing, Nothing, m_Filter.SKLADISTE_ID, Nothing) Then isAdd = True

                    ' The list is reloaded only when creation reports success, so a cancelled or
                    ' failed creation leaves the grid as it was.
                    If isAdd Then Me.btnFind_Click(Nothing, Nothing)
                End If
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A result row can stand for a warehouse document (SDZ_ID) or a bill (BILL_ID). The warehouse
    ''' document wins when both are set, and nothing opens when both are zero. The list is reloaded
    ''' only when the detail form returns True.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try
            If Not Me.grdItems.ActiveRow Is Nothing Then
                Dim SDZ_ID As Integer = GetValue(Me.grdItems.ActiveRow, "SDZ_ID")
                Dim BILL_ID As Integer = GetValue(Me.grdItems.ActiveRow, "BILL_ID")
                If SDZ_ID > 0 Then
                    If Show_RM_DocumentDetail(SDZ_ID) Then Call btnFind_Click(Nothing, Nothing)
                ElseIf BILL_ID > 0 Then
                    If ShowBillDetail(BILL_ID) Then Call btnFind_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The rights check runs only once a row is active, so with no selection the button does
    ''' nothing at all, not even show the rights message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not Me.grdItems.ActiveRow Is Nothing Then
                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The document to delete is identified only by the row's SDZ_ID, and the whole
                    ' document is deleted, not just the article line shown in the row.
                    Dim SDZ_ID As Integer = GetValue(Me.grdItems.ActiveRow, "SDZ_ID")
                    Dim doc As New RM_Document(SDZ_ID)
                    doc.Delete()
                    '--nakon brisanja ponovo učitavamo listu
                    Me.btnFind_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            ' Delete errors go through GetErrorMessage and appear as an information box, unlike
            ' the other handlers which use SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim listForm As New frm_BASE_CompanyList(1, True, False)
            If listForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Cancelling or returning no company keeps the previous company filter unchanged;
                ' the name, label and ID are only replaced together.
                If listForm.CHOSED_COMPANY_ID > 0 Then
                    '---gore
                    m_Filter.CompanyName = listForm.CHOSED_COMPANY_NAME
                    Me.lblCompany.Text = listForm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = listForm.CHOSED_COMPANY_ID

                End If
            End If
            listForm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            ' Clicking the label opens company details only when a company has been chosen (ID >
            ' 0).
            If m_Filter.CompanyID > 0 Then ShowCompanyDetail(m_Filter.CompanyID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany2.Click
        Try
            ' Same as lblCompany_Click, but for the second company filter held in NO_COMPANY_ID.
            If m_Filter.NO_COMPANY_ID > 0 Then ShowCompanyDetail(m_Filter.NO_COMPANY_ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both export buttons. Users without the export right are sent back silently, with
    ''' no message.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click, btnExportExcel2.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then
                Exit Sub
            End If
            Dim fullFilePath As String = Nothing
            Dim saveFile As New SaveFileDialog()
            With saveFile
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                fullFilePath = saveFile.FileName
            Else
                Exit Sub
            End If

            Dim excBook As New Infragistics.Documents.Excel.Workbook
            Dim excel_sheet As Infragistics.Documents.Excel.Worksheet = excBook.Worksheets.Add("Prodajni nalozi")
            ' Row 0 holds the filter description as a title in dark blue with an enlarged font;
            ' the grid export below starts at row 1, column 0, so the title is not overwritten.
            excel_sheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            excel_sheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            excel_sheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' Exports the grid as currently displayed, so the grouping chosen in cmbGroup carries
            ' over into the sheet.
            Me.UltraGridExcelExporter1.Export(Me.grdItems, excel_sheet, 1, 0)

            excBook.Save(fullFilePath)

            System.Windows.Forms.Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fullFilePath & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim p As New Process
                ' The process is started with the saved file itself as FileName, so the system's
                ' file association for .xls decides which program opens it.
                p.StartInfo.Arguments = Chr(34) & fullFilePath & Chr(34) & " /e"
                p.StartInfo.FileName = fullFilePath
                p.Start()
            End If


        Catch ex As Exception
            ' The cursor is reset here as well, so a failed export does not leave it in a busy
            ' state.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub lblTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitle.Click
    End Sub

    ''' <summary>
    ''' Each filter checkbox follows the same pattern: the panel's visibility tracks the box, and
    ''' the picker opens automatically only after m_FORM_LOADED is set, so restoring box states
    ''' during form setup does not pop up dialogs.
    ''' </summary>
    Private Sub chkDokument_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokument.CheckedChanged
        Me.panDokument.Visible = cbDokument.Checked
        If cbDokument.Checked And m_FORM_LOADED Then
            btnListDokument_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Offers document types through frm_RM_DOKUMENTI_Lista with type argument 3; only a positive
    ''' CHOSED_ID replaces the current document filter.
    ''' </summary>
    Private Sub btnListDokument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListDokument.Click
        Try
            '--dokument je skladišno izlazni dokument
            Dim frmList As New frm_RM_DOKUMENTI_Lista(True, 3, 0)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmList.CHOSED_ID > 0 Then
                    m_Filter.DOKUMENT_ID = frmList.CHOSED_ID
                    m_Filter.DOKUMENT = frmList.CHOSED_NAME
                    Me.lblDokument.Text = m_Filter.DOKUMENT
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Used when the form acts as a picker. It returns the active row's SDZ_ID and SDZ_LABEL plus
    ''' every selected row. Setting DialogResult closes the modal dialog; with no active row nothing
    ''' is returned and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Not Me.grdItems.ActiveRow Is Nothing Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SDZ_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SDZ_LABEL")
                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Same flow as btnListComp_Click, but it fills the separate NO_COMPANY filter fields and
    ''' lblCompany2.
    ''' </summary>
    Private Sub btnListComp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp2.Click
        Try
            Dim listForm As New frm_BASE_CompanyList(1, True, False)
            If listForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If listForm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.NO_COMPANY = listForm.CHOSED_COMPANY_NAME
                    Me.lblCompany2.Text = listForm.CHOSED_COMPANY_NAME
                    m_Filter.NO_COMPANY_ID = listForm.CHOSED_COMPANY_ID
                End If
            End If
            listForm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the second-company panel and, after load, opens its picker right away.
    ''' </summary>
    Private Sub cbCompany2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany2.CheckedChanged
        Me.panCompany2.Visible = cbCompany2.Checked
        If cbCompany2.Checked And m_FORM_LOADED Then
            btnListComp2_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the export form for the current m_Filter and disposes it after the modal dialog
    ''' closes.
    ''' </summary>
    Private Sub btnIzvoz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim frmRes As New frm_EXPORT_RekapSklDoc(m_Filter, False, 3)
            frmRes.ShowDialog()
            frmRes.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a fresh filter for the seller-order list with the user fields cleared and the payment
    ''' options preset, so that list does not inherit anything from this report's m_Filter.
    ''' </summary>
    Private Sub btnSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSO.Click
        Try
            Dim F As New BASE_FILTER
            F.KorisnikID = 0
            F.Korisnik = ""
            F.IS_PLACANJE = True
            F.PLACANJE_INDEX = 1
            Dim frmList As New frm_FIN_SellerOrderList_Administration(F, True)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The choice is taken only when the list still has an active row, which guards
                ' against OK being returned with nothing selected.
                If Not frmList.grdItems.ActiveRow Is Nothing Then
                    m_Filter.SO_ID = frmList.CHOSED_ID
                    m_Filter.SO_LABEL = frmList.CHOSED_NAME
                    Me.lblSO.Text = frmList.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSO.CheckedChanged
        Me.panSO.Visible = cbSO.Checked
        If cbSO.Checked And m_FORM_LOADED Then
            btnSO_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbSklasiste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSklasiste.CheckedChanged
        Me.panSkladiste.Visible = cbSklasiste.Checked
        If cbSklasiste.Checked And m_FORM_LOADED Then
            btnListaSkladista_Click_1(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListaSkladista_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim listForm As New frm_RM_SkladisteLista(True, 3)
            If listForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not listForm.grdItems.ActiveRow Is Nothing Then
                    ' Filter and label are rewritten only when a different warehouse is picked;
                    ' choosing the warehouse already in the filter leaves everything untouched.
                    If Not m_Filter.SKLADISTE_ID = GetValue(listForm.grdItems.ActiveRow, "SKL_ID") Then
                        m_Filter.SKLADISTE = GetValue(listForm.grdItems.ActiveRow, "SKL_NAME")
                        m_Filter.SKLADISTE_ID = GetValue(listForm.grdItems.ActiveRow, "SKL_ID")
                        Me.lblSkladiste.Text = m_Filter.SKLADISTE
                    End If
                End If
            End If
            listForm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListArtikli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListArtikli.Click
        Try
            Dim listForm As New frm_FIN_ArticleList(True)
            If listForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not listForm.grdItems.ActiveRow Is Nothing Then
                    ' The article name goes into both the filter and the label, and the article ID
                    ' is stored alongside it.
                    m_Filter.ARTIKL = GetValue(listForm.grdItems.ActiveRow, "ART_NAZIV")

                    Me.lblArtikl.Text = GetValue(listForm.grdItems.ActiveRow, "ART_NAZIV")
                    m_Filter.ARTIKL_ID = GetValue(listForm.grdItems.ActiveRow, "ART_ID")
                End If
            End If
            listForm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbArtikal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbArtikal.CheckedChanged
        Me.panArtical.Visible = cbArtikal.Checked
        If cbArtikal.Checked And m_FORM_LOADED Then
            btnListArtikli_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColapse.Click
        Try
            ' True makes the collapse recursive, so nested groups created by two-level grouping
            ' are closed as well.
            Me.grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Try
            ' Also called right after each successful load in btnFind_Click, so grouped results
            ' open fully expanded instead of showing only group headers.
            Me.grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the article-group panel and, once the form has loaded, immediately calls
    ''' btnListGrupe_Click so the user picks a group.
    ''' </summary>
    Private Sub cbGrupaArtikala_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
        Me.panGroup.Visible = cbGrupaArtikala.Checked
        If cbGrupaArtikala.Checked And m_FORM_LOADED Then
            btnListGrupe_Click(Nothing, Nothing)
        End If
    End Sub

End Class

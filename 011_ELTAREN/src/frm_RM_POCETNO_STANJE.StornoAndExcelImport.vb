' Holds the document-editing parts of this form. StornDocument fills the form with a reversal of
' another document: it copies that document's items and dependent costs with negated quantities
' and totals. The Excel import hands the rows from the import dialog to a background worker
' through m_DT; each row is added to m_ds_Stavke on the UI thread, and the completed handler
' closes the progress form and recalculates the totals. The export writes the item grid to an .xls
' file. The remaining handlers open linked records, gate actions by permission, licence and
' m_mode, and toggle grid filtering.
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports System.Web.Script.Serialization
Imports Newtonsoft
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO

Partial Public Class frm_RM_POCETNO_STANJE
    Inherits System.Windows.Forms.Form

    'Za gridove gdje je potrebno napravit multifiltering

    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ' The form is reset and switched to mode 3 before anything is copied.
            ' btnArticleList_Click treats mode 3 as always editable, so the reversal can be
            ' edited.
            ClearControls()
            SetMode(3)
            ' Existing item rows are cleared so that the reversal holds only the source document's
            ' items.
            m_ds_Stavke.Rows.Clear()
            ' The reversal gets the current date and time, not the source document's date.
            dtDateDocument.Value = Now
            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            txtDescription.Text = "Storno dokumenta: " + oDocument.DOC_ZAGLAVLJE_LABEL
            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            ' The source header ID is kept so that lblStornedDocument_Click can open the source
            ' document, which it does only when the ID is greater than 0.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID
            Dim i = 0
            Dim RowIndex As Integer
            Dim oArticle As FIN_Artical
            Dim newRow As DataRow
            For i = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    ' The article is loaded by its ID so that selling prices, tax and packaging
                    ' come from the current article record rather than from the source item.
                    RowIndex = CInt(oDocument.dtStavke.Rows(i).Item("SDS_ART_ID"))
                    oArticle = New FIN_Artical(RowIndex)
                    ' Rows.Add() with no arguments appends a row with default values and returns
                    ' it. If a later line throws, that row stays in the table with only the fields
                    ' set so far, and the loop moves on to the next item.
                    newRow = m_ds_Stavke.Rows.Add()
                    newRow.Item("NAZIV") = oDocument.dtStavke.Rows(i).Item("ART_NAZIV")
                    newRow.Item("OPIS") = oDocument.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                    newRow.Item("ARTIKAL_ID") = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    newRow.Item("CODE") = oDocument.dtStavke.Rows(i).Item("ART_SIFRA")
                    ' The quantity is negated so the reversal cancels the source. For example,
                    ' SDS_COUNT 5 becomes -5.
                    newRow.Item("QUANTITY") = -oDocument.dtStavke.Rows(i).Item("SDS_COUNT")
                    newRow.Item("RABAT") = oDocument.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                    newRow.Item("JED_MJERE") = oDocument.dtStavke.Rows(i).Item("SDS_MJERA")
                    newRow.Item("PRICE") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ' PRICE_RABAT applies the RABAT percentage to PRICE. PRICE 10 with RABAT 20
                    ' gives 10 - 10*20/100 = 8, and unit prices keep their positive sign.
                    newRow.Item("PRICE_RABAT") = newRow.Item("PRICE") - (newRow.Item("PRICE") * newRow.Item("RABAT") / 100)
                    newRow.Item("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    newRow.Item("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    ' The totals carry the sign instead of the unit prices. PRICE_TOT 8 with
                    ' SDS_COUNT 5 gives TOTAL -40, and TOTAL_ZAV is built the same way from
                    ' PRICE_ZAV.
                    newRow.Item("TOTAL") = -newRow.Item("PRICE_TOT") * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")
                    newRow.Item("TOTAL_ZAV") = -newRow.Item("PRICE_ZAV") * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")
                    newRow.Item("PRICE_JED_PRODAJNI") = oArticle.PRICE
                    newRow.Item("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
                    newRow.Item("PDV") = oArticle.TAX_value
                    newRow.Item("PDV_ID") = oArticle.TAXES_ID
                    newRow.Item("PN") = oArticle.POVRATNA_NAKNADA
                    newRow.Item("PAKIRANJE") = oArticle.ART_PAKIRANJE
                    newRow.Item("DELETED") = False
                    newRow.Item("DELETE") = "BRIŠI"
                Catch ex As Exception
                    ' A failure on one item is reported, and copying continues with the next item.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Dependent costs are copied only when the source has that table. Each SDZ_PRICE is
            ' negated in the same way as the item totals.
            If oDocument.dtZavisniTroskovi IsNot Nothing Then
                For i = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        newRow = m_ds_ZavisniTroskovi.Rows.Add()
                        newRow.Item("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        newRow.Item("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        newRow.Item("DELETED") = False
                        newRow.Item("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If
            ' Totals are recalculated only after all rows exist, so they include the negated rows.
            ' UpdateData then commits pending grid edits to the data source.
            Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs)
        Try
            ' An empty Guid means no contact is set. Any exception here is swallowed without a
            ' message.
            If Not m_DODUMENT.CONTACT_ID.Equals(New Guid) Then
                ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs)
        Try
            ' A company ID of 0 or less means no company is linked, so nothing is opened.
            If m_DODUMENT.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            ' The source document opens only when this form was filled as a reversal, because
            ' StornDocument sets this ID.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            ' The reversing document is opened only when its ID is greater than 0.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            ' Users without warehouse administration rights get a message and the list never
            ' opens.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim EDIT_Allowed As Boolean
            ' Editing inside the article list is always allowed in mode 3. In mode 1 it is allowed
            ' only when RM_ALLOW_EDIT is set, and every other mode opens the list read-only.
            If m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then
                EDIT_Allowed = True
            End If
            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(5, False, EDIT_Allowed, -1, False, False, False, 3, False, "", True, "", False, 2, False)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
            ' The article value list is rebuilt after the modal list closes, so changes made in
            ' the list show up in this form's grid.
            CreateArticalValueList(True)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_Error(sender As Object, e As ErrorEventArgs) Handles grdStavke.Error
        Try
            ' On a grid data error the offending cell is set to 0 and the totals are recomputed.
            ' Setting e.Cancel then stops the grid's default error handling.
            e.DataErrorInfo.Cell.Value = 0
            Recalculate_Document_Data()
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdStavke_ControlRemoved(sender As Object, e As ControlEventArgs) Handles grdStavke.ControlRemoved

    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            ' When the user may not export, the method exits without any message.
            If Not G_Korisnik_Logged.CanExportToExcell() Then
                Exit Sub
            End If
            Dim Save As New SaveFileDialog
            With Save
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            ' Only an OK from the save dialog continues; cancelling ends the export.
            If Save.ShowDialog = DialogResult.OK Then
            Else
                Exit Sub
            End If
            Dim sFilePath As String = Save.FileName
            Dim ImportExcel As New Infragistics.Documents.Excel.Workbook
            Dim nSheet As Infragistics.Documents.Excel.Worksheet
            Dim nCell As Infragistics.Documents.Excel.CellFormat
            Dim nCell1 As Infragistics.Documents.Excel.Cell

            nSheet = ImportExcel.Worksheets.Add("Stavke")

            ' The title goes in the first cell, row 0 and column 0. Font height is in twips, so
            ' 300 is 15 points.
            nCell = nSheet.Rows(0).Cells(0).CellFormat
            nCell.Font.Color = System.Drawing.Color.DarkBlue
            nCell.Font.Height = 300
            nCell1 = nSheet.Rows(0).Cells(0)
            nCell1.Value = "Početno stanje: " + m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            ' The grid is written starting at row 1 and column 0, directly below the title row.
            UltraGridExcelExporter1.Export(grdStavke, nSheet, 1, 0)
            ImportExcel.Save(sFilePath)

            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + vbNewLine +
                       sFilePath + vbNewLine + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim myProcess As New System.Diagnostics.Process()
                ' FileName is the .xls path itself, so the file opens in the program associated
                ' with it. The quoted path and "/e" are passed to that program as arguments.
                myProcess.StartInfo.Arguments = Chr(34) & sFilePath & Chr(34) & " /e"
                myProcess.StartInfo.FileName = sFilePath
                myProcess.Start()
            End If
        Catch ex As Exception
            ' Any failure, including one while saving, resets the cursor and shows the error text
            ' as an information message.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblUserCreated_Click_1(sender As Object, e As EventArgs) Handles lblUserCreated.Click
        ' This handler has no Try, so any exception from ShowUserDetail propagates.
        ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
    End Sub

    Private Sub lblSN_Click(sender As Object, e As EventArgs) Handles lblSN.Click
        ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub

    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try
            ' Without the service licence the order list is never opened.
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The filter is preset to the current document's company, with the payment filter on
            ' and index 1.
            Dim oFilter As BASE_FILTER = New BASE_FILTER
            oFilter.KorisnikID = 0
            oFilter.Korisnik = ""
            oFilter.IS_PLACANJE = True
            oFilter.PLACANJE_INDEX = 1
            oFilter.CompanyID = m_DODUMENT.COMPANY_ID
            oFilter.CompanyName = m_DODUMENT.COMPANY_NAME
            ' This condition is tested first. When SER_HAVE_OPERACIJE is true, the AUTO list is
            ' used even for type index 0 or 2, and index 2 reaches its empty branch only when that
            ' flag is false.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim FRM_NALOZI As New frm_SER_ServisniNalogList_Administration_AUTO(oFilter, True, 0, False)
                If FRM_NALOZI.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The chosen order is taken only when the dialog returns OK and a row is
                    ' active. Otherwise the current SERVISNI_NALOG_ID is kept.
                    If FRM_NALOZI.grdItems.ActiveRow IsNot Nothing Then
                        m_DODUMENT.SERVISNI_NALOG_ID = FRM_NALOZI.CHOSED_ID
                        lblSN.Text = FRM_NALOZI.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim FRM_NALOZI As New frm_SER_ServisniNalogList_Administration_BASE(oFilter, True, False)
                If FRM_NALOZI.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    If FRM_NALOZI.grdItems.ActiveRow IsNot Nothing Then
                        m_DODUMENT.SERVISNI_NALOG_ID = FRM_NALOZI.CHOSED_ID
                        lblSN.Text = FRM_NALOZI.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#Region "Import EXCEL"
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Try
            ' The import needs warehouse administration rights, the same rights the article list
            ' checks.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Logirani korisnik nema prava na odabrnu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' In mode 2 the import is refused, and the user is pointed to the edit option instead.
            If m_mode = 2 Then
                MessageBox.Show("Za izmjenu kliknite na opciju 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The chooser offers two options, and only option 1 leads to the import. Option 100
            ' and closing the chooser do nothing.
            Dim frm = New frm_BASE_ChoseFORM(True)
            frm.ADD_OPTION(1, "Uvoz iz excel liste", 0)
            frm.ADD_OPTION(100, "Odustani", 0)

            If frm.ShowDialog() = DialogResult.OK Then
                If frm.OptionChosed = 1 Then
                    Dim frm_excel_import = New frm_ITEM_GRID_UVOZ(66, True, False, False, False)
                    If frm_excel_import.ShowDialog() = DialogResult.OK Then
                        ' m_DT is the table shared with bwImportExcel_DoWork. It must be set
                        ' before RunWorkerAsync, because the worker reads it directly.
                        m_DT = frm_excel_import.m_dtRes
                        If m_DT.Rows.Count > 0 Then
                            ' A new worker is created for each import. Assigning it to the field
                            ' used by the Handles clauses connects its DoWork, ProgressChanged and
                            ' RunWorkerCompleted events.
                            bwImportExcel = New System.ComponentModel.BackgroundWorker
                            bwImportExcel.WorkerSupportsCancellation = True
                            bwImportExcel.WorkerReportsProgress = True
                            bwImportExcel.RunWorkerAsync()
                            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz stanja iz excel datoteke!", 0, m_DT.Rows.Count, True)
                            ' The worker is already running when the modal progress form opens,
                            ' and RunWorkerCompleted closes that form. A Cancel result requests
                            ' cancellation, which the worker checks before each row.
                            If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                                bwImportExcel.CancelAsync()
                            End If
                        End If
                        frm_excel_import.Dispose()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This runs off the UI thread. Every change to m_ds_Stavke and every message box therefore
    ''' goes through Me.Invoke, while rows are built on the worker thread.
    ''' </summary>
    Private Sub bwImportExcel_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwImportExcel.DoWork
        Try
            bwImportExcel.WorkerReportsProgress = True
            Dim i As Integer
            Dim newRow As DataRow
            Dim TOTAL As Double
            Dim PRICE_JED_NABAVNA As Double
            Dim PRICE_JED_TMP As Double
            Dim oArtikal As FIN_Artical
            For i = 0 To m_DT.Rows.Count - 1
                If bwImportExcel.CancellationPending Then Exit For
                Try
                    oArtikal = Nothing
                    TOTAL = CDbl(GetValue(m_DT.Rows(i), "KOLICINA"))
                    Dim SIFRA_ROBE As String = GetStringValue(m_DT.Rows(i), "SIFRA")
                    ' An article is looked up only for a non-empty SIFRA. With an empty code
                    ' oArtikal stays Nothing, and the row is reported as not found.
                    If SIFRA_ROBE <> "" Then
                        oArtikal = GetArtical(0, SIFRA_ROBE, "", 0, False, 1)
                    End If
                    PRICE_JED_TMP = CDbl(GetValue(m_DT.Rows(i), "NAB_STAVKA_IZNOS"))
                    PRICE_JED_NABAVNA = CDbl(GetValue(m_DT.Rows(i), "NAB_CIJENA"))
                    ' When both the line amount and the quantity are non-zero, unit cost = amount
                    ' / quantity, so 100 / 8 = 12.5. Otherwise line amount = unit cost * quantity,
                    ' so 12.5 * 8 = 100.
                    If PRICE_JED_TMP <> 0 And TOTAL <> 0 Then
                        PRICE_JED_NABAVNA = PRICE_JED_TMP / TOTAL
                    Else
                        PRICE_JED_TMP = PRICE_JED_NABAVNA * TOTAL
                    End If
                    If oArtikal IsNot Nothing Then
                        ' NewRow creates a detached row that is filled here on the worker thread.
                        ' Only the final Add touches the table on the UI thread.
                        newRow = m_ds_Stavke.NewRow()
                        newRow.Item("ID") = 0
                        newRow.Item("NAZIV") = oArtikal.NAZIV
                        newRow.Item("OPIS") = oArtikal.NAZIV
                        newRow.Item("ARTIKAL_ID") = oArtikal.ArticleID
                        newRow.Item("CODE") = oArtikal.SIFRA
                        newRow.Item("ART_BAR_KOD") = oArtikal.BAR_KOD
                        newRow.Item("QUANTITY") = TOTAL
                        newRow.Item("RABAT") = 0
                        newRow.Item("JED_MJERE") = oArtikal.MJERA
                        newRow.Item("PRICE") = PRICE_JED_NABAVNA
                        ' Imported rows have no discount and no dependent cost, so PRICE,
                        ' PRICE_RABAT and PRICE_TOT all equal the unit cost.
                        newRow.Item("PRICE_RABAT") = PRICE_JED_NABAVNA
                        newRow.Item("PRICE_ZAV") = 0
                        newRow.Item("PRICE_TOT") = PRICE_JED_NABAVNA
                        newRow.Item("PRICE_JED_PRODAJNI") = oArtikal.PRICE
                        newRow.Item("PRICE_JED_PRODAJNI_MPC") = oArtikal.MPC
                        newRow.Item("PAKIRANJE") = oArtikal.ART_PAKIRANJE


                        Dim MPC_TMP As Double = CDbl(GetValue(m_DT.Rows(i), "MPC"))
                        Dim VPC_TMP As Double = CDbl(GetValue(m_DT.Rows(i), "VPC"))
                        ' MPC from the file wins over VPC, and VPC wins over the article's prices.
                        ' From MPC 12.5 with PN 0, tax 25 and PNP 0, the net price is 12.5 / 1.25
                        ' = 10; the VPC branch reverses this, so 10 * 1.25 + 0 = 12.5.
                        If MPC_TMP > 0 Then
                            newRow.Item("PRICE_JED_PRODAJNI") = (MPC_TMP - oArtikal.POVRATNA_NAKNADA) / (1 + (oArtikal.TAX_value / 100) + (oArtikal.TAX_PNP_VALUE / 100))
                            newRow.Item("PRICE_JED_PRODAJNI_MPC") = MPC_TMP
                        ElseIf VPC_TMP > 0 Then
                            newRow.Item("PRICE_JED_PRODAJNI") = VPC_TMP
                            newRow.Item("PRICE_JED_PRODAJNI_MPC") = VPC_TMP * (1 + (oArtikal.TAX_value / 100) + (oArtikal.TAX_PNP_VALUE / 100)) + oArtikal.POVRATNA_NAKNADA
                        Else
                            newRow.Item("PRICE_JED_PRODAJNI") = oArtikal.PRICE
                            newRow.Item("PRICE_JED_PRODAJNI_MPC") = oArtikal.MPC
                        End If
                        ' Margin is a percentage over cost, from the final selling price. A selling
                        ' price of 15 against a cost of 12.5 gives 20.
                        newRow.Item("MARZA") = ((newRow.Item("PRICE_JED_PRODAJNI") / newRow.Item("PRICE_TOT") * 100) - 100)
                        newRow.Item("PAK_NUM") = newRow.Item("QUANTITY") / newRow.Item("PAKIRANJE")
                        Dim PDV As Double = oArtikal.TAX_value
                        Dim PNP As Double = oArtikal.TAX_PNP_VALUE
                        Dim PDV_ID As Integer = oArtikal.TAXES_ID
                        newRow.Item("PDV") = PDV
                        newRow.Item("PNP") = PNP
                        newRow.Item("PDV_ID") = PDV_ID
                        Dim PP As Double = oArtikal.PP_IZNOS
                        newRow.Item("PP") = PP
                        Dim PN As Double = oArtikal.POVRATNA_NAKNADA
                        newRow.Item("PN") = PN
                        ' TOTAL takes the line amount derived above rather than PRICE_TOT *
                        ' QUANTITY, so an amount given in the file is kept exactly.
                        newRow.Item("TOTAL") = PRICE_JED_TMP
                        newRow.Item("TOTAL_ZAV") = newRow.Item("PRICE_ZAV") * newRow.Item("QUANTITY")
                        newRow.Item("TOTAL_MPC") = newRow.Item("PRICE_JED_PRODAJNI_MPC") * newRow.Item("QUANTITY")
                        newRow.Item("TOTAL_VPC") = newRow.Item("PRICE_JED_PRODAJNI") * newRow.Item("QUANTITY")
                        ' Margin amount = (selling price - cost) * quantity. A selling price of
                        ' 15, a cost of 12.5 and a quantity of 8 give 20.
                        newRow.Item("MARZA_IZNOS") = (newRow.Item("PRICE_JED_PRODAJNI") - newRow.Item("PRICE_TOT")) * newRow.Item("QUANTITY")

                        ' Tax total = retail total - net total - PN per unit * quantity. MPC 12.5,
                        ' VPC 10, quantity 8 and PN 0 give 100 - 80 = 20.
                        newRow.Item("TOTAL_PDV") = newRow.Item("TOTAL_MPC") - newRow.Item("TOTAL_VPC") - (newRow.Item("QUANTITY") * PN)

                        newRow.Item("DELETED") = False
                        newRow.Item("DELETE") = "BRIŠI"
                        newRow.Item("ART_IS_KOMISIJA") = oArtikal.IS_KOMISIJA
                        ' Invoke waits for the UI thread, so each row is in the table before the
                        ' next file row is read.
                        Me.Invoke(Sub() m_ds_Stavke.Rows.Add(newRow))

                    Else
                        ' A code that is not found is reported on the UI thread. Because Invoke
                        ' waits, the import pauses until the message is dismissed.
                        Me.Invoke(Sub() MessageBox.Show("Artikal sa šifrom: '" + SIFRA_ROBE + "' nije pronađen u sustavu!'?", "INFO", MessageBoxButtons.OK))
                    End If
                Catch ex As Exception
                    ' A failure on one row is reported, and the loop continues with the next row.
                    Me.Invoke(Sub() SHOW_EXCEPTION_MESSAGE(ex.Message))
                End Try
                ' The percentage argument is always 0. The row index travels in UserState, which
                ' is what bwImportExcel_ProgressChanged reads.
                bwImportExcel.ReportProgress(0, i)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwImportExcel_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwImportExcel.ProgressChanged
        Try
            ' These checks skip progress reports that arrive after the progress form is gone.
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwImportExcel_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwImportExcel.RunWorkerCompleted
        Try
            ' Closing, committing the grid and recalculating happen only while the progress form
            ' is still undisposed. The row-count caption below is updated either way.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                grdStavke.Rows.AddRowModifiedByUser = True
                grdStavke.UpdateData()
                Recalculate_Document_Data()
                grdStavke.Focus()
            End If
            ' The caption counts only rows that pass the current filter, excluding group-by rows.
            grdStavke.Text = "Broj stavki u listi: " + grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub

#End Region
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            ' Each click flips FILTER_ACTIVE and swaps the button image. Turning filtering on
            ' shows a filter row whose default operator is Contains.
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdStavke.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdStavke.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                Dim band As UltraGridBand
                ' Turning filtering off also clears every band's column filters, so rows hidden by
                ' an earlier filter show again.
                Dim BandEnumerator = grdStavke.DisplayLayout.Bands.GetEnumerator
                While BandEnumerator.MoveNext
                    band = BandEnumerator.Current
                    band.ColumnFilters.ClearAllFilters()
                End While
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class

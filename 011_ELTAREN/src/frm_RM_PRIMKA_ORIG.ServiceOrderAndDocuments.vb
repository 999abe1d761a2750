' Builds the items of a stock receipt from a service order and can reprice them later. It also
' passes the items to a new issue slip, runs an export, keeps a per-document folder of attached
' files and shows a purchase analysis for each item. LoadSN_Articles appends rows to m_ds_Stavke
' and then recalculates the document and commits the grid. The reprice button marks the old rows
' DELETED, reloads with the header kept and saves. GetDocumentPath and the file-count
' BackgroundWorker share the folder layout of SP_DOCUMENT_PATH plus DOC_ZAGLAVLJE_ID, and the
' worker passes its result to the UI thread through m_FileCount.
Imports System.IO
Imports System.ComponentModel
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

#Region "Servisni nalog "

    ''' <summary>
    ''' Appends receipt rows built from a service order. When bSkipHeaderSettings is False it first
    ''' clears the form and fills the company, supplier label, dates and order link from oSN. When
    ''' it is True the current header stays, which is how the reprice button reloads. Rows are only
    ''' ever added here, so a reload must first mark the existing rows deleted.
    ''' </summary>
    Public Sub LoadSN_Articles(ByVal oSN As SER_Nalog, Optional bSkipHeaderSettings As Boolean = False)
        Try
            If bSkipHeaderSettings = False Then
                ClearControls()
                m_DODUMENT.COMPANY_ID = G_Postavke_DB.COMPANY_ID
                lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
                txtDobavljacLabel.Text = oSN.BROJNALOGA
                dtDateDobavljac.Value = Now
                dtDateDocument.Value = Now
                m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID

                lblSN.Text = oSN.BROJNALOGA
                txtDescription.Text = m_DODUMENT.DESCRIPTION
            End If



            'mijenjamo u tablice.. 
            If G_Postavke_DB.SER_HAVE_OPERACIJE And oSN.ART_ID > 0 Then
                ' When the settings enable operations and the order names one article, a single
                ' row is built from that article alone. Otherwise each row of oSN.dtArticals is
                ' considered instead.
                Dim oArt As New FIN_Artical(oSN.ART_ID)
                If oArt.IS_ROBA = True Then

                    Dim oNewRow As DataRow = m_ds_Stavke.Rows.Add
                    oNewRow.Item("ID") = 0
                    oNewRow.Item("QUANTITY_SKL") = oArt.ART_COUNT_ON_SKLADISTE
                    oNewRow.Item("NAZIV") = oArt.NAZIV
                    oNewRow.Item("OPIS") = oArt.OPIS
                    oNewRow.Item("ARTIKAL_ID") = oArt.ArticleID
                    oNewRow.Item("CODE") = oArt.SIFRA
                    oNewRow.Item("KPD") = oArt.ART_SIFRA_KPD

                    ' Quantity comes from the order's ART_COUNT, not from the article's stock.
                    oNewRow.Item("QUANTITY") = oSN.ART_COUNT
                    oNewRow.Item("RABAT") = 0
                    oNewRow.Item("PN") = oArt.POVRATNA_NAKNADA
                    oNewRow.Item("JED_MJERE") = oArt.MJERA
                    oNewRow.Item("PAKIRANJE") = oArt.ART_PAKIRANJE
                    oNewRow.Item("ART_ASK_ADDITIONAL_DATA") = oArt.ART_ASK_ADDITIONAL_DATA
                    oNewRow.Item("ART_ASK_ADDITIONAL_DATA_NUM") = oArt.ART_ASK_ADDITIONAL_DATA_NUM


                    oNewRow.Item("PRICE_JED_PRODAJNI") = oArt.PRICE
                    oNewRow.Item("PRICE_JED_PRODAJNI_MPC") = oArt.MPC

                    ' Unit purchase price is the order's total purchase amount from its issue
                    ' slips spread over the count. For example, 300 over a count of 3 gives 100. A
                    ' count of zero or less gives 0 instead of dividing.
                    If oSN.ART_COUNT > 0 Then
                        oNewRow.Item("PRICE") = oSN.GET_SN_IZDATNICE_IZNOS_NABAVA() / oSN.ART_COUNT
                    Else
                        oNewRow.Item("PRICE") = 0
                    End If
                    ' No discount or dependent costs apply here, so the discounted and total unit
                    ' prices equal PRICE, and TOTAL is that price times the count.
                    oNewRow.Item("PRICE_RABAT") = oNewRow.Item("PRICE")
                    oNewRow.Item("PRICE_ZAV") = 0
                    oNewRow.Item("TOTAL_ZAV") = 0
                    oNewRow.Item("PRICE_TOT") = oNewRow.Item("PRICE")
                    oNewRow.Item("TOTAL") = oNewRow.Item("PRICE_TOT") * oSN.ART_COUNT
                    oNewRow.Item("PAK_PRICE") = oNewRow.Item("PRICE") * oArt.ART_PAKIRANJE

                    ' Markup in percent of sale price over purchase price, e.g. sale 150 over cost
                    ' 100 gives 50. A zero purchase price gives zero markup.
                    If oNewRow.Item("PRICE_TOT") <> 0 Then oNewRow.Item("MARZA") = oNewRow.Item("PRICE_JED_PRODAJNI") / oNewRow.Item("PRICE_TOT") * 100 - 100 Else oNewRow.Item("MARZA") = 0


                    ' The extra description is set to empty text rather than left null.
                    oNewRow.Item("DESCRIPTION_ADDITIONAL") = ""

                    oNewRow.Item("PDV") = oArt.TAX_value
                    oNewRow.Item("PDV_ID") = oArt.TAXES_ID

                    oNewRow.Item("ART_IS_KOMISIJA") = oArt.IS_KOMISIJA

                    oNewRow.Item("PP") = oArt.PP_IZNOS
                    oNewRow.Item("PN") = oArt.POVRATNA_NAKNADA

                    oNewRow.Item("DELETED") = False
                    oNewRow.Item("DELETE") = "BRIŠI"
                End If
            Else
                ' Each article row has its own Try, so a failing article only shows a message and
                ' the loop goes on with the next one.
                For i = 0 To oSN.dtArticals.Rows.Count - 1
                    Try
                        Dim artID As Integer = GetValue(oSN.dtArticals.Rows(i), "SNA_ART_ID")
                        Dim oArt As New FIN_Artical(artID, m_DODUMENT.SKLADISTE_ID)
                        ' Both values belong to the whole order, so they are the same for every
                        ' row of the loop.
                        Dim iznos_nabava As Double = oSN.GET_SN_IZDATNICE_IZNOS_NABAVA()
                        Dim SER_ROBA_VV_Rashodi As Double = oSN.GET_SN_Roba_VV()

                        Dim roba_Count As Double

                        ' roba_Count is read only in the branch where SER_ROBA_VV_Rashodi is zero,
                        ' so it is fetched only in that case.
                        If SER_ROBA_VV_Rashodi = 0 Then roba_Count = oSN.GET_SN_Roba_count()
                        ' Articles that are not goods add no row, though they still went through
                        ' the lookups above.
                        If oArt.IS_ROBA = True Then


                            Dim oNewRow As DataRow = m_ds_Stavke.Rows.Add
                            oNewRow.Item("ID") = 0
                            oNewRow.Item("QUANTITY_SKL") = oArt.ART_COUNT_ON_SKLADISTE
                            oNewRow.Item("NAZIV") = oSN.dtArticals.Rows(i).Item("ART_NAZIV")
                            oNewRow.Item("OPIS") = oSN.dtArticals.Rows(i).Item("SNA_ART_OPIS")
                            oNewRow.Item("ARTIKAL_ID") = oSN.dtArticals.Rows(i).Item("SNA_ART_ID")
                            oNewRow.Item("CODE") = oSN.dtArticals.Rows(i).Item("ART_SIFRA")

                            oNewRow.Item("QUANTITY") = oSN.dtArticals.Rows(i).Item("SNA_COUNT")
                            oNewRow.Item("RABAT") = 0
                            oNewRow.Item("PN") = oArt.POVRATNA_NAKNADA
                            oNewRow.Item("JED_MJERE") = oSN.dtArticals.Rows(i).Item("SNA_MJERA")
                            oNewRow.Item("PAKIRANJE") = oArt.ART_PAKIRANJE
                            oNewRow.Item("ART_ASK_ADDITIONAL_DATA") = oArt.ART_ASK_ADDITIONAL_DATA
                            oNewRow.Item("ART_ASK_ADDITIONAL_DATA_NUM") = oArt.ART_ASK_ADDITIONAL_DATA_NUM


                            ' For a retail warehouse the sale prices come from the article itself.
                            ' Otherwise they come from the price and MPC stored on the
                            ' service-order row.
                            If IsSkladisteMaloprodaja_BySklad_ID(m_DODUMENT.SKLADISTE_ID) Then
                                oNewRow.Item("PRICE_JED_PRODAJNI") = oArt.PRICE
                                oNewRow.Item("PRICE_JED_PRODAJNI_MPC") = oArt.MPC
                            Else
                                oNewRow.Item("PRICE_JED_PRODAJNI") = GetValue(oSN.dtArticals.Rows(i), "SNA_PRICE")
                                oNewRow.Item("PRICE_JED_PRODAJNI_MPC") = GetValue(oSN.dtArticals.Rows(i), "SNA_MPC")
                            End If


                            ' Purchase cost is spread only when the order has a positive purchase
                            ' amount and this row has a positive quantity. Otherwise PRICE and
                            ' TOTAL are zero and markup becomes zero too.
                            If iznos_nabava > 0 And oNewRow.Item("QUANTITY") > 0 Then
                                ' Sale value of the row after its discount percent. For example,
                                ' price 50, count 4 and discount 10 give 50 * 4 * 0.9 = 180.
                                Dim iVrijednost As Double = GetValue(oSN.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oSN.dtArticals.Rows(i), "SNA_COUNT") * (1 - (GetValue(oSN.dtArticals.Rows(i), "SNA_DISCOUNT") / 100))

                                If SER_ROBA_VV_Rashodi = 0 Then
                                    ' With no goods sale value the cost is split evenly per unit
                                    ' over all goods. For example, 600 over 12 units gives PRICE
                                    ' 50, and TOTAL is 50 times this row's count.
                                    oNewRow.Item("PRICE") = (iznos_nabava) / roba_Count
                                    oNewRow.Item("TOTAL") = oNewRow.Item("PRICE") * GetValue(oSN.dtArticals.Rows(i), "SNA_COUNT")
                                Else
                                    ' Otherwise each row takes a share in proportion to its sale
                                    ' value. For example, 600 * 180 / 900 = 120 for TOTAL, and
                                    ' with count 4 PRICE becomes 30.
                                    oNewRow.Item("TOTAL") = iznos_nabava * (iVrijednost / SER_ROBA_VV_Rashodi)
                                    oNewRow.Item("PRICE") = (oNewRow.Item("TOTAL") / GetValue(oSN.dtArticals.Rows(i), "SNA_COUNT"))
                                End If

                            Else
                                oNewRow.Item("PRICE") = 0
                                oNewRow.Item("TOTAL") = 0
                            End If

                            oNewRow.Item("PRICE_RABAT") = oNewRow.Item("PRICE")
                            oNewRow.Item("PRICE_ZAV") = 0
                            oNewRow.Item("TOTAL_ZAV") = 0

                            ' PRICE_TOT equals PRICE because PRICE_ZAV was just set to zero.
                            oNewRow.Item("PRICE_TOT") = oNewRow.Item("PRICE")

                            oNewRow.Item("PAK_PRICE") = oNewRow.Item("PRICE") * oArt.ART_PAKIRANJE

                            If oNewRow.Item("PRICE_TOT") <> 0 Then oNewRow.Item("MARZA") = oNewRow.Item("PRICE_JED_PRODAJNI") / oNewRow.Item("PRICE_TOT") * 100 - 100 Else oNewRow.Item("MARZA") = 0

                            ' The second article description from the order row goes into the
                            ' additional description.
                            oNewRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(oSN.dtArticals.Rows(i), "SNA_ART_OPIS2")

                            oNewRow.Item("PDV") = oArt.TAX_value
                            oNewRow.Item("PDV_ID") = oArt.TAXES_ID

                            oNewRow.Item("ART_IS_KOMISIJA") = oArt.IS_KOMISIJA

                            oNewRow.Item("PP") = oArt.PP_IZNOS
                            oNewRow.Item("PN") = oArt.POVRATNA_NAKNADA

                            oNewRow.Item("DELETED") = False
                            oNewRow.Item("DELETE") = "BRIŠI"
                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If



            ' Document totals are recalculated once, after all rows exist, and then the grid
            ' commits any pending cell edits.
            Recalculate_Document_Data()

            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reprices the items of a receipt linked to a service order. It stops on a closed year (with a
    ''' message), a locked document, a mode other than 2 or missing edit rights; the last three stop
    ''' without a message from this method.
    ''' </summary>
    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If IsDodumentLocked(m_DODUMENT) Then Exit Sub

            If m_mode <> 2 Then Exit Sub
            If CanEdit_RM_Document(m_DODUMENT, True) = False Then Exit Sub
            If m_DODUMENT.SERVISNI_NALOG_ID > 0 Then
                Dim oSN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)

                ' Every current row is marked DELETED so that on save the freshly priced rows
                ' replace it. The reload skips the header, so the number, dates and description
                ' stay.
                For i = 0 To m_ds_Stavke.Rows.Count - 1
                    m_ds_Stavke.Rows(i).Item("DELETED") = True
                Next
                LoadSN_Articles(oSN, True)
                ' Saves at once through the save button's handler, passing no sender or event
                ' arguments.
                btnSave_Click(Nothing, Nothing)
            End If
            ' RefreshData runs even when no service order is linked.
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens a new issue-slip form filled with this document's warehouse and items. With the
    ''' service licence registered it asks whether to link a work order. The chosen ID and name are
    ''' copied only when the picker closed with OK and has an active row.
    ''' </summary>
    Private Sub btnIzdatnica_Click(sender As Object, e As EventArgs) Handles btnIzdatnica.Click
        Try
            Dim frm As New frm_RM_IZDATNICA_ORIG
            frm.SetMode(E_Base_Document_Mode.nov)

            If G_LicenceStruct.IS_Servis_Registered = True Then
                If MessageBox.Show("Želite li izdatnicu vezati za radni nalog?", "Upit", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim bsFilter As New BASE_FILTER
                    Dim frm_SER As New frm_SER_ServisniNalogList_Administration_AUTO(bsFilter, True, 0, False)
                    If frm_SER.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If Not frm_SER.grdItems.ActiveRow Is Nothing Then
                            frm.m_DODUMENT.SERVISNI_NALOG_ID = frm_SER.CHOSED_ID
                            frm.lblSN.Text = frm_SER.CHOSED_NAME
                        End If
                    End If
                    ' The picker is disposed whether or not a work order was chosen.
                    frm_SER.Dispose()
                End If
            End If

            ' The issue slip takes this document's warehouse, so the copied items are issued from
            ' the same store.
            frm.m_DODUMENT.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID
            frm.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME

            frm.LoadArticalsFromOtherRM_Document(m_DODUMENT.dtStavke)
            LoadToMatchTable(_dt)

            ' The dialog is modal, so the form is disposed only after the user closes it.
            frm.ShowDialog()

            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The export returns empty text on success, which sets ISChanged. Any other text is shown to
    ''' the user as information.
    ''' </summary>
    Private Sub btnIzvozSwing_Click(sender As Object, e As EventArgs) Handles btnIzvozSwing.Click
        Try
            Dim sMessage As String = SWING_EXPORT_ROBNI_DOCUMENT(m_DODUMENT.DOC_ZAGLAVLJE_ID)

            If sMessage = "" Then
                ISChanged = True
            Else
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#Region "Dokumenti"

    ''' <summary>
    ''' Without a configured root folder only a message is shown. Otherwise the list of files in
    ''' this document's folder opens, and the files are counted again after it closes.
    ''' </summary>
    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            If G_RM_POSTAVKE.SP_DOCUMENT_PATH <> "" Then
                Dim sPath As String = GetDocumentPath()
                If sPath <> "" Then
                    Dim frm_DOC As New frm_Base_DocumentLista(sPath, True)
                    frm_DOC.ShowDialog()
                    frm_DOC.Dispose()
                    CheckFiles()
                End If
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' The caption text goes through SetControlStatic with the key BASE_ERROR.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the trimmed root, a backslash if needed and the document header ID. For example,
    ''' root R and ID 42 give R\42, and the subfolder is created when missing. Empty text means the
    ''' root is blank or not reachable, or the folder could not be created (iCodeID -1).
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim s_PATH_Ishodiste As String = ""
        Try
            If G_RM_POSTAVKE.SP_DOCUMENT_PATH.Trim <> "" Then
                s_PATH_Ishodiste = G_RM_POSTAVKE.SP_DOCUMENT_PATH.Trim
                'Is accesible
                If DirectoryExists(G_RM_POSTAVKE.SP_DOCUMENT_PATH.Trim) = False Then
                    Return ""
                End If

                If G_RM_POSTAVKE.SP_DOCUMENT_PATH.Trim.EndsWith("\") = False Then
                    s_PATH_Ishodiste = s_PATH_Ishodiste & "\"
                End If

                s_PATH_Ishodiste = s_PATH_Ishodiste & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

                If DirectoryExists(s_PATH_Ishodiste) = False Then
                    Dim oResult As ResultStruct = CreateDirectory(s_PATH_Ishodiste)
                    If oResult.iCodeID = -1 Then
                        Return ""
                    End If
                End If

                Return s_PATH_Ishodiste
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Reached after an exception or when the root is blank. It returns the path built so far,
        ' which is empty for a blank root.
        Return s_PATH_Ishodiste
    End Function

    ''' <summary>
    ''' Each call assigns a new worker to bwFileCount. Because the field's events are wired through
    ''' Handles, the DoWork and completion handlers follow the new instance.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            bwFileCount = New BackgroundWorker
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. It loads the settings if they are not there yet and counts every
    ''' file in the document folder and all its subfolders. If the folder is missing, or an error is
    ''' swallowed, m_FileCount keeps its earlier value.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileCount.DoWork
        Try

            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()


            If G_RM_POSTAVKE.SP_DOCUMENT_PATH <> "" Then

                Dim doc_path As String = G_RM_POSTAVKE.SP_DOCUMENT_PATH & "/" & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString
                If Directory.Exists(doc_path) Then
                    m_FileCount = (From file In Directory.GetFiles(doc_path, "*", SearchOption.AllDirectories) Select file).Count
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs back on the UI thread. A positive count gives a green image and the count in the button
    ''' text; zero gives a red image and the plain label.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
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
#End Region

    ''' <summary>
    ''' New rows in the dependent-costs grid start with PART_OF_BILL set to 1 unless a value is
    ''' already there.
    ''' </summary>
    Private Sub grdZavisni_InitializeTemplateAddRow(sender As Object, e As InitializeTemplateAddRowEventArgs) Handles grdZavisni.InitializeTemplateAddRow
        Try
            If e.TemplateAddRow.Cells("PART_OF_BILL").Value Is Nothing Then
                e.TemplateAddRow.Cells("PART_OF_BILL").Value = 1
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwFileSave_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileSave.DoWork

    End Sub

    ''' <summary>
    ''' Loads the earlier purchase prices for the items of this receipt and shows them in a modal
    ''' item-grid dialog.
    ''' </summary>
    Private Sub btnOldNC_Click(sender As Object, e As EventArgs) Handles btnOldNC.Click
        Try
            Dim dt As DataTable
            Dim oArtDal As New DAL_DB_SKLADISTA(G_ConString)
            dt = oArtDal.RM_IZV_PRIMKA_OLD_NC_PRICES(m_DODUMENT.DOC_ZAGLAVLJE_ID)
            Dim frm As New frm_ITEM_GRID(E_IG.RM_IZD_NC, dt, True, False, Nothing, False, False, False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds six analysis columns to the item grid the first time; only the first column's existence
    ''' is checked. Headers are set again on every click, so the dates in them follow the current
    ''' day.
    ''' </summary>
    Private Sub btnAnalotikaOtkupa_Click(sender As Object, e As EventArgs) Handles btnAnalotikaOtkupa.Click
        Try
#Region "Columns"
            If Not grdStavke.DisplayLayout.Bands(0).Columns.Exists("EX_SALE_TOTAL") Then
                grdStavke.DisplayLayout.Bands(0).Columns.Add("EX_SALE_TOTAL")
                grdStavke.DisplayLayout.Bands(0).Columns.Add("EX_SALE_TO_DATE")
                grdStavke.DisplayLayout.Bands(0).Columns.Add("SALE_NOW_TOTAL")
                grdStavke.DisplayLayout.Bands(0).Columns.Add("WARHOUSE_AMOUNT")
                grdStavke.DisplayLayout.Bands(0).Columns.Add("TO_BUY")
                grdStavke.DisplayLayout.Bands(0).Columns.Add("ART_COMENT")
            End If

            GridSettingsColumns(grdStavke, "EX_SALE_TOTAL", "Prodaja " & vbNewLine & (Now.Year - 1).ToString, 80, 30, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "EX_SALE_TO_DATE", "Prodaja do" & vbNewLine & DateToString(Now.AddYears(-1), False), 80, 31, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "SALE_NOW_TOTAL", "Prodaja do" & vbNewLine & DateToString(Now, False), 80, 32, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "WARHOUSE_AMOUNT", "Stanje" & vbNewLine & "na skladištu", 80, 33, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, True)
            GridSettingsColumns(grdStavke, "TO_BUY", "OTKUPITI", 80, 34, Infragistics.Win.HAlign.Center, Nothing, False, True, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "ART_COMENT", "Komentar", 80, 35, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, True, False, False)

#End Region

            Dim bFilter As New BASE_FILTER
            bFilter.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID

            ' Last year's sales are read through the last-year connection string, and this year's
            ' sales through the local connection.
            Dim c_DAL_last_year As New DAL_DB_SKL_DOC(G_Postavke_DB.FIN_LAST_YEAR_CON_STR)
            Dim c_DAL As New DAL_DB_SKL_DOC(G_Postavke_LOCAL.ConnectionString)
            For i = 0 To grdStavke.Rows.Count - 1
                bFilter.ARTIKL_ID = GetValue(grdStavke.Rows(i), "ARTIKAL_ID")
                bFilter.DateTo = Now.AddYears(-1).Date
                ' Only the first row of each result is read, for the full-year total and the total
                ' up to the same date one year back.
                Dim dt As DataTable = c_DAL_last_year.FIN_PRODAJA_TOTAL(bFilter)

                Dim EX_SALE_TOTAL As Double = GetValue(dt.Rows(0), "COUNT_TOTAL")
                Dim EX_SALE_TO_DATE As Double = GetValue(dt.Rows(0), "COUNT_TO")

                grdStavke.Rows(i).Cells("EX_SALE_TOTAL").Value = EX_SALE_TOTAL
                grdStavke.Rows(i).Cells("EX_SALE_TO_DATE").Value = EX_SALE_TO_DATE
                Dim FIN_A As New FIN_Artical(bFilter.ARTIKL_ID, bFilter.SKLADISTE_ID)
                grdStavke.Rows(i).Cells("WARHOUSE_AMOUNT").Value = FIN_A.ART_COUNT_ON_SKLADISTE

                bFilter.DateTo = Now
                dt = c_DAL.FIN_PRODAJA_TOTAL(bFilter)
                Dim SALE_NOW_TOTAL As Double = GetValue(dt.Rows(0), "COUNT_TO")
                grdStavke.Rows(i).Cells("SALE_NOW_TOTAL").Value = SALE_NOW_TOTAL

                grdStavke.Rows(i).Cells("ART_COMENT").Value = FIN_A.ART_DESC

                ' Amount to buy is last year's total sales minus sales so far this year minus
                ' current stock. For example, 100 - 30 - 50 = 20 is shown green, and a negative
                ' result is shown red.
                Dim TO_BUY = EX_SALE_TOTAL - SALE_NOW_TOTAL - FIN_A.ART_COUNT_ON_SKLADISTE
                grdStavke.Rows(i).Cells("TO_BUY").Value = TO_BUY
                If TO_BUY < 0 Then
                    grdStavke.Rows(i).Cells("TO_BUY").Appearance.BackColor = Color.PaleVioletRed
                Else
                    grdStavke.Rows(i).Cells("TO_BUY").Appearance.BackColor = Color.PaleGreen
                End If

            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

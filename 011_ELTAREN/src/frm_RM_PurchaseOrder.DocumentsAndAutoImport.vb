' Runs the document, mail, print, auto-import and export actions of the order form, all working on
' the order held in m_SellerOrder. Attached files live in a folder named after the order ID under
' the configured document root. A background worker counts those files, and its completion handler
' sets the Documents button's image and caption; each completed save and each closing of the
' document list start that count again. Mail and preview actions render the order report through
' frm_Report and start a save in a second background worker, and mail actions then attach the
' exported PDF to a mail popup. Auto import turns rows from one of three sources into quantities
' passed to AddArticle.
Imports DRATATO
Imports Microsoft.Reporting.WinForms
Imports DRATATO.BASE_MAPI
Imports Infragistics
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False

    Private m_FORM_LOADED As Boolean = False
    Private ART_LIST_SHOW_FIRST As Boolean = True

    ''' <summary>
    ''' The shared G_RM_POSTAVKE settings are loaded only when no earlier form has loaded them. They
    ''' must exist before the grid raises InitializeRow, because grdStavke_InitializeRow reads them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        If G_RM_POSTAVKE Is Nothing Then
            Load_Postavke_RM()
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Opens the work order linked through WO_ID.
    ''' </summary>
    Private Sub lblWO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWO.Click
        ShowWorkOrderDetail(m_SellerOrder.WO_ID)
    End Sub
    ''' <summary>
    ''' Needs the production licence. It either opens the work order already linked to this order or
    ''' creates one from the order's articles.
    ''' </summary>
    Private Sub btnWO_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Not G_LicenceStruct.IS_Proizvodnja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A WO_ID above zero means a work order exists, so no second one is created; the user
            ' may only open the existing one.
            If m_SellerOrder.WO_ID > 0 Then
                If MessageBox.Show("Već je kreiran radni nalog!" & vbNewLine & "Želite li otvoriti detalje radnog naloga?", "Upit", _
                  MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowWorkOrderDetail(m_SellerOrder.WO_ID)
                End If
                Exit Sub
            End If
            ' The new work order form is filled from m_SellerOrder before it is shown modally, so
            ' it starts with this order's articles.
            Dim frmWO As New frm_WO_WorkOrder2
            frmWO.LoadSellerOrderArticles(m_SellerOrder)
            frmWO.ShowDialog()
            ' The order is reloaded only when the work order form reports a change, which avoids a
            ' needless refresh after a cancel.
            If frmWO.ISChanged Then
                RefreshData()
            End If
            frmWO.Dispose()
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message())
        End Try
    End Sub

    Private Sub btnDokumenti_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Starts a background count of the order's attached files. The result reaches the Documents
    ''' button through bwFileCount_RunWorkerCompleted.
    ''' </summary>
    Sub CheckFiles()
        Try
            ' A fresh worker is created on each call because RunWorkerAsync on a worker that is
            ' still busy throws. Assigning to the WithEvents field moves the DoWork and
            ' RunWorkerCompleted handlers to the new instance.
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Written by the background DoWork and read on the UI thread in the completion handler, which
    ''' runs only after DoWork has finished.
    ''' </summary>
    Private m_FileCount As Integer = 0
    ''' <summary>
    ''' Runs on a thread-pool thread, so it only stores the count and touches no controls.
    ''' </summary>
    Private Sub bwFileCount_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try


            ' With no document root configured, nothing is counted.
            If G_Postavke_DB.FIN_SO_DOC_PATH.Trim = "" Then
            Else
                ' Example: with root D:\Docs and order ID 42, the folder is D:\Docs/42; Windows
                ' accepts the mixed separators.
                Dim DOC_PATH = G_Postavke_DB.FIN_SO_DOC_PATH & "/" & m_SellerOrder.ID.ToString
                If System.IO.Directory.Exists(DOC_PATH) Then
                    ' Files in subfolders of the order folder are counted too.
                    m_FileCount = System.IO.Directory.GetFiles(DOC_PATH, "*", System.IO.SearchOption.AllDirectories).Count
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renders the order report, exports it to the temp folder as a PDF and opens a mail popup with
    ''' that file attached and the order's mail address as recipient.
    ''' </summary>
    Private Sub btnSendMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendMailOrder.Click
        Try


            Dim RP As New LocalReport
            Dim FRP As New frm_Report
            ' False selects the order variant of the report; btnSendMailQuery passes True for the
            ' query variant, and the same flag goes to Get_EMAIL_SUBJECT.
            If FRP.FIN_ISPIS_ProdajniNalog(RP, m_SellerOrder, False) Then
                Dim TempPath = IO.Path.GetTempPath

                ' The save worker is started without an argument and runs while the PDF is
                ' exported. Its completion handler then recounts the order's files.
                bwFileSave = New System.ComponentModel.BackgroundWorker

                bwFileSave.RunWorkerAsync()


                Dim PRINTER As New DRATATO.BASE_PrintReport()
                PRINTER.PrintReport(RP, 0, TempPath, "")
                ' The attachment path is built from the temp folder, the report's DisplayName and
                ' .PDF, so it has to match the name under which PrintReport writes the file.
                TempPath = TempPath & CType(RP, LocalReport).DisplayName & ".PDF"
                ' Example: C:\Temp\Order.PDF becomes C:\\Temp\\Order.PDF before it is handed to
                ' AddAttachment.
                TempPath = TempPath.Replace("\", "\\")
                Dim bm As New DRATATO.BASE_MAPI
                bm.AddAttachment(TempPath)
                bm.AddRecipientTo(m_SellerOrder.GetMail)
                bm.SendMailPopup(m_SellerOrder.Get_EMAIL_SUBJECT(False), m_SellerOrder.Get_EMAIL_Message)
            End If
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Offers three import sources in a chooser. Each source turns its rows into article quantities
    ''' added to the order through AddArticle.
    ''' </summary>
    Private Sub btnAutoImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoImport.Click
        Try
            ' In mode 2, auto import does nothing.
            If m_mode = 2 Then Exit Sub
            Dim FCHOSER As New frm_BASE_ChoseFORM(True)
            FCHOSER.ADD_OPTION(1, "Uvoz artikala na osnovi stanja skladišta", 0)
            FCHOSER.ADD_OPTION(2, "Uvoz artikala planiranih u operacijama radnih naloga", 0)
            FCHOSER.ADD_OPTION(3, "Uvoz artikala iz izvješaja prodanih artikala", 0)
            ' Choosing option 100, or closing the chooser, matches no branch below and only
            ' disposes the chooser.
            FCHOSER.ADD_OPTION(100, "Odustani", 0)
            If FCHOSER.ShowDialog() = DialogResult.OK Then
                If FCHOSER.OptionChosed = 1 Then
                    ' Stock-based import needs warehouse administration rights. The chooser is
                    ' disposed here because Exit Sub skips the Dispose at the end.
                    If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE() Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        FCHOSER.Dispose()
                        Exit Sub
                    End If
                    Dim F = New BASE_FILTER()
                    ' The stock report is filtered to this order's supplier and to stock up to the
                    ' end of today.
                    F.DateFrom = DateToMaxHour(Now)
                    F.CompanyID_DOBAVLJAC = m_SellerOrder.COMPANY_ID
                    F.CompanyName_DOBAVLJAC = m_SellerOrder.COMPANY_NAME
                    Dim FSK As New frm_RM_IZV_SkladisteNoNabPrice(F, True, True, True, True)
                    If FSK.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim I As Integer
                        ' Each row has its own Try, so a row whose values fail to convert is
                        ' skipped and the rest are still imported.
                        For I = 0 To FSK.CHOSED_ROWS.Count - 1
                            Try
                                Dim ART_ID = CInt(GetValue(FSK.CHOSED_ROWS.Item(I), "ART_ID"))
                                Dim STANJE = CDbl(GetValue(FSK.CHOSED_ROWS.Item(I), "STANJE"))
                                Dim ART_KOL_OPTIMAL = CDbl(GetValue(FSK.CHOSED_ROWS.Item(I), "ART_KOL_OPTIMAL"))
                                ' The quantity is the shortfall against the optimal stock.
                                ' Example: stock 3 and optimum 10 add 7, while stock 12 and
                                ' optimum 10 add the article with quantity 0.
                                If STANJE >= ART_KOL_OPTIMAL Then
                                    AddArticle(ART_ID, Math.Abs(0))
                                Else
                                    AddArticle(ART_ID, Math.Abs(ART_KOL_OPTIMAL - STANJE))
                                End If

                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    FSK.Dispose()
                ElseIf FCHOSER.OptionChosed = 2 Then
                    Dim BF As New BASE_FILTER
                    BF.CompanyID_DOBAVLJAC = m_SellerOrder.COMPANY_ID
                    BF.CompanyName_DOBAVLJAC = m_SellerOrder.COMPANY_NAME
                    Dim DAL As New DAL_DB_SERVIS(G_ConString)
                    ' Articles planned in work order operations are read from the database for
                    ' this order's supplier; no dialog is shown.
                    Dim DT = DAL.SER_ArtikliToOrderFromOperacije(BF)
                    Dim I As Integer
                    For I = 0 To DT.Rows.Count - 1
                        Try
                            Dim ART_ID = CDbl(GetValue(DT.Rows(I), "ART_ID"))
                            Dim COUNT_TOTAL = CDbl(GetValue(DT.Rows(I), "COUNT_TOTAL"))
                            Dim COUNT_NARUCENO = CDbl(GetValue(DT.Rows(I), "COUNT_NARUCENO"))
                            Dim NALOG_IZDANO = CDbl(GetValue(DT.Rows(I), "NALOG_IZDANO"))
                            Dim COUNT_STANJE_ALL_SKLADISTA = CDbl(GetValue(DT.Rows(I), "COUNT_STANJE_ALL_SKLADISTA"))
                            ' Example: total 50, stock across all warehouses 20, already ordered
                            ' 10 and issued on orders 5 gives 15 to order. A result of zero or
                            ' less skips the article.
                            Dim NARUCIT = COUNT_TOTAL - COUNT_STANJE_ALL_SKLADISTA - COUNT_NARUCENO - NALOG_IZDANO
                            If NARUCIT > 0 Then
                                AddArticle(CInt(ART_ID), NARUCIT)
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                ElseIf FCHOSER.OptionChosed = 3 Then
                    ' Sales-based import needs the right to view recap reports.
                    If Not G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS() Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        FCHOSER.Dispose()
                        Exit Sub
                    End If
                    Dim F = New BASE_FILTER()
                    ' The sales report is limited to the current business premises and to today,
                    ' from its first to its last hour.
                    F.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_MP.ID)
                    F.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                    F.DateFrom = DateToMinHour(Now)
                    F.DateTo = DateToMaxHour(Now)
                    Dim FSK As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(F, True, True)
                    If FSK.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim I As Integer
                        For I = 0 To FSK.CHOSED_ROWS.Count - 1
                            Try
                                Dim ART_ID = CInt(GetValue(FSK.CHOSED_ROWS.Item(I), "ART_ID"))
                                Dim KOLICINA = CDbl(GetValue(FSK.CHOSED_ROWS.Item(I), "KOLICINA"))
                                Dim ART_KOL_OPTIMAL = CDbl(GetValue(FSK.CHOSED_ROWS.Item(I), "ART_KOL_OPTIMAL"))
                                ' Only rows with a positive sold quantity are added, each with
                                ' that quantity.
                                If KOLICINA > 0 Then
                                    AddArticle(ART_ID, Math.Abs(KOLICINA))
                                End If
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    FSK.Dispose()

                End If
            End If
            ' Disposes the chooser on every path that does not exit early.
            FCHOSER.Dispose()
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message())
        End Try

    End Sub


    Private Sub lblSN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSN.Click
        ShowServisniNalogDetail(m_SellerOrder.SN_ID)
    End Sub

    ''' <summary>
    ''' Opens the per-order document folder, or, if no root is configured, offers the finance
    ''' administration form so it can be set.
    ''' </summary>
    Private Sub btnDokumenti_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDokumenti.Click
        Try
            If G_Postavke_DB.FIN_SO_DOC_PATH.Trim = "" Then
                If MessageBox.Show("Nije postavljena staza za spremanje dokumenata prodajnih naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim FACF As New ELTAREN.frm_ADMIN_SYSTEM_FINANCE_orig
                    FACF.RefreshData()
                    FACF.ShowDialog()
                    FACF.Dispose()
                End If
            Else
                ' The order folder is created only under an existing root. CreateDirectory does
                ' nothing if the folder already exists.
                If System.IO.Directory.Exists(G_Postavke_DB.FIN_SO_DOC_PATH) Then
                    Dim DOC_PATH = G_Postavke_DB.FIN_SO_DOC_PATH & "/" & m_SellerOrder.ID.ToString
                    System.IO.Directory.CreateDirectory(DOC_PATH)
                    Dim FACF As New DRATATO.frm_Base_DocumentLista(DOC_PATH, True, True)
                    FACF.ShowDialog()
                    FACF.Dispose()
                    ' Recounts after the document list closes, since the user may have added or
                    ' removed files.
                    CheckFiles()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Runs on the UI thread once counting is done. A green image and a count in the caption mean
    ''' files exist; otherwise the image is red.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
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
    ''' In mode 2, it shows the query report in a modal preview and then saves it in the background.
    ''' </summary>
    Private Sub btnPrintPreviewQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPreviewQuery.Click
        Try
            If m_mode = 2 Then
                ' The previous preview's form is released here unless its save still runs; then
                ' the save's completion releases it.
                If m_frmRep IsNot Nothing AndAlso Not bwFileSave.IsBusy Then m_frmRep.Dispose()
                m_frmRep = New frm_Report
                ' True selects the query variant of the report, matching btnSendMailQuery.
                If m_frmRep.FIN_ISPIS_ProdajniNalog(m_frmRep.rptViewer.LocalReport, m_SellerOrder, True) Then
                    m_frmRep.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    ' The preview form is passed as the worker argument. The completion handler
                    ' can then tell this save's form apart from a newer m_frmRep.
                    bwFileSave.RunWorkerAsync(m_frmRep)
                Else
                    m_frmRep.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message())
        End Try

    End Sub

    ''' <summary>
    ''' Needs the service licence. It lets the user pick a service order for this order's company
    ''' and links it through SN_ID.
    ''' </summary>
    Private Sub btnSNList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSNList.Click
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim F = New BASE_FILTER
            F.KorisnikID = 0
            F.Korisnik = ""
            ' The list is filtered by payment index 1 and by the order's company.
            F.IS_PLACANJE = True
            F.PLACANJE_INDEX = 1
            F.CompanyID = m_SellerOrder.COMPANY_ID
            F.CompanyName = m_SellerOrder.COMPANY_NAME
            ' Branch order decides the list form. Index 0 always gets the BASE list, even when
            ' SER_HAVE_OPERACIJE is set. Index 2 with SER_HAVE_OPERACIJE set reaches the AUTO
            ' branch before its own empty one.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim SNFORM As New frm_SER_ServisniNalogList_Administration_BASE(F, True, False)
                If SNFORM.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The choice is applied only when the grid has an active row, so an OK without
                    ' a selection leaves SN_ID unchanged.
                    If Not SNFORM.grdItems.ActiveRow Is Nothing Then
                        m_SellerOrder.SN_ID = SNFORM.CHOSED_ID
                        lblSN.Text = SNFORM.CHOSED_NAME
                    End If
                End If
                SNFORM.Dispose()
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim SNFORM As New frm_SER_ServisniNalogList_Administration_AUTO(F, True, 0, False)
                If SNFORM.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not SNFORM.grdItems.ActiveRow Is Nothing Then
                        m_SellerOrder.SN_ID = SNFORM.CHOSED_ID
                        lblSN.Text = SNFORM.CHOSED_NAME
                    End If
                End If
                SNFORM.Dispose()
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnSendMail_Click, but the report and the mail subject use the query variant.
    ''' </summary>
    Private Sub btnSendMailQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendMailQuery.Click
        Try


            Dim RP As New LocalReport
            Dim FRP As New frm_Report
            If FRP.FIN_ISPIS_ProdajniNalog(RP, m_SellerOrder, True) Then
                Dim TempPath = IO.Path.GetTempPath

                bwFileSave = New System.ComponentModel.BackgroundWorker

                bwFileSave.RunWorkerAsync()


                Dim PRINTER As New DRATATO.BASE_PrintReport()
                PRINTER.PrintReport(RP, 0, TempPath, "")
                TempPath = TempPath & CType(RP, LocalReport).DisplayName & ".PDF"
                TempPath = TempPath.Replace("\", "\\")
                Dim bm As New DRATATO.BASE_MAPI
                bm.AddAttachment(TempPath)
                bm.AddRecipientTo(m_SellerOrder.GetMail)
                bm.SendMailPopup(m_SellerOrder.Get_EMAIL_SUBJECT(True), m_SellerOrder.Get_EMAIL_Message)
            End If
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message())
        End Try
    End Sub

    Private Sub bwFileSave_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileSave.RunWorkerCompleted
        ' A print preview's form is released once its save is over, if a newer preview has
        ' replaced it; the latest stays for the mail buttons, which save m_frmRep.
        If TypeOf e.Result Is frm_Report AndAlso e.Result IsNot m_frmRep Then CType(e.Result, frm_Report).Dispose()
        ' Each finished save triggers a recount, so the Documents button reflects any file the
        ' save added.
        CheckFiles()
    End Sub

    ''' <summary>
    ''' Exports the item grid to an .xls workbook with a title row, then offers to open the file.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Users without export rights get no message; the click simply does nothing.
            If Not G_Korisnik_Logged.CanExportToExcell Then
                Exit Sub
            End If
            Dim CH_FILE = New System.Windows.Forms.SaveFileDialog()
            With CH_FILE
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim FILE_NAME As String
            If CH_FILE.ShowDialog() = DialogResult.OK Then
                FILE_NAME = CH_FILE.FileName()
            Else
                Exit Sub
            End If
            ' Create a new workbook.
            Dim workbook As New Infragistics.Documents.Excel.Workbook()

            ' Add a new worksheet to the workbook.
            Dim worksheet As Infragistics.Documents.Excel.Worksheet = workbook.Worksheets.Add("Stavke")
            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = "NK: " & m_SellerOrder.SO_LABELA
            ' Grid export starts at row 1, column 0, so the title written to row 0 is kept.
            UltraGridExcelExporter1.Export(grdStavke, worksheet, 1, 0)

            workbook.Save(FILE_NAME)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & FILE_NAME & vbNewLine & "Želite li otvoriti dokument?", "Info", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim PR As New Process
                ' The file itself is started as the process, so the shell opens it with the
                ' application associated with .xls files.
                PR.StartInfo.Arguments = Chr(34) & FILE_NAME & Chr(34) & " /e"
                PR.StartInfo.FileName = FILE_NAME
                PR.Start()
            End If
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub grdStavke_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdStavke.InitializeRow
        Try
            If G_RM_POSTAVKE.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA Then

            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub m_FRM_LIST_ARTICALS_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FRM_LIST_ARTICALS.ClientSizeChanged

    End Sub

    Private Sub m_FRM_LIST_ARTICALS_BackgroundImageLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FRM_LIST_ARTICALS.BackgroundImageLayoutChanged

    End Sub
End Class

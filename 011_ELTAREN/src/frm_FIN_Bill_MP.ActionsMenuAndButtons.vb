' Runs the bill form's action menu and its buttons: a pop-up chooser of numbered actions, report
' previews and prints, lookup dialogs that fill text boxes, a grid export to an Excel workbook,
' and grid viewers for the bill's transactions and advances. Most handlers read m_Bill and reuse
' the form-level m_frmRep as the report window, and many act only when m_mode equals 2. Report
' actions first ask a frm_Report method to fill a LocalReport and only show, print or save it when
' that call returns True. Several then assign a fresh BackgroundWorker to bwFileSave and start it
' once the report has been shown or printed. Every handler wraps its body in Try/Catch, so no
' exception escapes the click event; two of them ignore the error silently.
Imports Newtonsoft.Json
Imports DRATATO
Imports DRATATO.frm_BASE_EDIT
Imports System.ComponentModel
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinComboDropDownButton
Imports DRATATO.GL_MDI_SHADOW
Imports System.Drawing

Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a chooser of options keyed by numeric ids, shows it modally, then runs the branch
    ''' that matches OptionChosed. The ids are not sequential and several options are added only
    ''' under conditions. A template picked from the list is reported through Option_Predlozak_ID
    ''' and handled in the last branch.
    ''' </summary>
    Private Sub btnAkcije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAkcije.Click
        Try

            Dim l_frm As New frm_BASE_ChoseFORM(True)
            l_frm.StartPosition = FormStartPosition.Manual
            ' Puts the chooser's right edge at the mouse pointer and its top at the pointer's
            ' height. For example, a cursor at X=900 with a 300-pixel-wide chooser gives
            ' Location.X=600.
            l_frm.Location = New Point(Cursor.Position.X - l_frm.Width, Cursor.Position.Y)
            l_frm.ADD_OPTION(1, "Dupliciraj račun", 0)
            l_frm.ADD_OPTION(2, "R-Otpremnica - bez cijena", 0)

            l_frm.ADD_OPTION(4, "Slanje obavjesti o slanju na SMS", 0)

            l_frm.ADD_OPTION(8, "Jamčevni list", 0)

            ' The return form is offered only for a bill whose BILLL_ID_STORNED is positive.
            If m_Bill.BILLL_ID_STORNED > 0 Then
                l_frm.ADD_OPTION(3, "Obrazac - POVRAT", 0)
            End If

            l_frm.ADD_OPTION(5, "Spremenje dokumenta u predefiniranu mapu te otvaranje istog", 0)

            If G_Postavke_DB.FIN_HAVE_NAPOJNICE Then

                l_frm.ADD_OPTION(6, "NAPOJNICA - DODAJ", 0)

            End If

            If G_Postavke_DB.SET_FIN_KUPON_POS Then
                l_frm.ADD_OPTION(7, "ISPIS KUPONA ZA POLAZAK", 0)
            End If

            ' Options 17 and 18 require all of the following: a document date on or after
            ' G_DATE_FISKAL2, a company, fiscal payment sign "T", e-invoicing enabled, an empty
            ' BL_FISK2_ID, and BS_ID other than 10, 11 and 16. The branches for 17 and 18 test the
            ' same condition again before acting.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And (m_Bill.BS_ID <> 10) And (m_Bill.BS_ID <> 11) And (m_Bill.BS_ID <> 16) And m_Bill.BL_FISK2_ID = "" Then

                ' Option 18 also needs e-invoice type 5 in the local settings and no
                ' BL_FISK2_ID_POREZNA_EVID_DOC recorded yet.
                If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then

                    l_frm.ADD_OPTION(18, "FISKALIZACIJA 2 - eIzvještavanje zahtjev za račun za kojeg nije moguće izdati eRačuna (npr. primatelj se ne nalazi u adresaru subjekata)", 0)
                End If

                ' Option 17 keeps one id but changes its label with the flag: 0 offers marking the
                ' bill, 1 offers removing the mark, and any other value leaves option 17 out.
                If m_Bill.BL_FISK2_IS_EXEPTION = 0 Then
                    l_frm.ADD_OPTION(17, "FISKALIZACIJA 2 - Označivanje računa kao izuzeće za slanje eRačuna", 0)
                ElseIf m_Bill.BL_FISK2_IS_EXEPTION = 1 Then
                    l_frm.ADD_OPTION(17, "FISKALIZACIJA 2 - Poništavanje oznake računa kao izuzeće za slanje eRačuna", 0)
                End If

            End If
            l_frm.ADD_OPTION(99, "Odustani", 0)
            l_frm.LoadPredlosci_DB(5)

            ' Closing the chooser with any result other than OK runs no action. No branch tests id
            ' 99.
            If l_frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                If l_frm.OptionChosed = 1 Then
                    Try
                        ' Reuses the copy button's handler with Nothing arguments; the inner Try
                        ' reports its errors here, so they do not reach the outer catch.
                        btnCoppy_Click(Nothing, Nothing)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf l_frm.OptionChosed = 2 Then

                    ' The delivery note without prices is produced only in mode 2; in other modes
                    ' this choice does nothing.
                    If m_mode = 2 Then
                        Try
                            btnOtpremnicaBezCijena_Click(Nothing, Nothing)
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try

                    End If
                ElseIf l_frm.OptionChosed = 3 Then

                    If m_mode = 2 Then
                        Try
                            ' Return leaves the whole click handler, so a user without
                            ' bill-administration rights gets only the message.
                            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return
                            End If
                            If m_mode = 2 Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_ISPIS_Obrazac_POVRAT(m_frmRep.rptViewer.LocalReport, m_Bill) = True Then
                                    m_frmRep.ShowDialog()

                                    ' The worker is created and started only after the user closes
                                    ' the preview, because ShowDialog blocks until then.
                                    bwFileSave = New BackgroundWorker
                                    bwFileSave.RunWorkerAsync()
                                End If

                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try

                    End If

                ElseIf l_frm.OptionChosed = 4 Then
                    If m_mode = 2 Then
                        ' When SMS is active, SEND_SMS is evaluated and the confirmation appears
                        ' only if it returns True; a False result shows nothing.
                        If G_Postavke_DB.SET_SMS_ACTIVATED Then
                            If m_Bill.SEND_SMS Then
                                MessageBox.Show(SetControlStatic("SMS je dodan u listu za slanje!", "SMS_SEND", False) & vbCrLf & "", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            MessageBox.Show("Nedostupna opcija!" & vbCrLf & "", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                ElseIf l_frm.OptionChosed = 5 Then

                    Try
                        ' Nothing happens when FIN_BILL_PATH is blank or whitespace. The Finally
                        ' disposes both the printer helper and m_frmRep even when filling the
                        ' report fails, so m_frmRep refers to a disposed form afterwards.
                        If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then
                            Dim l_prnRp As New BASE_PrintReport
                            m_frmRep = New frm_Report
                            Try
                                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) = True Then
                                    l_prnRp.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, True)
                                End If
                            Finally
                                l_prnRp.Dispose()

                                m_frmRep.Dispose()
                            End Try

                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf l_frm.OptionChosed = 6 Then

                    Try
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf l_frm.OptionChosed = 7 Then

                    Dim lFrmPos As frm_PUBLIC_print_POS

                    Try
                        ' Unlike most options, the coupon print has no m_mode check; it passes
                        ' print option 17 together with the bill.
                        lFrmPos = New frm_PUBLIC_print_POS("ISPIS KUPONA ZA VOZAČA", -1)
                        lFrmPos.SetPrintOptions(17, m_Bill)
                        lFrmPos.ShowDialog()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                ElseIf l_frm.OptionChosed = 8 Then
                    If m_mode = 2 Then
                        Try
                            If m_mode = 2 Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_JAMSTVO(m_frmRep.rptViewer.LocalReport, m_Bill) Then
                                    m_frmRep.ShowDialog()
                                End If

                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try

                    End If

                ElseIf l_frm.OptionChosed = 17 Then
                    ' Toggles the e-invoice exception flag: any nonzero value is written back as
                    ' 0, and 0 is written as 1. RefreshData is called afterwards, and only in mode
                    ' 2.
                    If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And (m_Bill.BS_ID <> 10) And (m_Bill.BS_ID <> 11) And (m_Bill.BS_ID <> 16) And m_Bill.BL_FISK2_ID = "" Then
                        If m_mode = 2 Then

                            Dim DAc = New DAL_DB_FINANCE(G_ConString)

                            If m_Bill.BL_FISK2_IS_EXEPTION <> 0 Then
                                DAc.FIN_BILL_SET_SEND_ERACUN_EXEPTION(m_Bill.ID, 0)
                            Else
                                DAc.FIN_BILL_SET_SEND_ERACUN_EXEPTION(m_Bill.ID, 1)
                            End If

                            RefreshData()
                        End If
                    End If

                ElseIf l_frm.OptionChosed = 18 Then
                    ' Besides the option-17 condition, this branch requires that no
                    ' BL_FISK2_ID_POREZNA_EVID_DOC is recorded. The send result message is always
                    ' shown, while RefreshData runs only when m_SEND_OK is True.
                    If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And (m_Bill.BS_ID <> 10) And (m_Bill.BS_ID <> 11) And (m_Bill.BS_ID <> 16) And m_Bill.BL_FISK2_ID = "" And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then
                        If m_mode = 2 Then
                            m_Bill.ERACUN_SEND_EVIDENTIRAJ_DOKUMENT_EIZVJESTAVANJE()
                            MessageBox.Show(m_Bill.m_SEND_MESSAGE)


                            If m_Bill.m_SEND_OK Then
                                RefreshData()
                            End If

                        End If
                    End If

                ElseIf l_frm.Option_Predlozak_ID > 0 Then
                    'printaj specifični predefinii oblik predloška

                    If m_mode = 2 Then

                        ' Template printing is limited to mode 2, and only RDLC templates do
                        ' anything. The template's PATH fills the report, which is previewed
                        ' first. If a file named by the report's DisplayName already exists, only
                        ' a message appears; otherwise the report is printed with mode 0 to
                        ' FIN_OFFER_PATH.
                        Dim l_predlozak As New cls_Predlozak(l_frm.Option_Predlozak_ID)
                        Dim l_FID As String = ""

                        If l_predlozak.IS_RDLC Then
                            m_frmRep = New frm_Report
                            If m_frmRep.FIN_ISPIS_Predlozak_BILL(m_frmRep.rptViewer.LocalReport, m_Bill, l_predlozak.PATH) = True Then

                                m_frmRep.ShowDialog()
                                If System.IO.File.Exists(m_frmRep.rptViewer.LocalReport.DisplayName) Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else

                                    Dim l_printReport As New BASE_PrintReport
                                    l_printReport.PrintReport(m_frmRep.rptViewer.LocalReport, 0, G_Postavke_DB.FIN_OFFER_PATH, "")
                                End If
                            End If


                        Else


                            Try

                            Catch ex As Exception
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        End If



                    End If
                End If


            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnTransactionsMonri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTransactionsMonri.Click
        Try
            ' Shows the bill's Monri transaction table in a modal grid (grid type 35) and disposes
            ' the grid once it closes.
            Dim lfrm As New frm_ITEM_GRID(35, m_Bill.dtMonriTransactions, False, False, Nothing, False, False, False, False)
            lfrm.ShowDialog()
            lfrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAvansList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAvansList.Click
        Try
            ' The last argument is Not (IS_FISKAL1 Or IS_FISKAL2_ERN) And m_mode = 3. A
            ' non-fiscalised bill in mode 3 gives True, while a fiscalised bill gives False in any
            ' mode.
            Dim lfrm As New frm_ITEM_GRID(43, m_Bill.dtAVANSI, False, False, Nothing, False, False, False, Not (m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN) And m_mode = 3)
            lfrm.ShowDialog()
            lfrm.Dispose()

            ' Recalculate_Bill runs after the advances grid closes, whatever the user did in it.
            Recalculate_Bill()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblAvans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAvans.Click
        Try
            ' Clicking the advance label opens the same advances grid; any error is ignored here.
            btnAvansList_Click(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListPoslovnice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListPoslovnice.Click
        Try
            ' Branch lookup needs a company on the bill, because its COMPANY_ID filters the list.
            If m_Bill.COMPANY_ID = 0 Then
                MessageBox.Show("Nije unesena firma ", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.None)
                Exit Sub
            End If
            Dim l_frmItem_List As New frm_ITEM_LIST(True, 25, False, 500, 0, Me.m_Bill.COMPANY_ID, False)
            If l_frmItem_List.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Only an OK result copies COMP_GLN from the list's active row into the GLN box.
                Me.txtGLN.Text = GetValueString(l_frmItem_List.grdItems.ActiveRow, "COMP_GLN")


            End If
            l_frmItem_List.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListDescriptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListDescriptions.Click
        Try

            ' Outside mode 2, the list opens as a chooser (first argument True), and a chosen
            ' description is appended on a new line.
            If Me.m_mode <> 2 Then

                Dim l_frmItem_List As New frm_ITEM_LIST(True, 6, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                If l_frmItem_List.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    If l_frmItem_List.CHOSED_ID > 0 Then
                        Me.txtDescription.Text = Me.txtDescription.Text & vbCrLf & l_frmItem_List.CHOSED_OPIS
                        ' Trim drops the leading line break when the box was empty. For example,
                        ' "" followed by vbCrLf and "Opis" becomes "Opis".
                        Me.txtDescription.Text = Me.txtDescription.Text.Trim
                    End If

                End If
                l_frmItem_List.Dispose()
            Else
                ' In mode 2 the same list opens with the first argument False, and its result is
                ' not used, so the description is left unchanged.
                Dim l_frmItem_List As New frm_ITEM_LIST(False, 6, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                l_frmItem_List.ShowDialog()


                l_frmItem_List.Dispose()

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnPrintPreviewEUR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPreviewEUR.Click

        Try

            If m_mode = 2 Then
                m_frmRep = New frm_Report
                ' Differs from the plain bill print in option 5 only by True as the third
                ' argument. The worker starts after the preview is closed.
                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, True, False, False) = True Then

                    m_frmRep.ShowDialog()



                    bwFileSave = New BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrijenos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrijenos.Click
        Try

            ' The wholesale transfer print has no m_mode check and starts no background worker.
            m_frmRep = New frm_Report
            If m_frmRep.FIN_ISPIS_PRIJNOS_VELEPRODAJA(m_frmRep.rptViewer.LocalReport, Me.m_Bill) = True Then

                m_frmRep.ShowDialog()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Not bound with Handles; option 2 of the action menu calls it. My.Settings.ShowReportPreview
    ''' chooses between a preview window and a direct print from a standalone LocalReport. Either
    ''' path starts the worker only when the report was filled.
    ''' </summary>
    Private Sub btnOtpremnicaBezCijena_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If m_mode = 2 Then

                If My.Settings.ShowReportPreview = True Then
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_R_Otpremnica(m_frmRep.rptViewer.LocalReport, m_Bill) = True Then

                        m_frmRep.ShowDialog()


                        bwFileSave = New BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    Dim Prep As New Microsoft.Reporting.WinForms.LocalReport
                    Dim Prnt As New frm_Report
                    Try
                        If Prnt.FIN_ISPIS_R_Otpremnica(Prep, m_Bill) = True Then

                            Dim lPrnReport As New BASE_PrintReport
                            Try
                                ' Direct printing uses mode 1, an empty path and an empty name.
                                ' The Finally blocks dispose the helper, the LocalReport and the
                                ' temporary report form even when printing throws.
                                lPrnReport.PrintReport(Prep, 1, "", "")
                            Finally
                                lPrnReport.Dispose()
                            End Try
                            bwFileSave = New BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    Finally
                        Prep.Dispose()
                        Prnt.Dispose()
                    End Try

                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click



        Try
            ' A user without Excel export rights gets no message; the click simply does nothing.
            If G_Korisnik_Logged.CanExportToExcell Then
                Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog
                With SaveFileDialog1
                    .DefaultExt = ".xls"
                    .Filter = "xls Files|*.xls"
                End With

                If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then

                    Exit Sub
                End If

                Dim sFile As String = SaveFileDialog1.FileName

                Dim wbExcel As Workbook = New Workbook()
                Dim wshStavke As Worksheet = wbExcel.Worksheets.Add("Stavke")

                wshStavke.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue

                ' Excel font height is measured in twentieths of a point, so 15 * 20 = 300 gives a
                ' 15-point title.
                wshStavke.Rows(0).Cells(0).CellFormat.Font.Height = 15 * 20
                wshStavke.Rows(0).Cells(0).Value = "Racun: " & m_Bill.BROJRACUNA

                ' The grid is exported from row 1, column 0, leaving row 0 for the bill-number
                ' title written above.
                Me.UltraGridExcelExporter1.Export(grdStavke, wshStavke, 1, 0)

                wbExcel.Save(sFile)
                Cursor.Current = Cursors.Default
                If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFile & vbCrLf & "Želite li otvoriti dokument?", "Info", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim lprocess As New System.Diagnostics.Process
                    ' Starts the saved workbook as the process file, passing its quoted path
                    ' followed by " /e" as arguments.
                    lprocess.StartInfo.Arguments = """" & sFile & """" & " /e"
                    lprocess.StartInfo.FileName = sFile
                    lprocess.Start()

                End If

            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub lblTitle4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitle4.Click
        Try
            ' Clicking the title label calls m_Bill.GetXML; any exception is ignored.
            m_Bill.GetXML()
        Catch ex As Exception

        End Try
    End Sub


End Class

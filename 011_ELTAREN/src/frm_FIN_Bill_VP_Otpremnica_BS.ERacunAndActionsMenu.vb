' This partial form class holds the bill form's extra commands: sending the bill as an eRačun, the
' pop-up actions menu and its dispatch, the advance-payment and branch lists, the margin window,
' the grid filter toggle, report previews and Excel export. Every handler works on the shared
' m_Bill object and the form's m_mode. After a change, handlers call RefreshData, LoadData or
' Recalculate_Bill so the controls show the new bill state. Several paths share one fiscalization
' test: a date on or after G_DATE_FISKAL2, a company set on the bill, and a payment type whose
' fiscal sign is "T". Report commands create a new frm_Report in m_frmRep each time, and most
' handlers catch their own errors and show them through SHOW_EXCEPTION_MESSAGE.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Imports DRATATO

Imports System.Data.SqlClient
Imports ELTAREN.DAL_DB_FINANCE
Imports System.IO
Imports System.Security


Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form



#Region "Opcije"

    ''' <summary>
    ''' Sends the current bill as an eRačun. The rules depend on whether the current time (Now, not
    ''' the document date) has reached G_DATE_FISKAL2. From that date on, a business process and a
    ''' KPD code on each article are required first. Before that date the bill is sent with no extra
    ''' checks. Bills without a company, or whose payment type sign is not "T", are refused with a
    ''' message.
    ''' </summary>
    Private Sub btn_eRacun_Click(sender As System.Object, e As System.EventArgs) Handles btn_eRacun.Click
        Try
            ' The database setting turns the whole feature off; when it is false nothing is
            ' validated or sent.
            If Not G_Postavke_DB.FIN_HAVE_ERACUN Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'FISKALIZACIJA 2
            If Now >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                ' An empty BL_FISK2_PROCES blocks sending. The FISK tab is selected so the user
                ' lands where the process is chosen.
                If m_Bill.BL_FISK2_PROCES = "" Then
                    MessageBox.Show("Nije odabran 'Poslovni proces'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    UltraTabControl2.Tabs("FISK").Selected = True
                    Exit Sub
                End If

                ' For bills whose BS_ID is not 19, rows are checked in order and the first one
                ' with a blank ART_SIFRA_KPD stops the send. Later rows are not examined, so the
                ' user fixes one row per attempt.
                If m_Bill.BS_ID <> 19 Then
                    For i As Integer = 0 To m_Bill.dtArticals.Rows.Count - 1
                        If GetStringValue(m_Bill.dtArticals.Rows(i), "ART_SIFRA_KPD") = "" Then
                            MessageBox.Show("Svaki artikl MORA imati identifikator klasifikacije artikla iz sheme Klasifikacija proizvoda po djelatnostima: KPD!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            grdStavke.Focus()
                            ' The row's BA_ART_ID is matched against the grid's ARTIKAL_ID column
                            ' so that the offending item becomes the selected grid row.
                            Dim invoicedItemID As Integer = CInt(GetValue(m_Bill.dtArticals.Rows(i), "BA_ART_ID"))
                            GridRowSelect(grdStavke, invoicedItemID, "ARTIKAL_ID")
                            Exit Sub
                        End If
                    Next
                End If

                ' RefreshData runs only when Send_E_RACUN reports success, so a failed send leaves
                ' the form as it was.
                If m_Bill.Send_E_RACUN(True) Then
                    RefreshData()
                End If
            ElseIf Now < G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                ' Before the cutoff date the same bills are sent directly, skipping the
                ' business-process and KPD checks above.
                If m_Bill.Send_E_RACUN(True) Then
                    RefreshData()
                End If
            Else
                MessageBox.Show("Račun je podlježe slanju eRačuna!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout_1(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout

    End Sub

    ''' <summary>
    ''' Builds a pop-up menu of numbered options, shows it, then acts on the chosen number. Some
    ''' options appear only under conditions: a storno link, packaging enabled, the fiscalization
    ''' test, or edit rights. Templates loaded from the database arrive through Option_Predlozak_ID
    ''' rather than OptionChosed, so they are checked last in the dispatch chain.
    ''' </summary>
    Private Sub btnAkcije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAkcije.Click
        Try
            Dim af As New frm_BASE_ChoseFORM(True)
            af.StartPosition = FormStartPosition.Manual
            ' Places the menu's right edge at the cursor so it opens to the left of the click:
            ' with the cursor at (800, 400) and a menu 300 wide, the menu appears at (500, 400).
            af.Location = New Point(Windows.Forms.Cursor.Position.X - af.Width, Windows.Forms.Cursor.Position.Y)
            af.ADD_OPTION(1, "Dupliciraj račun", 0)
            af.ADD_OPTION(2, "R-Otpremnica - bez cijena", 0)
            af.ADD_OPTION(8, "Jamčevni list", 0)
            af.ADD_OPTION(4, "Slanje obavjesti o slanju na SMS", 0)

            ' The return form is offered only when BILLL_ID_STORNED points to another bill
            ' (greater than zero).
            If m_Bill.BILLL_ID_STORNED > 0 Then af.ADD_OPTION(3, "Obrazac - POVRAT", 0)

            If G_Postavke_DB.FIN_HAVE_AMBALAZA Then af.ADD_OPTION(6, "Ispis ambalaže", 0)

            af.ADD_OPTION(5, "Spremenje dokumenta u predefiniranu mapu te otvaranje istog", 0)
            af.LoadPredlosci_DB(5) 'GET DOCUMENTS FROM DBASE

            'FISKALIZACIJA 2
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 And m_Bill.BL_FISK2_ID = "" Then
                ' The eIzvještavanje request (option 18) appears only when the local eRačun type
                ' setting is 5 and no tax evidence document ID is stored yet.
                If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then af.ADD_OPTION(18, "FISKALIZACIJA 2 - eIzvještavanje zahtjev za račun za kojeg nije moguće izdati eRačuna (npr. primatelj se ne nalazi u adresaru subjekata)", 0)
                ' Option 17 keeps one number but changes its label with the exception flag: 0
                ' offers marking, 1 offers unmarking, and any other value adds no option 17.
                If m_Bill.BL_FISK2_IS_EXEPTION = 0 Then
                    af.ADD_OPTION(17, "FISKALIZACIJA 2 - Označivanje računa kao izuzeće za slanje eRačuna", 0)
                ElseIf m_Bill.BL_FISK2_IS_EXEPTION = 1 Then
                    af.ADD_OPTION(17, "FISKALIZACIJA 2 - Poništavanje oznake računa kao izuzeće za slanje eRačuna", 0)
                End If
            End If

            ' The debt-note option (7) is offered only when CanEdit_BILLS allows editing this
            ' bill. Its dispatch branch below does not check m_mode, so this menu test is its only
            ' gate.
            If mod_Functions.CanEdit_BILLS(m_Bill, True, True) Then af.ADD_OPTION(7, "Unos duga firme na dan izdavanja računa (ne uključujući ovaj račun) u napomenu računa (uzimaju se u obzir samo transakcijski računi i zaduženja", 0)
            af.ADD_OPTION(99, "Odustani", 0)

            ' Closing the menu without OK does nothing. Choosing Odustani (99) matches no branch
            ' and also does nothing.
            If af.ShowDialog = Windows.Forms.DialogResult.OK Then
                If af.OptionChosed = 1 Then 'Dupliciraj uplatu 
                    Try
                        ' Reuses the copy button's handler directly; Nothing is passed for sender
                        ' and event args.
                        btnCoppy_Click(Nothing, Nothing)
                    Catch ex As Exception
                        Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf af.OptionChosed = 2 Then 'Predložak -bez cijena
                    ' Most report and SMS options act only in EDIT mode; in any other mode the
                    ' choice is silently ignored.
                    If m_mode = eMODE.EDIT Then
                        Try
                            btnOtpremnicaBezCijena_Click(Nothing, Nothing)
                        Catch ex As Exception
                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf af.OptionChosed = 4 Then 'Slanje upozorenja na SMS
                    If m_mode = eMODE.EDIT Then
                        If G_Postavke_DB.SET_SMS_ACTIVATED Then
                            ' The confirmation appears only when SEND_SMS returns true; a false
                            ' result shows nothing.
                            If m_Bill.SEND_SMS Then
                                MessageBox.Show(SetControlStatic("SMS je dodan u listu za slanje!", "SMS_SEND", False) & vbNewLine, SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            MessageBox.Show("Nedostupna opcija!" & vbNewLine, SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ElseIf af.OptionChosed = 7 Then 'Dodavanje ostalih duga radi uvrštavanja u napomenu
                    ' The order matters: the note is changed in memory, then saved with Update,
                    ' then LoadData reloads the form so the note control shows the saved text.
                    Call m_Bill.Update_Napomena_With_Debt
                    Call m_Bill.Update()
                    Call LoadData(m_Bill)
                ElseIf af.OptionChosed = 8 Then 'Jamčevni list
                    If m_mode = eMODE.EDIT Then
                        Try
                            If m_mode = eMODE.EDIT Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_JAMSTVO(m_frmRep.rptViewer.LocalReport, m_Bill) Then
                                    m_frmRep.ShowDialog()

                                End If
                            End If

                        Catch ex As Exception
                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf af.OptionChosed = 3 Then 'Obrazac - POVRAT
                    If m_mode = eMODE.EDIT Then
                        Try
                            ' The return form needs the bill-administration right; without it the
                            ' handler exits after the message.
                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            If m_mode = eMODE.EDIT Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_ISPIS_Obrazac_POVRAT(m_frmRep.rptViewer.LocalReport, m_Bill) Then
                                    m_frmRep.ShowDialog()
                                    ' A new BackgroundWorker is assigned to bwFileSave and started
                                    ' only after the preview dialog has closed.
                                    bwFileSave = New System.ComponentModel.BackgroundWorker
                                    bwFileSave.RunWorkerAsync()
                                End If
                            End If

                        Catch ex As Exception
                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf af.OptionChosed = 5 Then 'Spremenje dokumenta u predefiniranu mapu te otvaranje istog
                    Try
                        ' Does nothing when FIN_BILL_PATH is blank. The report is saved without
                        ' showing a preview. The report objects are disposed once saving ends,
                        ' whether or not building the report succeeds.
                        If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then
                            Dim printRep As New BASE_PrintReport
                            m_frmRep = New frm_Report
                            Try
                                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                                    printRep.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, True)
                                End If
                            Finally
                                Call printRep.Dispose()
                                Call m_frmRep.Dispose()
                            End Try
                        End If
                    Catch ex As Exception
                        Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf af.OptionChosed = 6 Then 'Ispis ambalaže
                    If m_mode = eMODE.EDIT Then
                        Try
                            If m_mode = eMODE.EDIT Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_ISPIS_AMBALAZA(m_frmRep.rptViewer.LocalReport, m_Bill) Then
                                    m_frmRep.ShowDialog()
                                End If
                            End If

                        Catch ex As Exception
                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf af.OptionChosed = 17 Then 'Fiskai2 - Poništavanje / označavanje računa kao EXCEPTION
                    ' The menu's fiscalization test is checked again here before anything is
                    ' written to the database.
                    If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 And m_Bill.BL_FISK2_ID = "" Then
                        If m_mode = eMODE.EDIT Then
                            Dim fin_db As New DAL_DB_FINANCE(G_ConString)
                            ' Toggles the stored flag: any nonzero value is reset to 0, and 0
                            ' becomes 1. RefreshData then reloads it, so the next menu shows the
                            ' opposite label.
                            If m_Bill.BL_FISK2_IS_EXEPTION <> 0 Then
                                Call fin_db.FIN_BILL_SET_SEND_ERACUN_EXEPTION(m_Bill.ID, 0) ' RESET EXEPTION
                            Else
                                Call fin_db.FIN_BILL_SET_SEND_ERACUN_EXEPTION(m_Bill.ID, 1) 'SET EXEPTION
                            End If
                            Call RefreshData()
                        End If
                    End If
                ElseIf af.OptionChosed = 18 Then 'Fiskai2 - eIzvještavanje
                    ' Same test as option 17, plus the requirement that no tax evidence document
                    ' ID exists yet, so a bill already reported is not sent again.
                    If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 And m_Bill.BL_FISK2_ID = "" And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then
                        If m_mode = eMODE.EDIT Then
                            Call m_Bill.ERACUN_SEND_EVIDENTIRAJ_DOKUMENT_EIZVJESTAVANJE()
                            ' The send result text is always shown. The form is refreshed only
                            ' when m_SEND_OK reports success.
                            MessageBox.Show(m_Bill.m_SEND_MESSAGE)
                            If m_Bill.m_SEND_OK Then
                                Call RefreshData()
                            End If
                        End If
                    End If
                ElseIf af.Option_Predlozak_ID > 0 Then
                    If m_mode = eMODE.EDIT Then
                        Dim pr As New cls_Predlozak(af.Option_Predlozak_ID)
                        Dim strReportData As String = ""

                        ' Only RDLC templates are rendered. After the preview, if a file named
                        ' like the report's DisplayName already exists, printing stops. Otherwise
                        ' the report goes to PrintReport with FIN_OFFER_PATH.
                        If pr.IS_RDLC Then
                            m_frmRep = New frm_Report
                            If m_frmRep.FIN_ISPIS_Predlozak_BILL(m_frmRep.rptViewer.LocalReport, m_Bill, pr.PATH) Then
                                m_frmRep.ShowDialog()
                                If File.Exists(m_frmRep.rptViewer.LocalReport.DisplayName) Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                Dim printRep As New BASE_PrintReport
                                printRep.PrintReport(m_frmRep.rptViewer.LocalReport, 0, G_Postavke_DB.FIN_OFFER_PATH, "")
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
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAvansList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvansList.Click
        Try
            ' The advances grid is editable only when the bill is not fiscalized (neither
            ' IS_FISKAL1 nor IS_FISKAL2_ERN) and m_mode is 3. Recalculate_Bill runs after the
            ' dialog closes so totals reflect any change to dtAVANSI.
            Dim af As New frm_ITEM_GRID(eGRID.FIN_BILL_AVANS, m_Bill.dtAVANSI, False, False, Nothing, False, False, False, Not (m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN) And m_mode = 3)
            af.ShowDialog()
            af.Dispose()
            Call Recalculate_Bill()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblAvans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAvans.Click
        Try
            ' Clicking the advance label opens the same list as the button; any error here is
            ' ignored.
            Call btnAvansList_Click(Nothing, Nothing)

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnPrintPreviewENG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try
            ' FILTER_ACTIVE is the form-level switch; each click flips it and applies the matching
            ' grid settings.
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                ' Both branches set the same filter operator and filter-row UI. Only the button
                ' image and AllowRowFiltering differ, and turning off also clears every band's
                ' filters so hidden rows show again.
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand
                For Each band In grdStavke.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraGridExcelExporter1_ExportStarted(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.ExcelExport.ExportStartedEventArgs) Handles UltraGridExcelExporter1.ExportStarted

    End Sub


    Private Sub btnListPoslovnice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListPoslovnice.Click
        Try
            ' A COMPANY_ID of 0 means no company is set, so there is no branch list to show.
            If m_Bill.COMPANY_ID = 0 Then
                MessageBox.Show("Nije unesena firma ", "Info", MessageBoxButtons.OK, MessageBoxIcon.None)
                Exit Sub
            End If

            ' Lists the company's branches. On OK, the GLN of the active row is copied into
            ' txtGLN.
            Dim afm As New frm_ITEM_LIST(True, eFORMS.FINANCE_PODJELA_FIRMI_KOMPENZACIJA, False, 500, 0, m_Bill.COMPANY_ID, False)

            If afm.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtGLN.Text = GetValueString(afm.grdItems.ActiveRow, "COMP_GLN")
            End If

            afm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnRUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRUC.Click

        Try
            Dim bWritable As Boolean
            ' The margin window opens read-only when the items grid does not allow adding rows,
            ' and writable otherwise.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                bWritable = False
            Else
                bWritable = True
            End If


            ' The form's document date and current grid data are pushed into m_Bill before
            ' frm_FIN_RUC reads them. A date equal to Date.MinValue is replaced by Now.
            m_Bill.DATE_DOCUMENT = CDate(dtDateDocument.Value)

            m_Bill.dtImput = m_dtDataSource
            If m_Bill.DATE_DOCUMENT.Equals(Date.MinValue) Then m_Bill.DATE_DOCUMENT = Now

            Dim af As New frm_FIN_RUC(m_Bill, bWritable, False, False)
            af.ShowDialog()
            af.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreviewEUR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreviewEUR_ENG.Click
        Try
            If m_mode = eMODE.EDIT Then
                m_frmRep = New frm_Report

                ' The flags passed to FIN_ISPIS_Racun depend on the base currency ISO code. With
                ' "HRK" the first flag is True; otherwise the third is True. Both paths preview
                ' the report and then start bwFileSave.
                If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, True, False, False) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, True) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End If
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click, UltraButton1.Click
        Try
            ' Users without export rights get no message; the handler just returns.
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            Dim fileName As String
            Dim Saver As New SaveFileDialog

            With Saver
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If Saver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                fileName = Saver.FileName
            Else
                Exit Sub
            End If

            Dim wb As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()
            Dim WSHeader As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Stavke")


            ' Row 0 holds a dark-blue title with the bill number, and the grid export starts at
            ' row 1, column 0 so it sits below the title.
            WSHeader.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            WSHeader.Rows(0).Cells(0).CellFormat.Font.Height = 300
            WSHeader.Rows(0).Cells(0).Value = "Racun: " & m_Bill.BROJRACUNA

            UltraGridExcelExporter1.Export(grdStavke, WSHeader, 1, 0)
            wb.Save(fileName)

            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fileName & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim p As New System.Diagnostics.Process

                ' FileName is the .xls file itself, so opening it relies on the shell's file
                ' association; the quoted path plus /e is passed as arguments.
                p.StartInfo.Arguments = ("""" & fileName & """ /e")
                p.StartInfo.FileName = fileName
                p.Start()
            End If

        Catch ex As Exception
            ' Any failure resets the cursor and is shown as an information message rather than
            ' through SHOW_EXCEPTION_MESSAGE.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblTitle4_Click(sender As Object, e As System.EventArgs) Handles lblTitle4.Click
        Try
            ' Clicking this title label calls GetXML on the bill; any exception is swallowed.
            Call m_Bill.GetXML

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class

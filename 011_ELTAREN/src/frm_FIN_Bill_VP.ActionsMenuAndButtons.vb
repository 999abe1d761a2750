' Runs the action buttons of the bill form: a context menu of actions built from the current
' bill's state, the advance-payment grid, branch lookup, the frm_FIN_RUC form, an alternate print
' preview, Excel export of the item grid, and a GetXML call on the bill. The handlers read and
' write the shared m_Bill. Report actions replace m_frmRep with a new frm_Report, fill its
' LocalReport, and show it only when the filling call returns True. Menu choices are numeric codes
' added with ADD_OPTION and read back from OptionChosed after ShowDialog, so the codes added must
' match the dispatch branches. Most output actions run only when m_mode is 2.
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    ''' <summary>
    ''' Builds a choice dialog whose options depend on the bill, the database settings and the
    ''' user's rights, shows it, then dispatches on the returned code or on a template id.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As System.Object, e As System.EventArgs) Handles btnAkcije.Click
        Try


            Dim ofrm As New frm_BASE_ChoseFORM(True)
            ofrm.StartPosition = FormStartPosition.Manual
            ' Puts the dialog's right edge at the cursor. For example, with the cursor at X 800
            ' and a dialog 300 wide, the left edge lands at 500, directly below the pointer.
            ofrm.Location = New System.Drawing.Point(Cursor.Position.X - ofrm.Width, Cursor.Position.Y)



            ofrm.ADD_OPTION(1, "Dupliciraj račun", 0)
            ofrm.ADD_OPTION(2, "Slanje obavjesti o slanju na SMS", 0)

            ofrm.ADD_OPTION(8, "Jamčevni list", 0)



            ' Option 3 is offered only for bills with a positive BILLL_ID_STORNED.
            If m_Bill.BILLL_ID_STORNED > 0 Then
                ofrm.ADD_OPTION(3, "Obrazac - POVRAT", 0)
            End If

            ofrm.ADD_OPTION(5, "Spremenje dokumenta u predefiniranu mapu te otvaranje istog", 0)

            If G_Postavke_DB.FIN_HAVE_AMBALAZA Then
                ofrm.ADD_OPTION(6, "Ispis ambalaže", 0)
            End If


            ' Option 7 writes to the bill, so it is listed only when CanEdit_BILLS allows editing.
            If CanEdit_BILLS(m_Bill, True, True) Then
                ofrm.ADD_OPTION(7, "Unos duga firme na dan izdavanja računa (ne uključujući ovaj račun) u napomenu računa (uzimaju se u obzir samo transakcijski računi i zaduženja", 0)
            End If


            ' Adds template entries. A template pick comes back through Option_Predlozak_ID and is
            ' handled by the last branch, after every fixed code has failed to match.
            ofrm.LoadPredlosci_DB(5)


            ' Options 17 and 18 appear only when every one of these conditions holds. Branches 17
            ' and 18 repeat the same test at dispatch. VB's And evaluates every operand and does
            ' not short-circuit.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN = True And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 Then
                If m_Bill.BL_FISK2_ID = "" Then
                    ' Option 18 also needs FIN_ERACUN_TYPE to be 5 and
                    ' BL_FISK2_ID_POREZNA_EVID_DOC to be empty.
                    If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then
                        ofrm.ADD_OPTION(18, "FISKALIZACIJA 2 - eIzvještavanje zahtjev za račun za kojeg nije moguće izdati eRačuna (npr. primatelj se ne nalazi u adresaru subjekata)", 0)
                    End If


                    ' The label of option 17 follows the current flag: 0 offers to set it and 1
                    ' offers to clear it. Any other value adds no option 17.
                    If m_Bill.BL_FISK2_IS_EXEPTION = 0 Then
                        ofrm.ADD_OPTION(17, "FISKALIZACIJA 2 - Označivanje računa kao izuzeće za slanje eRačuna", 0)
                    ElseIf m_Bill.BL_FISK2_IS_EXEPTION = 1 Then
                        ofrm.ADD_OPTION(17, "FISKALIZACIJA 2 - Poništavanje oznake računa kao izuzeće za slanje eRačuna", 0)
                    End If

                End If

            End If


            ' Code 99 has no branch below, so choosing it closes the menu with no action.
            ofrm.ADD_OPTION(99, "Odustani", 0)


            If ofrm.ShowDialog = DialogResult.OK Then
                If ofrm.OptionChosed = 1 Then
                    Try
                        btnCoppy_Click(Nothing, Nothing)
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf ofrm.OptionChosed = 2 Then
                    ' The SMS action runs only in mode 2. The confirmation appears only when
                    ' SEND_SMS returns True. If SMS is not activated, an info box is shown
                    ' instead.
                    If m_mode = 2 Then
                        If G_Postavke_DB.SET_SMS_ACTIVATED = True Then
                            Dim optBool As Boolean
                            optBool = m_Bill.SEND_SMS()
                            If optBool Then
                                MessageBox.Show(SetControlStatic("SMS je dodan u listu za slanje!", "SMS_SEND", False) & vbCrLf & "", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            MessageBox.Show("Nedostupna opcija!" & vbCrLf, SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ElseIf ofrm.OptionChosed = 7 Then
                    ' Writes the debt into the bill's note, persists it with Update, and then
                    ' reloads the form from m_Bill so the new note is displayed.
                    Me.m_Bill.Update_Napomena_With_Debt()
                    Me.m_Bill.Update()


                    Me.LoadData(m_Bill)

                ElseIf ofrm.OptionChosed = 8 Then
                    If m_mode = 2 Then
                        Try
                            If m_mode = 2 Then

                                Me.m_frmRep = New frm_Report
                                With Me.m_frmRep
                                    If .FIN_JAMSTVO(Me.m_frmRep.rptViewer.LocalReport, m_Bill) = True Then
                                        Me.m_frmRep.ShowDialog()
                                    End If
                                End With
                            End If
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                ElseIf ofrm.OptionChosed = 3 Then
                    If m_mode = 2 Then
                        Try

                            ' The rights check comes before any report is built. Exit Sub leaves
                            ' the whole click handler, not just this branch.
                            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If


                            If m_mode = 2 Then
                                Me.m_frmRep = New frm_Report
                                With Me.m_frmRep
                                    If .FIN_ISPIS_Obrazac_POVRAT(Me.m_frmRep.rptViewer.LocalReport, m_Bill) = True Then
                                        Me.m_frmRep.ShowDialog()

                                        ' A fresh BackgroundWorker is created and started only
                                        ' after the preview dialog has closed.
                                        Me.bwFileSave = New System.ComponentModel.BackgroundWorker
                                        Me.bwFileSave.RunWorkerAsync()


                                    End If
                                End With

                            End If
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                ElseIf ofrm.OptionChosed = 5 Then
                    Try

                        ' If FIN_BILL_PATH is blank or only whitespace, option 5 does nothing and
                        ' shows no message.
                        If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then


                            Dim ofrmPrint As New BASE_PrintReport

                            Me.m_frmRep = New frm_Report
                            Try
                                With Me.m_frmRep
                                    ' Builds the bill report without showing it and passes it to
                                    ' BASE_PrintReport.Save with the configured folder. Both
                                    ' objects are released in the Finally block.
                                    If .FIN_ISPIS_Racun(Me.m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) = True Then
                                        ofrmPrint.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, True)
                                    End If
                                End With
                            Finally
                                ' Both objects are disposed whether or not the bill report was
                                ' built or saved.
                                ofrmPrint.Dispose()
                                m_frmRep.Dispose()
                            End Try

                        End If
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try


                ElseIf ofrm.OptionChosed = 6 Then
                    If m_mode = 2 Then
                        Try
                            If m_mode = 2 Then

                                Me.m_frmRep = New frm_Report
                                With Me.m_frmRep
                                    If .FIN_ISPIS_AMBALAZA(Me.m_frmRep.rptViewer.LocalReport, m_Bill) = True Then
                                        Me.m_frmRep.ShowDialog()
                                    End If
                                End With
                            End If
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf ofrm.OptionChosed = 17 Then

                    ' Re-checks the option 17 conditions on the current m_Bill before writing
                    ' anything.
                    If Me.m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And Me.m_Bill.COMPANY_ID > 0 And Me.m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN = True And Me.m_Bill.BL_FISK2_ID = "" And Me.m_Bill.BS_ID <> 10 And Me.m_Bill.BS_ID <> 11 And Me.m_Bill.BS_ID <> 16 Then
                        If Me.m_Bill.BL_FISK2_ID = "" Then
                            If m_mode = 2 Then
                                Dim oDALFIN As New DAL_DB_FINANCE(G_ConString)

                                ' Flips the flag: any nonzero value becomes 0 and zero becomes 1.
                                ' RefreshData then reloads the bill, so the next menu shows the
                                ' matching label.
                                If Me.m_Bill.BL_FISK2_IS_EXEPTION <> 0 Then
                                    oDALFIN.FIN_BILL_SET_SEND_ERACUN_EXEPTION(Me.m_Bill.ID, 0)
                                Else
                                    oDALFIN.FIN_BILL_SET_SEND_ERACUN_EXEPTION(Me.m_Bill.ID, 1)
                                End If

                                RefreshData()

                            End If
                        End If

                    End If

                ElseIf ofrm.OptionChosed = 18 Then

                    If Me.m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And Me.m_Bill.COMPANY_ID > 0 And Me.m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN = True And Me.m_Bill.BL_FISK2_ID = "" And Me.m_Bill.BS_ID <> 10 And Me.m_Bill.BS_ID <> 11 And Me.m_Bill.BS_ID <> 16 Then
                        If Me.m_Bill.BL_FISK2_ID = "" Then
                            If Me.m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then

                                If m_mode = 2 Then

                                    ' The send result message is shown whether or not it
                                    ' succeeded. The data is refreshed only when m_SEND_OK is
                                    ' True.
                                    Me.m_Bill.ERACUN_SEND_EVIDENTIRAJ_DOKUMENT_EIZVJESTAVANJE()
                                    MessageBox.Show(Me.m_Bill.m_SEND_MESSAGE)

                                    If Me.m_Bill.m_SEND_OK Then
                                        RefreshData()
                                    End If

                                End If
                            End If
                        End If

                    End If
                ElseIf ofrm.Option_Predlozak_ID > 0 Then
                    If m_mode = 2 Then

                        ' This branch is reached only when no fixed code matched and a template id
                        ' above 0 was returned. It also requires mode 2.
                        Dim Predlozak As New cls_Predlozak(ofrm.Option_Predlozak_ID)
                        Dim strError As String = ""
                        ' RDLC templates are filled through FIN_ISPIS_Predlozak_BILL with the
                        ' template's PATH. Other templates fall into the else part.
                        If Predlozak.IS_RDLC = True Then
                            Me.m_frmRep = New frm_Report

                            With Me.m_frmRep
                                If .FIN_ISPIS_Predlozak_BILL(Me.m_frmRep.rptViewer.LocalReport, Me.m_Bill, Predlozak.PATH) = True Then
                                    Me.m_frmRep.ShowDialog()


                                    ' After the preview, checks whether a file named by the
                                    ' report's DisplayName already exists. If it does, the handler
                                    ' stops. Otherwise the report goes to PrintReport with
                                    ' FIN_OFFER_PATH.
                                    If IO.File.Exists(Me.m_frmRep.rptViewer.LocalReport.DisplayName) = True Then
                                        MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Exit Sub
                                    Else
                                        Dim ofrmPrint As New BASE_PrintReport
                                        ofrmPrint.PrintReport(Me.m_frmRep.rptViewer.LocalReport, 0, G_Postavke_DB.FIN_OFFER_PATH, "")
                                    End If


                                End If
                            End With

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
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnAvansList_Click(sender As System.Object, e As System.EventArgs) Handles btnAvansList.Click
        Try
            ' The final argument lets the grid edit advances only in mode 3 and only when the bill
            ' is neither IS_FISKAL1 nor IS_FISKAL2_ERN. For example, mode 3 with IS_FISKAL1 True
            ' gives False.
            Dim oforms As New frm_ITEM_GRID(43, m_Bill.dtAVANSI, False, False, Nothing, False, False, False, Not (Me.m_Bill.IS_FISKAL1 Or Me.m_Bill.IS_FISKAL2_ERN) And m_mode = 3)
            oforms.ShowDialog()
            oforms.Dispose()
            ' Recalculates the bill after the grid closes, whatever way it was closed.
            Me.Recalculate_Bill()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblAvans_Click(sender As System.Object, e As System.EventArgs) Handles lblAvans.Click
        Try
            ' Clicking the advance label delegates to the advance-list button handler.
            btnAvansList_Click(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListPoslovnice_Click(sender As System.Object, e As System.EventArgs) Handles btnListPoslovnice.Click
        Try

            ' A COMPANY_ID of 0 means no company is set, so there are no branches to list.
            If m_Bill.COMPANY_ID = 0 Then
                MessageBox.Show("Nije unesena firma ", "Info", MessageBoxButtons.OK, MessageBoxIcon.None)
                Exit Sub
            End If

            Dim ofrm As New frm_ITEM_LIST(True, 25, False, 500, 0, m_Bill.COMPANY_ID, False)
            If ofrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Copies COMP_GLN from the grid's active row into txtGLN only when the list closes
                ' with OK.
                Me.txtGLN.Text = GetValueString(ofrm.grdItems.ActiveRow, "COMP_GLN")
            End If
            ofrm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRUC_Click(sender As System.Object, e As System.EventArgs) Handles btnRUC.Click
        Try
            Dim IsAddNew As Boolean

            ' IsAddNew mirrors the item grid: any AllowAddNew value other than No counts as True.
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then

                IsAddNew = False
            Else
                IsAddNew = True
            End If

            ' Pushes the form's document date and the grid data source into m_Bill before
            ' frm_FIN_RUC reads them. A DateTime.MinValue date is replaced with the current time.
            m_Bill.DATE_DOCUMENT = CDate(dtDateDocument.Value)
            m_Bill.dtImput = m_dtDataSource

            If m_Bill.DATE_DOCUMENT.Equals(DateTime.MinValue) Then
                m_Bill.DATE_DOCUMENT = Now
            End If

            Dim ofrms As New frm_FIN_RUC(m_Bill, IsAddNew, False, False)
            ofrms.ShowDialog()
            ofrms.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreviewEUR_Click(sender As Object, e As EventArgs) Handles btnPrintPreviewEUR_ENG.Click
        Try
            If m_mode = 2 Then


                Me.m_frmRep = New frm_Report

                ' Picks the FIN_ISPIS_Racun flags by base currency. With HRK the second flag is
                ' True. With any other ISO code the fifth flag is True instead.
                If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then

                    With Me.m_frmRep

                        If .FIN_ISPIS_Racun(Me.m_frmRep.rptViewer.LocalReport, m_Bill, True, False, False) = True Then
                            Me.m_frmRep.ShowDialog()
                            Me.bwFileSave = New System.ComponentModel.BackgroundWorker
                            Me.bwFileSave.RunWorkerAsync()
                        End If
                    End With

                Else

                    With Me.m_frmRep

                        If .FIN_ISPIS_Racun(Me.m_frmRep.rptViewer.LocalReport, m_Bill, False, False, True) = True Then
                            Me.m_frmRep.ShowDialog()
                            Me.bwFileSave = New System.ComponentModel.BackgroundWorker
                            Me.bwFileSave.RunWorkerAsync()
                        End If
                    End With

                End If

            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        Dim sPath As String
        Dim oBook As Infragistics.Documents.Excel.Workbook
        Dim oSheet As Infragistics.Documents.Excel.Worksheet

        Try

            ' Users without Excel export rights leave silently, before the save dialog opens.
            If G_Korisnik_Logged.CanExportToExcell = False Then
                Exit Sub
            End If

            Dim saveFileDialog1 As New SaveFileDialog()
            With saveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                sPath = saveFileDialog1.FileName
            Else
                Exit Sub
            End If

            oBook = New Infragistics.Documents.Excel.Workbook

            ' Row 0 holds the bill-number title, so the grid export starts at row 1, column 0 and
            ' does not overwrite it.
            oSheet = oBook.Worksheets.Add("Stavke")

            oSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            oSheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            oSheet.Rows(0).Cells(0).Value = "Racun: " & Me.m_Bill.BROJRACUNA

            Me.UltraGridExcelExporter1.Export(Me.grdStavke, oSheet, 1, 0)

            oBook.Save(sPath)
            ' Resets the cursor on success. The Catch block does the same when something fails.
            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & sPath & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim Process As New Process()
                ' Opens the saved file through its shell association, passing the quoted path
                ' followed by the /e argument.
                Process.StartInfo.Arguments = """" + sPath + """ /e" 'Arguments to pass to exe file /e for no templates
                Process.StartInfo.FileName = sPath
                Process.Start()
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub lblTitle4_Click(sender As Object, e As EventArgs) Handles lblTitle4.Click
        Try
            ' Calls GetXML on the bill when the title label is clicked. Any exception it raises is
            ' discarded.
            Me.m_Bill.GetXML()
        Catch ex As Exception

        End Try
    End Sub
End Class

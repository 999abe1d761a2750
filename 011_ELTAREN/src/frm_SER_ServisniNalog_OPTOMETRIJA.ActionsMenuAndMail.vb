' Builds the Actions menu of the service order form and runs the chosen action against the loaded
' order m_Nalog. Actions include creating a bill, advance or offer, exporting the order, and
' generating a document from a database template. Other handlers list and reopen the order's
' bills, email the optometry report as a PDF, pick a seller order, and react to grid button
' clicks. Most actions check global user rights, licence and year-closing settings before opening
' a child form. Each ends with RefreshData or CheckFiles so the form shows what the child form
' changed.
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try

            ' The chooser opens with its right edge at the mouse pointer: with the cursor at X=800
            ' and a form width of 300, its left edge lands at 500 and its top at the cursor's Y.
            Dim frmC As New frm_BASE_ChoseFORM(True)
            frmC.StartPosition = FormStartPosition.Manual
            frmC.Location = New System.Drawing.Point(Cursor.Position.X - frmC.Width, Cursor.Position.Y)

            frmC.ADD_OPTION(1, "Novi račun", 0)
            frmC.ADD_OPTION(2, "Novi predujam", 0)
            frmC.ADD_OPTION(3, "Nova ponuda", 0)

            ' Options 4 and 5 are handled below but are not added to this menu.
            frmC.ADD_OPTION(6, "Izvezi nalog u telravo datoteku - Valuta: EUR", 0)

            ' default listing of blanket doc assigned to this form 
            frmC.LoadPredlosci_DB(7)

            ' Option 99 is added after the templates, so cancel sits at the end of the list.
            frmC.ADD_OPTION(99, "Odustani", 0)
            ' Nothing happens unless the chooser closes with OK; choosing 99 then exits without
            ' doing anything.
            If frmC.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmC.OptionChosed = 99 Then Exit Sub

                ' A chosen template takes priority: when Option_Predlozak_ID is positive,
                ' OptionChosed is ignored.
                If frmC.Option_Predlozak_ID > 0 Then
                    ' Template documents are produced only when m_mode is 2; in any other mode the
                    ' choice is silently ignored.
                    If m_mode = 2 Then

                        Dim objB As New cls_Predlozak(frmC.Option_Predlozak_ID)
                        Dim objF As New BASE_FILTER
                        objF.TIP_ID = objB.EVID_TYPE_ID
                        ' The rights check runs only when the template names a register type; a
                        ' type of 0 or less skips it.
                        If objF.TIP_ID > 0 Then
                            ' Only a rights level of exactly 2 for that type lets the template be
                            ' used; any other level shows a message and stops.
                            If G_Korisnik_Logged.GetEvidencijaRights(objF.TIP_ID, 0) <> 2 Then
                                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If
                        Dim DocPath As String = ""
                        ' Every generated document lands in the order's own document folder,
                        ' whether it comes from an RDLC report or a copied file.
                        Dim FolderPath As String = m_Nalog.GetDocumentPath
                        ' RDLC templates are rendered as reports; any other template is treated as
                        ' a file on disk and copied.
                        If objB.IS_RDLC Then
                            Dim frmOpcije As New frm_Report

                            Dim LocalReport1 As LocalReport = frmOpcije.rptViewer.LocalReport
                            ' The report is filled from the order and the template. If filling
                            ' fails, nothing is printed or shown.
                            If frmOpcije.SER_ISPIS_PredlozakServisniNalog(LocalReport1, m_Nalog, objB) Then

                                Dim obj As New BASE_PrintReport
                                ' The duplicate check uses the report's DisplayName plus ".pdf" in
                                ' the order folder. An existing file blocks printing, so an
                                ' earlier document is never overwritten.
                                If System.IO.File.Exists(FolderPath & "\" & LocalReport1.DisplayName & ".pdf") Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    ' The report is printed to the order folder, then shown in the
                                    ' viewer. CheckFiles afterwards updates the form's file list
                                    ' with the new document.
                                    obj.PrintReport(LocalReport1, 0, FolderPath, "")
                                    frmOpcije.ShowDialog()
                                    frmOpcije.Dispose()
                                    CheckFiles()
                                End If
                            End If
                        Else
                            Try
                                If FolderPath <> "" Then
                                    If FolderPath <> "" Then
                                        Dim frmL As New frm_Base_DocumentLista(FolderPath, True, True, False)
                                        ' The target name is the template's file name. For a
                                        ' template path ending in "Ugovor.docx", filename is
                                        ' "Ugovor.docx", exte is ".docx", filenamePure is
                                        ' "Ugovor", and DocPath becomes FolderPath &
                                        ' "\Ugovor.docx".
                                        Dim fileI As New System.IO.FileInfo(objB.PATH)
                                        Dim filename As String = fileI.Name
                                        Dim exte As String = fileI.Extension
                                        Dim filenamePure As String = filename.Substring(0, filename.Length - exte.Length)
                                        DocPath = FolderPath & "\" & filename
                                        ' An existing file with the same name stops the action
                                        ' before copying, so a document already edited for this
                                        ' order is not replaced.
                                        If System.IO.File.Exists(DocPath) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Sub
                                        End If
                                        ' CopyFile reports success as iCodeID = 1. Any other code
                                        ' shows its message and aborts before a register entry is
                                        ' written or the file is opened.
                                        Dim res = CopyFile(objB.PATH, DocPath)
                                        If res.iCodeID <> 1 Then
                                            MessageBox.Show(res.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            Exit Sub
                                        End If


                                    End If

                                    ' A register entry is written only when the template carries a
                                    ' type or kind ID. It links the copied file to this order by
                                    ' SN_ID and stamps both dates with the current time.
                                    If objB.EVID_TYPE_ID > 0 Or objB.EVID_VRSTA_ID > 0 Then
                                        '' ZAPISUJEMO U EVIDENCIJU
                                        Dim objE As New cls_EVIDENCIJA
                                        objE.USER_ID_ODRADIO = G_Korisnik_Autentificated.ID
                                        objE.DATUM_DOCUMENTA = Now
                                        objE.DATUM_KREIRANJA = Now
                                        objE.SN_ID = m_Nalog.ID
                                        objE.TIP_ID = objB.EVID_TYPE_ID
                                        objE.EV_ID = objB.EVID_VRSTA_ID
                                        objE.PATH = DocPath
                                        objE.Insert()
                                    End If
                                    ' The copied file is opened with the program associated with
                                    ' its extension through the shell.
                                    If System.IO.File.Exists(DocPath) Then
                                        Dim PR As New Diagnostics.Process
                                        Dim PRR As New Diagnostics.ProcessStartInfo(DocPath)
                                        PRR.UseShellExecute = True
                                        PRR.WindowStyle = ProcessWindowStyle.Normal
                                        PR.StartInfo = PRR
                                        PR.Start()
                                    End If
                                Else
                                    ' With no storage folder configured, the user may open the
                                    ' system administration form to set one. The template action
                                    ' itself is not retried afterwards.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        Dim SFORM As New frm_Admin_SYSTEM_SERVIS
                                        SFORM.RefreshData()
                                        SFORM.ShowDialog()
                                        SFORM.Dispose()
                                    End If
                                End If
                            Catch ex As Exception
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        End If
                    End If
                Else
                    ' Option 1 creates a bill from the order. Its guards run in a fixed order:
                    ' closed year, licence, bill rights, an existing bill, and the
                    ' responsible-user requirement. Only then is NewBill called.
                    If frmC.OptionChosed = 1 Then
                        If m_mode = 2 Then
                            Try

                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub

                                End If

                                ' Because And is used, the action is blocked only when neither the
                                ' wholesale nor the retail module is registered; either one is
                                ' enough.
                                If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If


                                If m_Nalog.BILL_ID > 0 Then
                                    ' An order that already has a bill can still be billed again,
                                    ' but only after the user confirms with Yes.
                                    If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                                End If
                                ' When the database setting demands a responsible user before
                                ' billing, an order with USR_ID_ODRADIO = 0 cannot be billed.
                                If G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = True And m_Nalog.USR_ID_ODRADIO = 0 Then
                                    MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                ' NewBill receives the order as its only source, with every other
                                ' argument empty, False or 0. The follow-up steps run only when it
                                ' reports success.
                                If NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                                    ' The status update runs only when a default invoiced status
                                    ' is configured locally. Its failure is shown separately, so
                                    ' RefreshData still runs.
                                    If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                                        Try
                                            m_Nalog.UpdateStatus()
                                        Catch ex As Exception
                                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                                        End Try
                                    End If
                                    RefreshData()
                                End If
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try

                        End If
                    ElseIf frmC.OptionChosed = 2 Then
                        ' Option 2 repeats the closed-year, licence, bill-rights and existing-bill
                        ' checks of option 1, but not the responsible-user requirement. It then
                        ' opens the advance form in mode 3, loaded with the order.
                        If m_mode = 2 Then

                            Try
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub

                                End If
                                If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                If m_Nalog.BILL_ID > 0 Then
                                    If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                                End If
                                Dim frmA As New frm_FIN_Avans
                                frmA.SetMode(3)
                                frmA.LoadSN_Data(m_Nalog)
                                frmA.ShowDialog()
                                ' The form is refreshed only if the advance form reports a change.
                                If frmA.ISChanged Then RefreshData()
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try

                        End If
                    ElseIf frmC.OptionChosed = 3 Then
                        ' Option 3 is guarded by offer rights instead of bill rights, and there is
                        ' no year or licence check.
                        If m_mode = 2 Then
                            Try
                                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                ' An order holds at most one offer ID. If one exists, the user is
                                ' offered that offer instead of a new one; otherwise a new offer
                                ' is prefilled with the order's articles.
                                If m_Nalog.OFFER_ID > 0 Then
                                    If MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbNewLine & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        ShowOfferDetail(m_Nalog.OFFER_ID)
                                    End If
                                Else
                                    Dim F As New frm_FIN_Offer(0)
                                    F.LoadServisniNalogArticles(m_Nalog, True)
                                    F.ShowDialog()
                                    If F.ISChanged Then RefreshData()
                                End If
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try

                        End If
                    ElseIf frmC.OptionChosed = 4 Then
                        Try
                            ' Option 4 copies the current order through DuplicateNalog. It does
                            ' not require m_mode 2.
                            DuplicateNalog(m_Nalog)
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    ElseIf frmC.OptionChosed = 5 Then
                        Try


                            ' E mail with subject and free content


                            Dim LocalReport1 As New LocalReport
                            Dim frmOpcije As New frm_Report
                            Dim SUBJECT As String
                            Dim CONTENT As String = ""
                            ' Option 5 opens a mail with a subject built from the order number and
                            ' a free-text body assembled from order data.
                            SUBJECT = "Nalog: " & m_Nalog.BROJNALOGA
                            If m_Nalog.COMPANY_ID <> 0 Then
                                ' Each piece is appended after a line break and the whole text is
                                ' trimmed. When CONTENT is still empty, ("" & vbNewLine & X).Trim
                                ' gives just X, so the body never starts with a blank line.
                                CONTENT = (CONTENT & vbNewLine & CreateCompanyDetailPrint(True, New BASE_Company(m_Nalog.COMPANY_ID, ""), Nothing, False)).Trim
                            End If

                            ' Comparing with Nothing tests against the type's default value, so
                            ' the contact block is skipped when CONTACT_ID holds that default (0
                            ' for a number).
                            If m_Nalog.CONTACT_ID <> Nothing Then
                                CONTENT = (CONTENT & vbNewLine & CreateBillContactDetailPrint(True, True, m_Nalog.CONTACT_ID)).Trim
                            End If
                            CONTENT = (CONTENT & vbNewLine & m_Nalog.GetPredmetServisaData).Trim
                            ' Fault description, note and internal note are each added with a
                            ' label only when they are not empty.
                            If m_Nalog.OPIS_KVARA <> "" Then CONTENT = (CONTENT & vbNewLine & "Opis kvara: " & m_Nalog.OPIS_KVARA).Trim
                            If m_Nalog.NAPOMENA <> "" Then CONTENT = (CONTENT & vbNewLine & "Napomena: " & m_Nalog.NAPOMENA).Trim
                            If m_Nalog.NAPOMENA_INTERNA <> "" Then CONTENT = (CONTENT & vbNewLine & "Interna napomena: " & m_Nalog.NAPOMENA_INTERNA).Trim


                            ''' CREATE MAIL RECIPIENTS
                            Dim MAIL As New BASE_MAPI

                            ' The only recipient is the order's responsible person, as returned by
                            ' GetOdgovornaOsobaMail.
                            MAIL.AddRecipientTo(m_Nalog.GetOdgovornaOsobaMail)

                            MAIL.SendMailPopup(SUBJECT, CONTENT)
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    ElseIf frmC.OptionChosed = 6 Then
                        ' Option 6 hands export to the order itself, passing Nothing for both
                        ' arguments; no rights or mode check precedes it.
                        m_Nalog.Export_To_px_file(Nothing, Nothing)
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the bills linked to this order in the bill list form, which needs bill administration
    ''' rights.
    ''' </summary>
    Private Sub btnRacuni_Click(sender As Object, e As EventArgs) Handles btnRacuni.Click
        Try
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmList As New frm_FIN_BillList(False, Nothing, Nothing, Nothing, m_Nalog)
            frmList.ShowDialog()
            ' A change made in the list marks this form as changed, optionally updates the order
            ' status, and reloads the data. The list form is disposed in both cases.
            If frmList.ISChanged Then
                ISChanged = True
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
                RefreshData()
            End If
            frmList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Renders the optometry report for the order into a PDF in the temp folder. It then opens a
    ''' mail popup with that PDF attached, addressed to the order's billing mail.
    ''' </summary>
    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        Dim PDFPATH As String = ""
        Try
            Dim LocalReport1 As New LocalReport
            Dim frmOpcije As New frm_Report

            ' Nothing is printed or mailed if the report cannot be filled for this order.
            If frmOpcije.SER_ISPIS_OptometrijskiNalog(LocalReport1, m_Nalog) Then


                PDFPATH = System.IO.Path.GetTempPath

                ''''' Arrange Printing
                Dim frmP As New BASE_PrintReport
                ' The PDF is written to the temp folder; the attachment path below is rebuilt from
                ' the same folder and the report's DisplayName.
                frmP.PrintReport(LocalReport1, 0, PDFPATH, "")

                ' GetTempPath already ends with a directory separator, so DisplayName is appended
                ' directly without adding one.
                PDFPATH = PDFPATH & LocalReport1.DisplayName & ".PDF"
                PDFPATH = PDFPATH.Replace("\", "\\")
                ''''' Open MAIL
                Dim MAIL As New BASE_MAPI
                MAIL.AddAttachment(PDFPATH)
                MAIL.AddRecipientTo(m_Nalog.GetBillMail)
                ' Subject and body come from the order's billing email templates, not from the
                ' report.
                MAIL.SendMailPopup(m_Nalog.GetBill_EMAIL_SUBJECT, m_Nalog.GetBill_EMAIL_Message)

            End If
        Catch ex As Exception
            ' The error log includes the PDF path built so far, which is empty if the failure came
            ' before the temp folder was read.
            ErrorFileWrite("btnSendMail_Click" & vbNewLine & ex.ToString & vbNewLine & PDFPATH)
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the seller order list filtered to the order's company and to payment index 1. The
    ''' picked seller order is attached to this order.
    ''' </summary>
    Private Sub btnListSO_Click(sender As Object, e As EventArgs) Handles btnListSO.Click
        Try
            Dim FILTER As New BASE_FILTER
            FILTER.KorisnikID = 0
            FILTER.Korisnik = ""
            FILTER.IS_PLACANJE = True
            FILTER.PLACANJE_INDEX = 1
            FILTER.CompanyID = m_Nalog.COMPANY_ID
            FILTER.CompanyName = m_Nalog.COMPANY_NAME
            Dim frmm As New frm_FIN_SellerOrderList_Administration(FILTER, True)
            If frmm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A selection counts only when the dialog returns OK and the grid has an active
                ' row. Only the in-memory order and the label change here; nothing is saved.
                If frmm.grdItems.ActiveRow Is Nothing = False Then
                    m_Nalog.SO_ID = frmm.CHOSED_ID
                    lblSO.Text = frmm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' When the background file save finishes, the file list is reloaded so the newly saved file
    ''' appears.
    ''' </summary>
    Private Sub bwFileSave_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileSave.RunWorkerCompleted
        Call CheckFiles()
    End Sub
    ''' <summary>
    ''' Handles the two button columns of the item grid: DELETE marks a row and NAZIV opens the
    ''' article.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try

            If e.Cell.Column.Key = "DELETE" Then
                ' Deletion is a flag on the row, not a row removal; the row stays in the grid with
                ' DELETED set to True.
                e.Cell.Row.Cells("DELETED").Value = True
                ' Focusing the grid and calling UpdateData commits the edited cell to the bound
                ' data before anything reads it.
                grdStavke.Focus()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                ' The article detail opens by the row's ARTIKAL_ID. The form reloads only when the
                ' detail reports a change and m_mode is 2.
                If ShowArticalDetail(CType(GetValue(e.Cell.Row, "ARTIKAL_ID"), Integer), 0) Then
                    If m_mode = 2 Then
                        RefreshData()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
End Class

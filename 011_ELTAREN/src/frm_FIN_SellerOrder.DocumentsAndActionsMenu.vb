' Runs the documents and actions area of the seller order form. The user can browse the files kept
' in the order's folder, see how many linked documents of each kind exist, and pick follow-up
' actions from a pop-up menu. A background worker counts the files on disk, and its completion
' handler updates the documents button; CheckFiles restarts the count after any step that may have
' added a file. The linked-document counts come from a database fetch form, are stored on the
' order, and are then shown on three buttons. The actions menu runs either a print template chosen
' from the list or one of the numbered built-in options.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the document list for the order's folder. If no root folder is configured, it offers
    ''' to open the finance administration form instead.
    ''' </summary>
    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' A blank configured root path means documents cannot be stored, so the user is sent
            ' to administration rather than to an empty list.
            If G_Postavke_DB.FIN_SO_DOC_PATH.Trim <> "" Then
                ' An empty result from GetDocumentPath means there is no usable folder, and
                ' nothing is shown.
                Dim _Path As String = m_SellerOrder.GetDocumentPath

                If _Path <> "" Then
                    ' The second argument is passed as True. The dialog is modal, so the count
                    ' below runs only after the user closes it.
                    Dim _frmDocument As New frm_Base_DocumentLista(_Path, True)
                    _frmDocument.ShowDialog()

                    ' The user may have added or deleted files in the list, so the count on the
                    ' Dokumenti button is refreshed.
                    CheckFiles()
                End If

            Else
                ' The administration form is only opened if the user answers Yes. Otherwise the
                ' click does nothing more.
                If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim _frmAdmin As New frm_ADMIN_SYSTEM_FINANCE_orig
                    _frmAdmin.RefreshData()
                    _frmAdmin.ShowDialog()

                    _frmAdmin.Dispose()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new file count in the background. It returns at once, and the button is updated
    ''' later in bwFileCount_RunWorkerCompleted.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            ' A fresh worker is created on each call. Because the Handles clauses bind to the
            ' WithEvents field, assigning it also attaches DoWork and RunWorkerCompleted to the
            ' new instance. Repeated calls therefore never hit the busy-worker exception of
            ' RunWorkerAsync.
            bwFileCount = New BackgroundWorker
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the counts of linked documents for the order through the generic database fetch
    ''' form, stores them on the order, and repaints the three count buttons.
    ''' </summary>
    Public Sub GetDocumentsCounts()
        Try
            Dim _frmGet As New frm_BASE_DB_Get
            ' Action 781 is run with the order ID as its argument. The fetch form does the work
            ' while it is shown as a dialog and reports the outcome through isOK, ResObj and
            ' m_bw_ErrMess.
            _frmGet.SetAction(781, m_SellerOrder.ID)
            _frmGet.ShowDialog()
            If _frmGet.isOK Then
                ' The result table is kept on the order, so DisplayDocumentsCountsOnButtons can
                ' read it without fetching again.
                m_SellerOrder.dtDocumentCounts = _frmGet.ResObj


                ' The buttons are repainted only on success. On failure the previous counts stay
                ' on the buttons and the error text is shown.
                DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(_frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' The fetch form is disposed on both the success and the failure path. If an exception
            ' is thrown before this line, the catch skips it.
            _frmGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads three count columns from the first row of dtDocumentCounts. Each button turns green
    ''' and shows its count when the count is above zero, and turns red with a plain caption
    ''' otherwise.
    ''' </summary>
    Public Sub DisplayDocumentsCountsOnButtons()
        Try
            ' All three values come from row 0, so the table must hold at least one row. If
            ' reading fails, the catch swallows the error and the buttons keep their previous
            ' look.
            Dim _ListRnCount As Integer = GetValue(m_SellerOrder.dtDocumentCounts.Rows(0), "SN_COUNT")
            Dim _SKL_countD As Integer = GetValue(m_SellerOrder.dtDocumentCounts.Rows(0), "SKL_DOC_COUNT")
            Dim _BILL_count As Integer = GetValue(m_SellerOrder.dtDocumentCounts.Rows(0), "BILL_COUNT")

            ' For example, SN_COUNT = 3 gives a green icon and the caption "Radni nalozi (3)". A
            ' count of 0 gives a red icon with no number.
            If _ListRnCount > 0 Then
                btnListRN.Appearance.Image = My.Resources.LGH_GREEN
                btnListRN.Text = "Radni nalozi (" & _ListRnCount.ToString & ")"
            Else
                btnListRN.Appearance.Image = My.Resources.LGH_RED
                btnListRN.Text = "Radni nalozi"
            End If

            If _SKL_countD > 0 Then
                btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnSkladisniDokumenti.Text = "Skladišni dokumenti (" & _SKL_countD.ToString & ")"
            Else
                btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnSkladisniDokumenti.Text = "Skladišni dokumenti"
            End If

            If _BILL_count > 0 Then
                btnRacuni.Appearance.Image = My.Resources.LGH_GREEN
                btnRacuni.Text = "Računi vezani za nalog (" & _BILL_count.ToString & ")"
            Else
                btnRacuni.Appearance.Image = My.Resources.LGH_RED
                btnRacuni.Text = "Računi vezani za nalog"
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on a pool thread and must not touch controls. It only writes m_FileCount, which the
    ''' completion handler reads back on the UI thread.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            ' With no root path configured there is nothing to count, and the field is left as it
            ' is.
            If G_Postavke_DB.FIN_SO_DOC_PATH.Trim <> "" Then
                ' The order's folder is the root path plus the order ID. For example, a root of
                ' D:\Docs and ID 42 gives D:\Docs/42. Windows accepts the forward slash as a
                ' separator.
                Dim _Path As String = G_Postavke_DB.FIN_SO_DOC_PATH & "/" & m_SellerOrder.ID.ToString

                If Directory.Exists(_Path) Then
                    ' Only files directly in the folder are counted. Subfolders and their contents
                    ' are not included.
                    m_FileCount = Directory.GetFiles(_Path).Count
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raised on the UI thread once the count finishes, so it can update the Dokumenti button
    ''' directly.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' The caption gets the count in brackets only when it is positive. For example, 5
            ' files show as "Dokumenti (5)".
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
    ''' Builds a pop-up list of actions for the order, shows it next to the cursor, and then runs
    ''' either the chosen print template or the numbered built-in option.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try
            Dim _frmChoseForm As New frm_BASE_ChoseFORM(True)
            _frmChoseForm.StartPosition = FormStartPosition.Manual
            ' The pop-up's right edge is placed at the cursor. For example, a cursor at (800, 300)
            ' and a form 250 wide put the form at (550, 300).
            _frmChoseForm.Location = New Point(Cursor.Position.X - _frmChoseForm.Width, Cursor.Position.Y)

            _frmChoseForm.ADD_OPTION(1, "Novi račun", 0)
            _frmChoseForm.ADD_OPTION(2, "Novi predujam", 0)
            ' Option 6 is offered only when prescriptions are enabled in the settings and no
            ' prescription has been created from this order yet.
            If G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI And m_SellerOrder.RECEPT_ID = 0 Then
                _frmChoseForm.ADD_OPTION(6, "Novi recept", 0)
            End If

            _frmChoseForm.ADD_OPTION(4, "Dupliciraj nalog", 0)
            _frmChoseForm.ADD_OPTION(5, "Dodavanje kreiranih otpremnica / povratnica kupca", 0)
            _frmChoseForm.ADD_OPTION(7, "Izvezi nalog u telravo datoteku - Valuta: EUR", 0)
            If G_Postavke_LOCAL.EXTERN_SWING <> "" Then
                _frmChoseForm.ADD_OPTION(8, "Izvoz skladišnih dokumenata u SWING", 0)
            End If
            _frmChoseForm.ADD_OPTION(9, "Uplatnica HUB 3A --> eMail", 0)

            ' Adds the print templates stored in the database under group 2. Picking one of them
            ' sets Option_Predlozak_ID instead of a numbered option.
            _frmChoseForm.LoadPredlosci_DB(2)

            ' Option 99 is added last so that Odustani appears at the bottom of the list.
            _frmChoseForm.ADD_OPTION(99, "Odustani", 0)

            If _frmChoseForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Odustani closes the menu without doing anything, even though the dialog returned
                ' OK.
                If _frmChoseForm.OptionChosed = 99 Then Exit Sub

                ' A chosen template takes precedence over the numbered options. When
                ' Option_Predlozak_ID is positive, no numbered branch runs.
                If _frmChoseForm.Option_Predlozak_ID > 0 Then
                    ' Templates are printed only in mode 2. In any other mode the choice is
                    ' silently ignored.
                    If m_mode = 2 Then

                        Dim _Predlozak As New cls_Predlozak(_frmChoseForm.Option_Predlozak_ID)
                        Dim _SaveDir As String = ""
                        ' A template flagged PRE_SAVE is saved into the order's folder. Otherwise
                        ' _SaveDir is still empty at this point and becomes the temp folder.
                        If _Predlozak.PRE_SAVE Then
                            _SaveDir = m_SellerOrder.GetDocumentPath
                        Else
                            If _SaveDir = "" Then
                                _SaveDir = System.IO.Path.GetTempPath
                            End If
                        End If

                        ' The output file name comes from the template's file-name pattern after
                        ' the order's bookmark values have been filled in.
                        Dim _FileName As String = m_SellerOrder.FillBookmarks(_Predlozak.PRE_SAVE_FILENAME)

                        ' Only RDLC templates are handled. Other template types fall through
                        ' without any action.
                        If _Predlozak.IS_RDLC Then
                            m_frmRep = New frm_Report

                            ' The report is prepared from the order and the template file. The
                            ' viewer is shown only if preparation succeeds, and the save and mail
                            ' steps are skipped otherwise.
                            If m_frmRep.ISPIS_Predlozak_SO(m_frmRep.rptViewer.LocalReport, m_SellerOrder, _Predlozak.PATH) Then
                                m_frmRep.ShowDialog()

                                ' Mailing needs a file on disk, so the report is also saved when
                                ' only PRE_SEND_MAIL is set, falling back to the temp folder if no
                                ' folder was found.
                                If _Predlozak.PRE_SAVE Or _Predlozak.PRE_SEND_MAIL Then
                                    If _SaveDir = "" Then
                                        _SaveDir = System.IO.Path.GetTempPath
                                    End If

                                    Dim _PrintManager As New BASE_PrintReport

                                    ' DisplayName is set to the bookmark-filled name before
                                    ' saving, and the mail step below rebuilds the attachment path
                                    ' from that same name.
                                    m_frmRep.rptViewer.LocalReport.DisplayName = _FileName
                                    ' The report is saved into _SaveDir. The mail branch that
                                    ' follows expects the result at _SaveDir\_FileName.pdf.
                                    _PrintManager.Save(m_frmRep.rptViewer.LocalReport, 1, _SaveDir, False)

                                    _PrintManager.Dispose()
                                    m_frmRep.Dispose()

                                    ' A file may have been added to the order's folder, so the
                                    ' count on the Dokumenti button is refreshed.
                                    CheckFiles()
                                End If

                                ' Runs after saving, because the attachment path is built from the
                                ' saved file's location.
                                If _Predlozak.PRE_SEND_MAIL Then
                                    ' The path is built as folder, backslash, name and .pdf, and
                                    ' then every backslash is doubled. For example, D:\Docs\42 and
                                    ' the name Offer give D:\\Docs\\42\\Offer.pdf.
                                    _SaveDir = (_SaveDir & "\" & _FileName & ".pdf").Replace("\", "\\")

                                    Dim _SendMail As New BASE_MAPI
                                    _SendMail.AddAttachment(_SaveDir)
                                    _SendMail.AddRecipientTo(m_SellerOrder.GetMail)

                                    ' Opens the mail client's compose window, addressed to the
                                    ' order's email, with the bookmark-filled title from the
                                    ' template as the subject.
                                    _SendMail.SendMailPopup(m_SellerOrder.FillBookmarks(_Predlozak.PRE_SEND_MAIL_TITLE), "")
                                End If
                            End If
                        Else

                        End If
                    End If
                Else
                    ' Option 1 creates a bill from the order, but only in mode 2. The checks below
                    ' run in order and stop at the first one that fails.
                    If _frmChoseForm.OptionChosed = 1 Then
                        If m_mode = 2 Then
                            Try
                                ' A closed business year blocks creating new documents.
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' At least one of the two sales licences must be registered.
                                If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' If a bill already exists for this order, the user must confirm
                                ' before a further one is created.
                                If m_SellerOrder.BILL_ID > 0 Then
                                    If MessageBox.Show("Iz naloga je već kreiran račun " & m_SellerOrder.BILL_BROJ & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                                End If

                                ' The order is passed as the second argument and the rest are left
                                ' empty. The form reloads only when NewBill reports success.
                                If NewBill(Nothing, m_SellerOrder, Nothing, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                                    RefreshData()
                                End If



                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If
                    ElseIf _frmChoseForm.OptionChosed = 2 Then
                        If m_mode = 2 Then
                            Try
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If m_SellerOrder.BILL_ID > 0 Then
                                    If MessageBox.Show("Iz naloga je već kreiran račun " & m_SellerOrder.BILL_BROJ & "!" & vbNewLine & "Želite li nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                                End If

                                ' SetMode must come before LoadSellerOrderData, so the data is
                                ' loaded into a form already in that mode.
                                Dim _frmAvans As New frm_FIN_Avans
                                _frmAvans.SetMode(3)
                                _frmAvans.LoadSellerOrderData(m_SellerOrder)
                                _frmAvans.ShowDialog()


                                ' The order is reloaded only if the advance form reports a change.
                                If _frmAvans.ISChanged Then
                                    RefreshData()
                                End If
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If
                    ElseIf _frmChoseForm.OptionChosed = 4 Then
                        Try
                            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            LoadSellerOrderArticles(m_SellerOrder)
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    ElseIf _frmChoseForm.OptionChosed = 5 Then
                        Try
                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            If m_SellerOrder.IS_FINAL_STATUS Then
                                MessageBox.Show("Opcija nije dozvoljena za naloge u krajnjem statusu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ' The option is refused only when both links are missing: a company ID
                            ' of 0 and a contact ID equal to Nothing.
                            If m_SellerOrder.COMPANY_ID = 0 And m_SellerOrder.CONTACT_ID.Equals(Nothing) Then
                                MessageBox.Show("Opcija nije dozvoljena za naloge koji nisu vezani za firmu ili kontakt!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ' The date prompt is pre-filled with the current time. Cancelling it
                            ' ends the option without running the transfer.
                            Dim _frmEnter As New frm_HELP_Date_ENTER("Unesite datum do kojega želite prenjeti otpremnice", Now)
                            If _frmEnter.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Dim _SkladFilter As New BASE_FILTER
                                _SkladFilter.DateTo = DateToMaxHour(_frmEnter.CHOSED_VALUE)
                                _SkladFilter.CompanyID = m_SellerOrder.COMPANY_ID
                                _SkladFilter.ContactID = m_SellerOrder.CONTACT_ID
                                _SkladFilter.SO_ID = m_SellerOrder.ID

                                Dim _frmGet As New frm_BASE_DB_Get
                                ' The filter carries the cut-off date, the company, the contact
                                ' and the order ID, and is run as action 6117 through the fetch
                                ' form.
                                _frmGet.SetAction(6117, _SkladFilter)
                                _frmGet.ShowDialog()

                                If _frmGet.isOK Then
                                    ' On success the linked-document counts are fetched again, so
                                    ' the warehouse documents button shows the new total.
                                    GetDocumentsCounts()

                                Else
                                    MessageBox.Show(_frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End If

                                _frmGet.Dispose()
                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try


                    ElseIf _frmChoseForm.OptionChosed = 6 Then
                        If m_mode = 2 Then
                            Try
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If m_SellerOrder.RECEPT_ID > 0 Then
                                    MessageBox.Show("Iz naloga je već kreiran recept " & m_SellerOrder.RECEPT_LABEL & "!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Exit Sub
                                End If

                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' A tax group ID of 0 means it is not configured. The option then
                                ' ends after the optional visit to the administration form, even
                                ' if the user set the group there.
                                If G_Postavke_DB.RCPT_POMAGALO_TAX_ID = 0 Then
                                    If MessageBox.Show("Nije postavljena pdv grupa za pomagala. Želite li otvoriti formu za administraciju", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                                        Dim _frmAdmin As New frm_Admin_SYSTEM_RECEPTI
                                        _frmAdmin.RefreshData()
                                        _frmAdmin.ShowDialog()

                                        _frmAdmin.Dispose()
                                    End If

                                    Exit Sub

                                End If


                                ' The prescription form is put into mode 3 and filled from the
                                ' order before it is shown. The order is reloaded only if
                                ' something changed.
                                Dim _frmRecept As New frm_Recept
                                _frmRecept.SetMode(3)
                                _frmRecept.LoadSO_Data(m_SellerOrder)
                                _frmRecept.ShowDialog()

                                If _frmRecept.ISChanged Then
                                    RefreshData()
                                End If

                                _frmRecept.Dispose()

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If
                    ElseIf _frmChoseForm.OptionChosed = 7 Then
                        ' Option 7 reuses the export handler, which ignores its sender and event
                        ' arguments.
                        btnExport_To_px_file_Click(Nothing, Nothing)
                    ElseIf _frmChoseForm.OptionChosed = 8 Then
                        Try
                            Dim _filterSwing As New BASE_FILTER
                            ' The SWING transfer form receives both the order ID and the order
                            ' label through the filter.
                            _filterSwing.SO_ID = m_SellerOrder.ID
                            _filterSwing.SO_LABEL = m_SellerOrder.SO_LABELA

                            Dim _frmSwingExport As New frm_SWING_TRANSFER(_filterSwing, False)
                            _frmSwingExport.ShowDialog()
                            _frmSwingExport.Dispose()
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    ElseIf _frmChoseForm.OptionChosed = 9 Then
                        Try
                            Dim _FILTER As New BASE_FILTER
                            _FILTER.SO_ID = m_SellerOrder.ID

                            Dim _frmGet As New frm_BASE_DB_Get
                            ' Action 734 is run with a filter holding only the order ID, and the
                            ' returned DataTable feeds the slip report.
                            _frmGet.SetAction(734, _FILTER)
                            _frmGet.ShowDialog()

                            Dim _AttachmentFileName As String
                            Dim _FN As String

                            If _frmGet.isOK Then
                                Dim _dt As DataTable = _frmGet.ResObj

                                ' The slip is saved into the order's folder when one exists, and
                                ' into the temp folder otherwise.
                                _AttachmentFileName = m_SellerOrder.GetDocumentPath
                                If _AttachmentFileName = "" Then
                                    _AttachmentFileName = System.IO.Path.GetTempPath
                                End If

                                Dim _localReport As New LocalReport
                                Dim _PrintManager As New BASE_PrintReport
                                m_frmRep = New frm_Report


                                ' The slip report is built from the fetched table. Saving happens
                                ' only if the report preparation succeeds.
                                If m_frmRep.FIN_ISPIS_Uplatnice(m_frmRep.rptViewer.LocalReport, _dt, True) Then
                                    ' The name holds the current date, so for example a slip saved
                                    ' on 5 March 2024 is named UPLATNICA_20240305. A second slip
                                    ' on the same day gets the same name.
                                    _FN = "UPLATNICA_" & Now.ToString("yyyyMMdd")
                                    m_frmRep.rptViewer.LocalReport.DisplayName = _FN
                                    _PrintManager.Save(m_frmRep.rptViewer.LocalReport, 1, _AttachmentFileName, False)

                                    _PrintManager.Dispose()
                                    m_frmRep.Dispose()
                                End If


                            Else
                                MessageBox.Show(_frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                            _frmGet.Dispose()

                            ' The mail is opened only when a slip name was produced in this run.
                            If _FN <> "" Then
                                ' The attachment path is built the same way as for templates:
                                ' folder, backslash, name and .pdf, with every backslash then
                                ' doubled.
                                _AttachmentFileName = (_AttachmentFileName & "\" & _FN & ".pdf").Replace("\", "\\")

                                Dim _SendMail As New BASE_MAPI
                                _SendMail.AddAttachment(_AttachmentFileName)
                                _SendMail.AddRecipientTo(m_SellerOrder.GetMail)

                                ' The subject is built from the order's NAME followed by " -
                                ' Uplatnica".
                                _SendMail.SendMailPopup("Ugovor: " & m_SellerOrder.NAME & " - Uplatnica", "")
                            End If

                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the order's data, asks the user for a folder, and writes the data to a .px file
    ''' named after the order label and the current time.
    ''' </summary>
    Private Sub btnExport_To_px_file_Click(sender As Object, e As EventArgs)
        Try
            Dim _nalogFILTER As New BASE_FILTER
            _nalogFILTER.ID = m_SellerOrder.ID

            Dim _frmGet As New frm_BASE_DB_Get
            ' Action 514 is run with the order ID in the filter's ID field, and the result object
            ' is passed straight to the export routine.
            _frmGet.SetAction(514, _nalogFILTER)
            _frmGet.ShowDialog()

            If _frmGet.isOK = True Then
                Dim _SaveDir As String

                ' Cancelling the folder dialog ends the export without writing a file.
                Dim _frmFolder As New FolderBrowserDialog
                If _frmFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
                    _SaveDir = _frmFolder.SelectedPath
                Else
                    Exit Sub
                End If

                ' Characters that are not allowed in file names are removed from the trimmed
                ' label. For example, label A/12 at 14:05:09 on 1 March 2024 could give
                ' SO_A12_Export_01_03_2024_14_05_09.px.
                Dim _Path As String = _SaveDir & "\SO_" & RemoveFileIlegalCharacters(m_SellerOrder.SO_LABELA.Trim) & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"

                ' Writes the fetched data to the chosen path. The success message follows only if
                ' this call does not throw.
                Export_SELLER_Order_ToProduxDocument(_Path, _frmGet.ResObj)

                Cursor.Current = Cursors.Default
                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbNewLine & _Path, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                ' On a failed fetch the fetch form's error text is shown, and no folder is asked
                ' for.
                MessageBox.Show(_frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

            _frmGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

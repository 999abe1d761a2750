' Adds the actions menu and the info, history, material, seller-order and grid-settings buttons to
' the service-order form. Each handler reads the loaded order in m_Nalog and the form mode in
' m_mode, opens a modal dialog, and calls RefreshData or SetDataGridAppearence when that dialog
' reports a change. The actions menu either builds a document from a chosen template or runs one
' of five numbered actions: a new bill, an advance, an offer, a duplicate or a SWING export. Most
' actions first check user rights, licence or year-closed settings, and exit early with a message
' when a check fails.
Imports DRATATO
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a chooser of fixed options plus database templates near the cursor, then dispatches on
    ''' the choice. Most branches do nothing unless m_mode is 2. Options 4 and 5 skip that check.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As System.Object, e As System.EventArgs) Handles btnAkcije.Click
        Try

            ' The Using block disposes the chooser on every exit path, including each Exit Sub
            ' further down.
            Using options As New frm_BASE_ChoseFORM(True)
            options.StartPosition = FormStartPosition.Manual
            ' Puts the chooser's right edge at the cursor. For example, a cursor at (800, 300) and
            ' a width of 250 give a top-left corner of (550, 300).
            options.Location = New Point(Cursor.Position.X - options.Width, Cursor.Position.Y)
            options.ADD_OPTION(1, "Novi račun", 0)
            options.ADD_OPTION(2, "Novi predujam", 0)
            options.ADD_OPTION(3, "Nova ponuda", 0)
            options.ADD_OPTION(4, "Dupliciraj nalog", 0)
            ' Option 5 only appears when the local SWING setting is non-empty, so a choice of 5
            ' can only come from that configuration.
            If (G_Postavke_LOCAL.EXTERN_SWING <> "") Then
                options.ADD_OPTION(5, "Izvoz skladišnih dokumenata u SWING", 0)
            End If

            ' Templates load between the fixed options and the cancel entry, so cancel stays last
            ' in the list.
            options.LoadPredlosci_DB(1)

            options.ADD_OPTION(99, "Odustani", 0)

            If (options.ShowDialog = DialogResult.OK) Then
                ' Option 99 and any non-OK dialog result both end the handler without doing
                ' anything.
                If (options.OptionChosed = 99) Then
                    Exit Sub
                End If

                ' A positive template id is tested before OptionChosed, so a chosen template
                ' always overrides the numbered options.
                If (options.Option_Predlozak_ID > 0) Then
                    If (m_mode = 2) Then
                        'PREDLOSCI
                        Dim pred As New cls_Predlozak(options.Option_Predlozak_ID)

                        Dim _filter As New BASE_FILTER()
                        _filter.TIP_ID = pred.EVID_TYPE_ID

                        ' Only the exact Unos right for the template's evidence type passes. Any
                        ' other right value stops the handler here.
                        If (G_Korisnik_Logged.GetEvidencijaRights(_filter.TIP_ID, 0) <> BASE_USER_RIGHTS.Unos) Then
                            MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        Dim new_file As String = ""
                        Dim dir_Path As String = ""


                        ' The order's document folder is the target for both template kinds. An
                        ' empty path is handled only in the non-RDLC branch.
                        dir_Path = m_Nalog.GetDocumentPath()
                        ' RDLC templates are rendered to a PDF named after the report's
                        ' DisplayName. Other templates are copied as files.
                        If (pred.IS_RDLC = True) Then
                            Dim report As New Microsoft.Reporting.WinForms.LocalReport()
                            Dim mod_Report As New frm_Report()

                            If (mod_Report.SER_ISPIS_PredlozakServisniNalog(report, m_Nalog, pred) = True) Then
                                Dim mod_Print As New BASE_PrintReport()
                                ' Prevents overwriting an existing PDF. When one exists, the user
                                ' is told and nothing is printed.
                                If (System.IO.File.Exists(dir_Path & "\" & report.DisplayName & ".PDF")) Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    mod_Print.PrintReport(report, mod_Print.bw_ADDITIONAL_PRINT, dir_Path, "")
                                End If
                            End If
                        Else
                            ' This inner Catch covers only the file-template branch. Errors
                            ' elsewhere fall to the outer Catch at the end of the handler.
                            Try

                                If dir_Path <> "" Then

                                    If (dir_Path <> "") Then
                                        Dim form_ As New frm_Base_DocumentLista(dir_Path, True, True, False)

                                        ' The copy keeps the template's own file name. Using the
                                        ' same template twice for one order therefore hits the
                                        ' existence check below.
                                        Dim file_info As New FileInfo(pred.PATH)
                                        Dim full_name As String = file_info.Name
                                        Dim Extension As String = file_info.Extension
                                        ' Removes the extension from the name. For example, Name
                                        ' "Ugovor.docx" with Extension ".docx" gives "Ugovor".
                                        Dim fileName As String = full_name.Substring(0, full_name.Length - Extension.Length)

                                        new_file = dir_Path & "\" & full_name
                                        ' This warning stops the flow. A failed copy below shows
                                        ' its error and stops the flow as well.
                                        If (File.Exists(new_file) = True) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Sub
                                        End If

                                        Dim copy_res As ResultStruct = mod_IO_Files.CopyFile(pred.PATH, new_file)
                                        If (copy_res.iCodeID <> 1) Then
                                            MessageBox.Show(copy_res.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            Exit Sub
                                        End If

                                    End If

                                    ' A record is inserted when either the template's type id or
                                    ' its kind id is positive. It links the order ID, both ids and
                                    ' the copied file's path.
                                    If (pred.EVID_TYPE_ID > 0 Or pred.EVID_VRSTA_ID > 0) Then
                                        Dim evid As New cls_EVIDENCIJA()
                                        evid.USER_ID_ODRADIO = G_Korisnik_Autentificated.ID
                                        evid.DATUM_DOCUMENTA = Now
                                        evid.DATUM_KREIRANJA = Now
                                        evid.SN_ID = m_Nalog.ID
                                        evid.TIP_ID = pred.EVID_TYPE_ID
                                        evid.EV_ID = pred.EVID_VRSTA_ID
                                        evid.PATH = new_file
                                        evid.Insert()
                                    End If

                                    ' Opens the copied file with the shell, so the application
                                    ' registered for its extension handles it.
                                    If File.Exists(new_file) Then
                                        Dim process As New System.Diagnostics.Process
                                        Dim startInf As New System.Diagnostics.ProcessStartInfo(new_file)
                                        startInf.UseShellExecute = True
                                        startInf.WindowStyle = ProcessWindowStyle.Normal
                                        process.StartInfo = startInf
                                        process.Start()
                                    End If
                                Else
                                    ' Reached when the order has no document folder. The user may
                                    ' open the system administration form to set one.
                                    Dim str_mess As String = "Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?"
                                    If (MessageBox.Show(str_mess, "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                                        Dim form As New frm_Admin_SYSTEM_SERVIS()
                                        form.RefreshData()
                                        form.ShowDialog()
                                        form.Dispose()
                                    End If
                                End If

                            Catch ex As Exception
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If


                Else
                    ' Option 1 checks, in order: closed year, sales licence, bill rights, an
                    ' existing bill and the responsible-user rule. Only then does it create the
                    ' bill.
                    If (options.OptionChosed = 1) Then
                        If (m_mode = 2) Then
                            Try
                                If (G_Postavke_DB.SYS_YEAR_CLOSED = True) Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' Blocks only when neither licence flag is registered. Either one
                                ' alone is enough to continue.
                                If (G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False) Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False) Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' An order that already has a bill needs an explicit Yes before
                                ' another one is made from it.
                                If (m_Nalog.BILL_ID > 0) Then
                                    If (MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes) Then
                                        Exit Sub
                                    End If
                                End If

                                ' With the setting on, an order whose USR_ID_ODRADIO is 0 cannot
                                ' be billed. For example, setting True and id 0 stops here, while
                                ' setting True and id 5 continues.
                                If (G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = True And m_Nalog.USR_ID_ODRADIO = 0) Then
                                    MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                ' The order is passed as NewBill's third argument. Status update
                                ' and refresh happen only when NewBill returns True.
                                If (NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) = True) Then
                                    If (G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0) Then
                                        ' A failed status update gets its own message, so
                                        ' RefreshData below still runs.
                                        Try
                                            m_Nalog.UpdateStatus()
                                        Catch ex As Exception
                                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                                        End Try
                                    End If

                                    Call RefreshData()
                                End If

                            Catch ex As Exception
                                Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If

                    ElseIf (options.OptionChosed = 2) Then
                        If (m_mode = 2) Then
                            Try
                                If (G_Postavke_DB.SYS_YEAR_CLOSED = True) Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If (G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False) Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False) Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If (m_Nalog.BILL_ID > 0) Then
                                    If (MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes) Then
                                        Exit Sub
                                    End If
                                End If

                                Dim form As New frm_FIN_Avans()
                                form.SetMode(3)
                                form.LoadSN_Data(m_Nalog)
                                form.ShowDialog()

                                If (form.ISChanged = True) Then
                                    Call RefreshData()
                                End If
                            Catch ex As Exception
                                Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try

                        End If
                    ElseIf (options.OptionChosed = 3) Then
                        ' Option 3 needs only the offer right. It does not check the year or
                        ' licence.
                        If (m_mode = 2) Then
                            Try

                                If (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False) Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' When an offer already exists, the user can open it. No second
                                ' offer is created on this path.
                                If (m_Nalog.OFFER_ID > 0) Then
                                    If (MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbNewLine & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                                        Call ShowOfferDetail(m_Nalog.OFFER_ID)
                                    End If

                                Else
                                    Dim form As New frm_FIN_Offer(0)
                                    form.LoadServisniNalogArticles(m_Nalog, True)
                                    form.ShowDialog()
                                    If (form.ISChanged = True) Then
                                        Call RefreshData()
                                    End If

                                End If
                            Catch ex As Exception
                                Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If
                    ElseIf (options.OptionChosed = 4) Then
                        Try
                            DuplicateNalog(m_Nalog)

                        Catch ex As Exception
                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    ElseIf (options.OptionChosed = 5) Then
                        ' Option 5 passes the order's ID and number as the filter for the SWING
                        ' transfer dialog.
                        Try
                            Dim _filter As New BASE_FILTER()

                            _filter.SERVISNI_NALOG_ID = m_Nalog.ID
                            _filter.SERVISNI_NALOG = m_Nalog.BROJNALOGA
                            Dim art_form As New frm_SWING_TRANSFER(_filter, False)
                            art_form.ShowDialog()
                            art_form.Dispose()
                        Catch ex As Exception
                            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                End If

            End If
            End Using

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shows who created the order and when, placed like the chooser with its right edge at the
    ''' cursor. Nothing opens in mode 3, and exceptions are caught without any message.
    ''' </summary>
    Private Sub btnInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnInfo.Click
        Try
            If m_mode <> 3 Then
                Dim infoForm As New frm_BASE_CreationInfo(m_Nalog.USER_CREATED, m_Nalog.DATE_CREATED)
                infoForm.StartPosition = FormStartPosition.Manual
                infoForm.Location = New Point(Cursor.Position.X - infoForm.Width, Cursor.Position.Y)
                infoForm.ShowDialog()
                infoForm.Dispose()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads a material recap for a saved order through the database-fetch dialog, then shows it in
    ''' a read-only grid. An order with ID 0 is ignored.
    ''' </summary>
    Private Sub btnHistory_Click(sender As System.Object, e As System.EventArgs) Handles btnHistory.Click
        Try
            If (m_Nalog.ID = 0) Then Exit Sub

            ' The recap needs the rekap-report right, checked before any database work.
            If (G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim dt As DataTable

            Dim _filter As New BASE_FILTER()
            Dim dbGet As New frm_BASE_DB_Get()

            _filter.SERVISNI_NALOG_ID = m_Nalog.ID

            dbGet.SetAction(BASE_DB_Actions.SER_GET_SERVISNI_NALOG_MATERIAL_REKAP, _filter)
            dbGet.ShowDialog()

            ' isOK tells whether the fetch succeeded. On failure, m_bw_ErrMess carries the error
            ' text shown to the user.
            If (dbGet.isOK = True) Then
                dt = dbGet.ResObj
                Dim Grid As New frm_ITEM_GRID(BASE_GRID_TYPES.Rekap, dt, False, True, Nothing, True, False, False, False)
                Grid.StartPosition = FormStartPosition.Manual
                Grid.Location = New Point(Cursor.Position.X - Grid.Width, Cursor.Position.Y)
                Grid.ShowDialog()
                Grid.Dispose()
            Else
                MessageBox.Show(dbGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dbGet.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a seller order for the order's company. The filter has user 0 and an
    ''' empty user name, with payment index 1.
    ''' </summary>
    Private Sub btnListSO_Click(sender As System.Object, e As System.EventArgs) Handles btnListSO.Click
        Try

            Dim _filterStruct As New BASE_FILTER
            _filterStruct.KorisnikID = 0
            _filterStruct.Korisnik = ""
            _filterStruct.IS_PLACANJE = True 'pokusaj placanja po SO
            _filterStruct.PLACANJE_INDEX = 1 'svi dokumenti
            _filterStruct.CompanyID = m_Nalog.COMPANY_ID
            _filterStruct.CompanyName = m_Nalog.COMPANY_NAME

            Dim form As New frm_FIN_SellerOrderList_Administration(_filterStruct, True)

            If form.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The order's SO_ID and the label change only when the list returns OK and has an
                ' active row. This handler changes nothing else.
                If form.grdItems.ActiveRow IsNot Nothing Then
                    m_Nalog.SO_ID = form.CHOSED_ID
                    lblSO.Text = form.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the order's materials in organized form and shows them in a grid. Unlike the history
    ''' button, it does not test for ID 0 first.
    ''' </summary>
    Private Sub btnMaterialDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnMaterialDetails.Click
        Try
            Dim _filter As New BASE_FILTER
            _filter.SERVISNI_NALOG_ID = m_Nalog.ID

            Dim db_Arts As New frm_BASE_DB_Get()
            db_Arts.SetAction(BASE_DB_Actions.SER_GET_SERVISNI_NALOG_MATERIAL_ORGANIZED, _filter)
            db_Arts.ShowDialog()
            If db_Arts.isOK Then
                Dim data_art As DataTable = db_Arts.ResObj
                Dim art_Form As New frm_ITEM_GRID(BASE_GRID_TYPES.SER_Nalog_MATERIAL_ORGANIZED, data_art, True, False, Nothing, False, False, False, False)
                art_Form.ShowDialog()
                art_Form.Dispose()
            Else
                MessageBox.Show(db_Arts.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            db_Arts.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Grid appearance is reapplied only when the settings dialog returns OK.
    ''' </summary>
    Private Sub btnGridSettings_Click_1(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim form As New frm_GRID_SETTINGS(False)

            If (form.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Call SetDataGridAppearence()
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

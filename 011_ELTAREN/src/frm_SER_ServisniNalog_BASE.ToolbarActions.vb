' Handles the toolbar buttons of the service-order form. The actions button shows a pop-up option
' list that creates an invoice, an advance invoice, an offer, a duplicate order, or a document
' from a template. Other buttons open the bill list, POS printing, the recapitulation grid,
' organisation-unit selection and item deletion. Every handler works on the shared m_Nalog order.
' Many handlers first check the logged-in user's rights, licences or settings and stop with a
' message box when a check fails. When a child form reports ISChanged, the handler calls
' RefreshData to reload the form. Each handler catches its own exceptions and shows them.
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

#Region "ToolBar Events"

    ''' <summary>
    ''' Builds the option list from fixed ids 1–4, database templates and the cancel id 99, then
    ''' branches on the result. The template branch is tested before OptionChosed 1–4, so a positive
    ''' Option_Predlozak_ID wins. Options 1–3 and templates act only when m_mode = 2. Option 4
    ''' (duplicate) runs in any mode.
    ''' </summary>
    Private Sub btnAkcije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAkcije.Click
        'KREIRAJ DOKUMENT
        Try
            Dim OptionsList As New frm_BASE_ChoseFORM(True)
            OptionsList.StartPosition = FormStartPosition.Manual
            ' Places the dialog's top-right corner at the cursor. For example, with the cursor at
            ' (800, 300) and a width of 250, the left edge lands at 550.
            OptionsList.Location = New Point(Cursor.Position.X - OptionsList.Width, Cursor.Position.Y)
            OptionsList.ADD_OPTION(1, "Novi račun", 0)
            OptionsList.ADD_OPTION(2, "Novi predujam", 0)

            OptionsList.ADD_OPTION(3, "Nova ponuda", 0)

            OptionsList.ADD_OPTION(4, "Dupliciraj nalog", 0)

            ' Template rows loaded with argument 7 appear between the fixed options and the cancel
            ' entry. Picking one sets Option_Predlozak_ID.
            OptionsList.LoadPredlosci_DB(7)
            OptionsList.ADD_OPTION(99, "Odustani", 0)
            If OptionsList.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim file_ID As String
                ' Choosing 99 cancels even though the dialog returned OK.
                If OptionsList.OptionChosed = 99 Then
                    Exit Sub
                ElseIf OptionsList.Option_Predlozak_ID > 0 Then
                    If m_mode = 2 Then
                        Dim Predlozak As cls_Predlozak = New cls_Predlozak(OptionsList.Option_Predlozak_ID)
                        ''NOVA KONTROLA PRAVA KORISNIKA
                        Dim filter As New BASE_FILTER
                        filter.TIP_ID = Predlozak.EVID_TYPE_ID
                        If filter.TIP_ID > 0 Then
                            ' Only a rights value of exactly 2 lets the user continue; any other
                            ' value blocks. Templates whose EVID_TYPE_ID is 0 or less skip this
                            ' check.
                            Dim Res As Integer = G_Korisnik_Logged.GetEvidencijaRights(filter.TIP_ID)
                            If Res <> 2 Then
                                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If
                        file_ID = ""
                        ' The order's document folder is the target of both branches: the RDLC
                        ' report and the file copy.
                        Dim path As String = m_Nalog.GetDocumentPath()

                        If Predlozak.IS_RDLC Then
                            Dim FRMreport As frm_Report = New frm_Report
                            ' The RDLC branch fills the report from the order and the template.
                            ' Nothing more happens if SER_ISPIS_PredlozakServisniNalog returns
                            ' False.
                            If FRMreport.SER_ISPIS_PredlozakServisniNalog(FRMreport.rptViewer.LocalReport, m_Nalog, Predlozak) Then
                                Dim cpr As New BASE_PrintReport
                                ' Looks for DisplayName plus ".pdf" in the same folder later
                                ' passed to PrintReport, so a report that already has that file is
                                ' not printed again. The form is disposed before returning.
                                If IO.File.Exists(path & "\" & FRMreport.rptViewer.LocalReport.DisplayName & ".pdf") Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    FRMreport.Dispose()
                                    Exit Sub
                                End If
                                cpr.PrintReport(FRMreport.rptViewer.LocalReport, 0, path, "")
                                ' The preview is shown only after PrintReport. CheckFiles runs
                                ' after the preview is closed and disposed.
                                FRMreport.ShowDialog()
                                FRMreport.Dispose()
                                CheckFiles()
                            End If
                        Else
                            Try
                                ' Non-RDLC templates are files copied into the order folder. An
                                ' empty folder path goes to the administration prompt in the Else
                                ' branch.
                                If path <> "" Then
                                    If path <> "" Then
                                        Dim FRMlistDocummentJSAPP As New frm_Base_DocumentLista(path, True, True, False)
                                        Dim FileInfo As New IO.FileInfo(Predlozak.PATH)
                                        Dim fileName As String = FileInfo.Name
                                        Dim fileExtension As String = FileInfo.Extension
                                        Dim fileNameWithoutExtension As String = fileName.Substring(0, fileName.Length - fileExtension.Length)
                                        ' Keeps the template's own file name. For example, a
                                        ' template Ponuda.docx and an order folder X give file_ID
                                        ' X\Ponuda.docx, so two templates with the same file name
                                        ' collide here.
                                        file_ID = path & "\" & fileName
                                        If IO.File.Exists(file_ID) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Sub
                                        End If
                                        ' An iCodeID of 1 counts as success. Any other code shows
                                        ' sMessage and returns before the evidence record is
                                        ' written or the file is opened.
                                        Dim Res As ResultStruct = CopyFile(Predlozak.PATH, file_ID)
                                        If Res.iCodeID <> 1 Then
                                            MessageBox.Show(Res.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            Exit Sub
                                        End If
                                    End If

                                    ' An evidence record is written only when the template carries
                                    ' a type id or a kind id. Both dates get the current time, and
                                    ' PATH points at the copied file. The user id comes from
                                    ' G_Korisnik_Autentificated, while the rights check above used
                                    ' G_Korisnik_Logged.
                                    If Predlozak.EVID_TYPE_ID > 0 Or Predlozak.EVID_VRSTA_ID > 0 Then
                                        'ZABILJEZI EVIDENCIJU
                                        Dim ev As New cls_EVIDENCIJA
                                        ev.USER_ID_ODRADIO = G_Korisnik_Autentificated.ID
                                        ev.DATUM_DOCUMENTA = Now
                                        ev.DATUM_KREIRANJA = Now
                                        ev.SN_ID = m_Nalog.ID
                                        ev.TIP_ID = Predlozak.EVID_TYPE_ID
                                        ev.EV_ID = Predlozak.EVID_VRSTA_ID
                                        ev.PATH = file_ID
                                        ev.Insert()
                                    End If
                                    ' Opens the copy through shell execute, so the application
                                    ' associated with its extension opens it. Disposing the
                                    ' Process right after Start does not close that application.
                                    If IO.File.Exists(file_ID) Then
                                        Dim p As New System.Diagnostics.Process
                                        Dim psi As New System.Diagnostics.ProcessStartInfo(file_ID)
                                        psi.UseShellExecute = True
                                        psi.WindowStyle = ProcessWindowStyle.Normal
                                        p.StartInfo = psi
                                        p.Start()
                                        p.Dispose()
                                    End If
                                Else
                                    ' With no storage path configured, the user can open the
                                    ' system administration form. The document is not created in
                                    ' this case.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        Dim adminForm As New frm_Admin_SYSTEM_SERVIS
                                        adminForm.RefreshData()
                                        adminForm.ShowDialog()
                                        adminForm.Dispose()
                                    End If
                                End If
                            Catch ex As Exception
                                ' Errors in the template branch are reported here, so they do not
                                ' reach the outer handler.
                                MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                ElseIf OptionsList.OptionChosed = 1 Then
                    'IZRADA IZLAZNOG RAČUNA
                    If m_mode = 2 Then
                        Try
                            ' Invoice creation checks, in order: closed year, licence, bill
                            ' rights, an existing bill, and the responsible user. The first
                            ' failure stops with a message.
                            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                MessageBox.Show(mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' Passes when at least one of the sales or retail licences is
                            ' registered.
                            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If m_Nalog.BILL_ID > 0 Then
                                ' An existing bill only asks for confirmation. Answering Yes goes
                                ' on to create another one.
                                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine + "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                    Exit Sub
                                End If
                            End If
                            ' Applies only when the setting requires a responsible user and
                            ' USR_ID_ODRADIO is still 0.
                            If G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL And m_Nalog.USR_ID_ODRADIO = 0 Then
                                MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ' Passes the order as the third argument, with every other argument
                            ' Nothing or False. Only a True result leads to the status update and
                            ' refresh.
                            Dim Res As Boolean = NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing)

                            If Res Then
                                ' The status is updated only when a local default invoiced-status
                                ' id is set. A failure there is shown on its own, so RefreshData
                                ' still runs.
                                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                                    Try
                                        m_Nalog.UpdateStatus()
                                    Catch ex As Exception
                                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                                    End Try
                                End If
                                Me.RefreshData()
                            End If


                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf OptionsList.OptionChosed = 2 Then
                    'IZRADI AVANSNI RAČUN
                    If m_mode = 2 Then
                        Try
                            ' The advance invoice repeats the first four checks of the invoice
                            ' path, but not the responsible-user check. It then opens
                            ' frm_FIN_Avans in mode 3, prefilled from the order.
                            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                MessageBox.Show(mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If m_Nalog.BILL_ID > 0 Then
                                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine + "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                    Exit Sub
                                End If
                            End If
                            Dim res As New frm_FIN_Avans
                            res.SetMode(3)
                            res.LoadSN_Data(m_Nalog)
                            res.ShowDialog()
                            If res.ISChanged Then
                                Me.RefreshData()
                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If


                ElseIf OptionsList.OptionChosed = 3 Then
                    'IZRADI PONUDU
                    If m_mode = 2 Then
                        Try

                            ' The offer path checks only offer rights, with no closed-year or
                            ' licence check.
                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' When an offer already exists, the user can only open it; no second
                            ' offer is created from this order. Otherwise a new offer is built
                            ' from the order's articles.
                            If m_Nalog.OFFER_ID > 0 Then
                                If MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbNewLine + "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    ShowOfferDetail(m_Nalog.OFFER_ID)
                                End If
                            Else
                                Dim res As New frm_FIN_Offer(0)
                                res.LoadServisniNalogArticles(m_Nalog, True)

                                res.ShowDialog()
                                If res.ISChanged Then
                                    Me.RefreshData()
                                End If
                            End If

                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf OptionsList.OptionChosed = 4 Then
                    Try
                        ' Duplication has its own error display, separate from the outer handler.
                        DuplicateNalog(m_Nalog)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRacuni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacuni.Click
        'LISTA IZLAZNIH RACUNA
        Try
            ' The bill list is limited to this order. Its ISChanged flag is copied to this form
            ' before the same status update and refresh used after invoicing.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim res As New frm_FIN_BillList(False, Nothing, Nothing, Nothing, m_Nalog)

            res.ShowDialog()
            If res.ISChanged Then
                ISChanged = True
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
                Me.RefreshData()
            End If
            ' Disposed on both paths once the dialog has closed.
            res.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_POS_Click(sender As Object, e As EventArgs) Handles btnPrint_POS.Click
        Try
            ' Opens the POS print dialog with print option 16 and the current order.
            Dim res As New frm_PUBLIC_print_POS("ISPIS SERVISNE PRIMKE", -1)

            Dim REP As New FIN_REPORT
            REP.SN = m_Nalog
            res.SetPrintOptions(16, m_Nalog)
            res.ShowDialog()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnRekapitulacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekapitulacija.Click
        'REKAPITULACIJA DOKUMENTA
        Try
            ' Requires the recapitulation-report right before any database work.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The filter carries the order id and INDEX 2. frm_BASE_DB_Get runs the
            ' GetSERVISNI_NALOG_REZ action while showing itself as a dialog.
            Dim filter As New BASE_FILTER
            filter.SERVISNI_NALOG_ID = m_Nalog.ID
            filter.INDEX = 2
            Dim res As New frm_BASE_DB_Get
            res.SetAction(BASE_ACTION.GetSERVISNI_NALOG_REZ, filter)
            res.ShowDialog()
            If res.isOK Then
                ' On success ResObj is treated as a DataSet, and only its first table is shown in
                ' grid 18.
                Dim ds As DataSet = res.ResObj
                Dim form As New frm_ITEM_GRID(18, ds.Tables(0), True, False, Nothing, False, False, False, False)

                form.ShowDialog()
                form.Dispose()
            Else
                ' On failure the dialog's m_bw_ErrMess text is shown instead.
                MessageBox.Show(res.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            res.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


#Region "OrganisationUnit"
    Private Sub btnListOrganizationUnits_Click(sender As Object, e As EventArgs) Handles btnListOrganizationUnits.Click
        'LISTA ORGANIZACIONIH JEDINICA
        Try
            ' The unit is taken only when the dialog returns OK and its grid has an active row.
            ' The handler sets the label and m_Nalog.OrganisationUnitID but does not save the
            ' order itself.
            Dim list As New frm_BASE_OrganisationUnitLista(True)
            If list.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not list.grdImputs.ActiveRow Is Nothing Then
                    lblOrganizationUnit.Text = list.CHOSED_NAME
                    m_Nalog.OrganisationUnitID = list.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub

    Private Sub btnDelete_Click_1(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim i As Integer
        Try
            ' Deleting is refused when a bill already exists and the local setting does not allow
            ' changing billed orders.
            If m_Nalog.BILL_ID > 0 And Not G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim OptionsList As New frm_BASE_ChoseFORM(True)

            OptionsList.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
            OptionsList.ADD_OPTION(2, "Brisanje svih stavki", 0)
            OptionsList.ADD_OPTION(3, "Odustani", 0)
            If OptionsList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Choice 3 cancels. When m_mode is 2 the handler also returns without deleting
                ' anything.
                If OptionsList.OptionChosed = 3 Then
                    Exit Sub
                ElseIf m_mode = 2 Then
                    Exit Sub
                End If

                If OptionsList.OptionChosed = 1 Then

                    If Not grdStavke.ActiveRow Is Nothing Then
                        ' Rows are marked through their DELETED cell rather than removed, so they
                        ' stay in the data source. Nothing happens if no grid row is active.
                        grdStavke.ActiveRow.Cells("DELETED").Value = True
                        ISChanged = True
                        ' Focus moves to the grid before UpdateData in both deletion paths.
                        ActiveControl = grdStavke
                        grdStavke.UpdateData()
                    End If

                ElseIf OptionsList.OptionChosed = 2 Then

                    ' Marks every row of m_dtDataSource, including rows already flagged as
                    ' deleted.
                    For i = 0 To m_dtDataSource.Rows.Count - 1
                        m_dtDataSource.Rows(i)("DELETED") = True
                    Next

                    ISChanged = True
                    ActiveControl = grdStavke
                    grdStavke.UpdateData()
                End If
            End If
        Catch ex As Exception
            ' Errors pass through GetErrorMessage and appear as an information box, not an error
            ' box.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class

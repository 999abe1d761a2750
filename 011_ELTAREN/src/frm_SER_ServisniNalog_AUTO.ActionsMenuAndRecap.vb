' Adds two button handlers and a helper to the service-order form. The actions button opens a
' chooser at the mouse pointer. It then runs one of these: a document template, a bill, an
' advance, an offer, a duplicate, a mail or an export. The recap button fetches a dataset through
' a database-fetch form and shows its first table in a grid. The branches share the form's m_Nalog
' and m_mode. Most act only when m_mode is 2, and several call RefreshData after a child form
' reports a change.
Imports DRATATO
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_IO_Files
Imports System.Security
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors


Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

#Region "Declare"


#End Region

    ''' <summary>
    ''' The chooser gets fixed option IDs 1 to 6 and 99, plus the templates added by
    ''' LoadPredlosci_DB(7). Nothing happens unless the dialog returns OK. After OK, ID 99 returns
    ''' at once. A positive Option_Predlozak_ID takes the template branch. Otherwise OptionChosed
    ''' picks the fixed action. Exceptions not caught inside a branch end in the outer Catch.
    ''' </summary>
    Private Sub btnAkcije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAkcije.Click
        Try

            Dim frm As New frm_BASE_ChoseFORM(True)
            frm.StartPosition = FormStartPosition.Manual
            ' The chooser's top-right corner sits at the pointer, because its left edge is the
            ' cursor X minus its width. For example, a cursor at (800, 300) with a width of 250
            ' gives a Location of (550, 300). Location only takes effect because StartPosition is
            ' Manual.
            frm.Location = New Point((System.Windows.Forms.Cursor.Position.X) - frm.Width, System.Windows.Forms.Cursor.Position.Y)
            frm.ADD_OPTION(1, "Novi račun", 0)
            frm.ADD_OPTION(2, "Novi predujam", 0)
            frm.ADD_OPTION(3, "Nova ponuda", 0)
            frm.ADD_OPTION(4, "Dupliciraj nalog", 0)
            frm.ADD_OPTION(5, "Slanje detalja naloga mailom - odgovornom korisniku", 0)
            frm.ADD_OPTION(6, "Izvezi nalog u produx datoteku - Valuta: EUR", 0)
            ' A template is recognised later by Option_Predlozak_ID, not by OptionChosed. This is
            ' why that test comes before the fixed option numbers.
            frm.LoadPredlosci_DB(7)
            frm.ADD_OPTION(99, "Odustani", 0)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.OptionChosed = 99 Then Return
                ' Because this test comes first, a positive template ID wins over any value in
                ' OptionChosed.
                If frm.Option_Predlozak_ID > 0 Then

                    ' Templates run only in mode 2. In other modes this branch ends without a
                    ' message, as do options 1, 2 and 3.
                    If m_mode = 2 Then
                        Dim lPredlozak As New cls_Predlozak(frm.Option_Predlozak_ID)
                        Dim filter_rights As New BASE_FILTER
                        ' The template's evidence type decides the rights check. When TIP_ID is
                        ' zero or less, no check is made.
                        filter_rights.TIP_ID = lPredlozak.EVID_TYPE_ID

                        '----PROVJERA DA LI KORISNIK IMA OVLASTI NA TIP EVIDENCIJE
                        If filter_rights.TIP_ID > 0 Then
                            ' Only a rights value of 2 lets the template run. Any other value
                            ' shows the message and leaves.
                            If G_Korisnik_Logged.GetEvidencijaRights(filter_rights.TIP_ID, 0) <> 2 Then
                                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        Dim s_LOCAL_FILE_PATH As String = ""
                        ' Both template paths build file names as s_PATH & "\" & name inside the
                        ' order's document folder.
                        Dim s_PATH = m_Nalog.GetDocumentPath
                        ' RDLC templates are rendered as a report. Any other template is copied as
                        ' a file into the document folder.
                        If lPredlozak.IS_RDLC Then
                            Dim lFrm As New frm_Report
                            Dim lLocalReport As Microsoft.Reporting.WinForms.LocalReport = lFrm.rptViewer.LocalReport
                            ' Only a True result goes on. On False, no message is shown and the
                            ' viewer is not opened.
                            Dim lRes As Boolean = lFrm.SER_ISPIS_PredlozakServisniNalog(lLocalReport, m_Nalog, lPredlozak)
                            If lRes Then
                                Dim lPrintReport As New BASE_PrintReport
                                ' The duplicate test uses the report's DisplayName plus ".pdf".
                                ' For example, DisplayName "Nalog_12" in folder "D:\Docs" tests
                                ' "D:\Docs\Nalog_12.pdf". If that file exists, nothing is printed
                                ' and the viewer stays closed.
                                If IO.File.Exists(s_PATH & "\" & lLocalReport.DisplayName & ".pdf") = True Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    lPrintReport.PrintReport(lLocalReport, 0, s_PATH, "")
                                    lFrm.ShowDialog()
                                    lFrm.Dispose()
                                    ' CheckFiles runs only on the report path, after the viewer is
                                    ' closed and disposed.
                                    CheckFiles()
                                End If
                            End If
                        Else
                            Try
                                ' An empty document path goes to the Else branch, where the admin
                                ' form is offered. No file is copied, no record is written and no
                                ' process starts.
                                If s_PATH <> "" Then


                                    If s_PATH <> "" Then
                                        Dim lFrmList As New frm_Base_DocumentLista(s_PATH, True, True, False)
                                        Dim FIle As New IO.FileInfo(lPredlozak.PATH)
                                        Dim Naziv As String = FIle.Name
                                        Dim Extenzija As String = FIle.Extension
                                        Dim Ime As String = Naziv.Substring(0, Naziv.Length - Extenzija.Length)
                                        ' The copy keeps the template's file name. For example,
                                        ' template "\\srv\tpl\Zapisnik.docx" and folder
                                        ' "D:\Docs\N12" give "D:\Docs\N12\Zapisnik.docx". So the
                                        ' same template can be applied only once per order folder.
                                        s_LOCAL_FILE_PATH = s_PATH & "\" & Naziv
                                        ' An existing file is kept: nothing is copied over it and no
                                        ' second record is written.
                                        If IO.File.Exists(s_LOCAL_FILE_PATH) = True Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Sub
                                        End If

                                        Dim Copied = CopyFile(lPredlozak.PATH, s_LOCAL_FILE_PATH)
                                        ' Code 1 is the only success result. On failure the
                                        ' message is shown and no evidence record is inserted.
                                        If Copied.iCodeID <> 1 Then
                                            MessageBox.Show(Copied.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            Exit Sub
                                        End If
                                    End If
                                    ' A record is written when either the type ID or the kind ID
                                    ' is positive. It links the order ID and the copied path, and
                                    ' sets both dates to the same Now. The user comes from
                                    ' G_Korisnik_Autentificated, while the rights check above used
                                    ' G_Korisnik_Logged.
                                    If lPredlozak.EVID_TYPE_ID > 0 Or lPredlozak.EVID_VRSTA_ID > 0 Then
                                        Dim ev As New cls_EVIDENCIJA
                                        ev.USER_ID_ODRADIO = G_Korisnik_Autentificated.ID
                                        ev.DATUM_DOCUMENTA = Now
                                        ev.DATUM_KREIRANJA = Now
                                        ev.SN_ID = m_Nalog.ID
                                        ev.TIP_ID = lPredlozak.EVID_TYPE_ID
                                        ev.EV_ID = lPredlozak.EVID_VRSTA_ID
                                        ev.PATH = s_LOCAL_FILE_PATH
                                        ev.Insert()
                                    End If
                                    ' With UseShellExecute True, the copied file opens in whatever
                                    ' the shell associates with its extension. It opens only if
                                    ' the file exists at that point.
                                    If IO.File.Exists(s_LOCAL_FILE_PATH) Then
                                        Dim lProc As New Process
                                        Dim sInfo As New System.Diagnostics.ProcessStartInfo(s_LOCAL_FILE_PATH)
                                        sInfo.UseShellExecute = True
                                        sInfo.WindowStyle = ProcessWindowStyle.Normal
                                        lProc.StartInfo = sInfo
                                        lProc.Start()
                                    End If
                                Else
                                    ' After the admin form closes, the handler does not retry. The
                                    ' user must pick the template again.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        Dim lFrm As New frm_Admin_SYSTEM_SERVIS
                                        lFrm.RefreshData()
                                        lFrm.ShowDialog()
                                        lFrm.Dispose()
                                    End If

                                End If
                            Catch ex As Exception
                                ' Errors in the non-RDLC template path are shown here with a
                                ' localized caption and do not reach the outer handler.
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        End If
                    End If

                ElseIf frm.OptionChosed = 1 Then

                    ' The guards run in order and each one shows a message and leaves: closed
                    ' year, licence, bill rights, existing bill, responsible user. NewBill is
                    ' reached only when all of them pass.
                    If m_mode = 2 Then

                        Try
                            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            End If
                            ' With And, the check fails only when both licence flags are False.
                            ' Either registered module is enough.
                            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            If m_Nalog.BILL_ID > 0 Then
                                ' A positive BILL_ID means a bill is already linked. Only a Yes
                                ' answer goes on, so a further bill can be made on purpose.
                                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                            End If
                            ' When the setting is on, an order whose USR_ID_ODRADIO is 0 cannot be
                            ' billed.
                            If G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL And m_Nalog.USR_ID_ODRADIO = 0 Then
                                MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            End If

                            ' NewBill gets only the order, with Nothing, False or 0 in the other
                            ' arguments. The status update and refresh run only when it returns
                            ' True.
                            If NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                                ' The status is updated only when the local factured-status
                                ' setting is positive. If UpdateStatus fails, the error is shown
                                ' but RefreshData still runs.
                                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                                    Try
                                        Me.m_Nalog.UpdateStatus()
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

                ElseIf frm.OptionChosed = 2 Then

                    ' Option 2 repeats option 1's year, licence, rights and existing-bill checks,
                    ' but not the responsible-user check.
                    If m_mode = 2 Then
                        Try
                            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            End If
                            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            If m_Nalog.BILL_ID > 0 Then
                                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                            End If

                            Dim lFrm As New frm_FIN_Avans
                            ' The advance form is put in mode 3 and loaded with this order. The
                            ' order is refreshed only if that form reports ISChanged.
                            lFrm.SetMode(3)
                            lFrm.LoadSN_Data(Me.m_Nalog)
                            lFrm.ShowDialog()
                            If lFrm.ISChanged Then
                                RefreshData()
                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                ElseIf frm.OptionChosed = 3 Then
                    If m_mode = 2 Then
                        Try
                            ' Offers check only the offer right. There is no closed-year or
                            ' licence check here.
                            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                            ' When an offer is already linked, this branch never creates a second
                            ' one. It can only open the existing offer on Yes.
                            If m_Nalog.OFFER_ID > 0 Then
                                If MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbNewLine & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then ShowOfferDetail(m_Nalog.OFFER_ID)
                            Else
                                Dim lFrm As New frm_FIN_Offer(0)
                                ' A new offer form starts with ID 0 and gets the order's articles.
                                ' The order is refreshed only when the offer form reports a
                                ' change.
                                lFrm.LoadServisniNalogArticles(Me.m_Nalog, True)
                                lFrm.ShowDialog()
                                If lFrm.ISChanged Then
                                    RefreshData()
                                End If
                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                ElseIf frm.OptionChosed = 4 Then
                    ' Duplication runs in any m_mode, with its own error display.
                    Try
                        DuplicateNalog(m_Nalog)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                ElseIf frm.OptionChosed = 5 Then

                    '-----MAILANJE NALOGA - MAILBOX
                    Try
                        Dim lLocalReport As New Microsoft.Reporting.WinForms.LocalReport
                        Dim lFrm As New frm_Report

                        Dim s_mailSubject As String


                        Dim s_mailContent As String = ""
                        ' The subject is "Nalog: " plus the order number. The body is built below
                        ' from whichever parts exist.
                        s_mailSubject = "Nalog: " & m_Nalog.BROJNALOGA

                        '----FirmaDetail
                        If m_Nalog.COMPANY_ID <> 0 Then
                            ' Each part is added after a newline and then the whole text is
                            ' trimmed. So no blank line is left at the start when earlier parts
                            ' are missing. For example, with no company, the contact block becomes
                            ' the first line.
                            s_mailContent = (s_mailContent & vbNewLine & CreateCompanyDetailPrint(True, New BASE_Company(m_Nalog.COMPANY_ID, ""), Nothing, False)).Trim
                        End If
                        '----KontaktDetail
                        If m_Nalog.CONTACT_ID.Equals(System.Guid.Empty) = False Then
                            s_mailContent = (s_mailContent & vbNewLine & CreateBillContactDetailPrint(True, True, m_Nalog.CONTACT_ID)).Trim
                        End If
                        '----PredmetServisaDetail
                        s_mailContent = (s_mailContent & vbNewLine & m_Nalog.GetPredmetServisaData()).Trim
                        If m_Nalog.OPIS_KVARA <> "" Then s_mailContent = (s_mailContent & vbNewLine & "Opis kvara: " & m_Nalog.OPIS_KVARA).Trim
                        If m_Nalog.NAPOMENA <> "" Then s_mailContent = (s_mailContent & vbNewLine & "Napomena: " & m_Nalog.NAPOMENA).Trim
                        If m_Nalog.NAPOMENA_INTERNA <> "" Then s_mailContent = (s_mailContent & vbNewLine & "Interna napomena: " & m_Nalog.NAPOMENA_INTERNA).Trim

                        Dim lMapi As New BASE_MAPI
                        ' The mail goes to a single recipient, the address that
                        ' GetOdgovornaOsobaMail returns for the order.
                        lMapi.AddRecipientTo(m_Nalog.GetOdgovornaOsobaMail)
                        lMapi.SendMailPopup(s_mailSubject, s_mailContent)

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf frm.OptionChosed = 6 Then

                    ' Export runs in any m_mode and has no local Try. Its exceptions reach the
                    ' outer Catch.
                    m_Nalog.Export_To_px_file(Nothing, Nothing)

                End If

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' After the rights check, frm_BASE_DB_Get runs action 119 with a filter holding this order's
    ''' ID and INDEX 2. On success, the first table of the result is shown in frm_ITEM_GRID with ID
    ''' 18. On failure, the fetch form's error message is shown.
    ''' </summary>
    Private Sub btnRekapitulacija_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRekapitulacija.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

            Dim lFilter As New BASE_FILTER
            lFilter.SERVISNI_NALOG_ID = Me.m_Nalog.ID
            lFilter.INDEX = 2
            Dim lFrmGet As New frm_BASE_DB_Get
            lFrmGet.SetAction(119, lFilter)

            lFrmGet.ShowDialog()

            If lFrmGet.isOK = True Then
                ' ResObj is read as a DataSet and Tables(0) is used directly. A missing table or a
                ' different object type throws into the Catch below.
                Dim lDbSet As DataSet = lFrmGet.ResObj
                Dim lFrm As New frm_ITEM_GRID(18, lDbSet.Tables(0), True, False, Nothing, False, False, False, False)
                lFrm.ShowDialog()
                lFrm.Dispose()
            Else
                MessageBox.Show(lFrmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The fetch form is disposed on both the success and the failure path, but not when an
            ' exception jumps to the Catch.
            lFrmGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects all text in whichever numeric editor m_active_num_editor holds. Any exception,
    ''' including one thrown when no editor is set, is ignored.
    ''' </summary>
    Private Sub SelectAllTextInNumericEditor()
        Try
            m_active_num_editor.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

End Class

' Handles the reservation form's action menu, its document folder and a few related pickers. The
' Akcije button fills a choice popup with three fixed send options, templates and a cancel entry.
' A chosen template is either an RDLC report handed to PrintReport with the reservation's folder,
' or a file copied into that folder, optionally logged as an evidence record and opened. The fixed
' options compose a mail, show an SMS notice or open a WhatsApp link. The folder from
' m_Reservation.GetDocumentPath is shared by the template, document-list and file-count code, and
' CheckFiles refreshes the Dokumenti button after files may have changed.
Imports DRATATO
Imports System.ComponentModel
Imports System.IO

Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

#Region "Akcije"
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try
            ' The popup is placed so its right edge sits at the mouse cursor, which keeps it
            ' beside the Akcije button instead of centred on screen.
            Dim m_ChoseBase As New frm_BASE_ChoseFORM(True)
            m_ChoseBase.StartPosition = FormStartPosition.Manual
            m_ChoseBase.Location = New Point(Cursor.Position.X - m_ChoseBase.Width, Cursor.Position.Y)
            m_ChoseBase.ADD_OPTION(1, "Slanje potvrde rezervacije na mail", 0)
            m_ChoseBase.ADD_OPTION(2, "Slanje potvrde rezervacije na SMS", 0)
            m_ChoseBase.ADD_OPTION(3, "Slanje potvrde rezervacije na WhatsApp", 0)
            ' Templates loaded here show up as popup entries. When one of them is picked,
            ' Option_Predlozak_ID is positive and the template branch below runs instead of the
            ' Select Case on OptionChosed.
            m_ChoseBase.LoadPredlosci_DB(8)
            m_ChoseBase.ADD_OPTION(99, "Odustani", 0)

            If m_ChoseBase.ShowDialog = DialogResult.OK Then
                ' Option 99 is the cancel entry. Closing the popup without OK also does nothing.
                If m_ChoseBase.OptionChosed = 99 Then Return
                If m_ChoseBase.Option_Predlozak_ID > 0 Then
                    ' Templates are only applied when m_Mode is 2. In any other mode a template
                    ' choice is silently ignored.
                    If m_Mode = 2 Then
                        Dim r_Predlozak As New cls_Predlozak(m_ChoseBase.Option_Predlozak_ID)
                        Dim BaseFILTER As New BASE_FILTER

                        Dim TIPID As Integer
                        BaseFILTER.TIP_ID = r_Predlozak.EVID_TYPE_ID
                        ' The rights check applies only when the template names an evidence type.
                        ' A right value other than exactly 2 blocks the action, and templates with
                        ' no type skip the check.
                        If BaseFILTER.TIP_ID > 0 Then
                            Dim eRight As Integer = G_Korisnik_Logged.GetEvidencijaRights(BaseFILTER.TIP_ID, TIPID)
                            If Not eRight = 2 Then
                                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        Dim m_DestDirectory As String = ""
                        Dim m_MainDirectory As String = m_Reservation.GetDocumentPath()
                        If r_Predlozak.IS_RDLC Then

                            Dim m_ReportKorisnici As New frm_Report
                            Dim m_Report As Microsoft.Reporting.WinForms.LocalReport = m_ReportKorisnici.rptViewer.LocalReport
                            ' The report is printed only when ISPIS_Predlozak_Rezervacija reports
                            ' success. In every case the report form is disposed afterwards.
                            If m_ReportKorisnici.ISPIS_Predlozak_Rezervacija(m_Report, m_Reservation, r_Predlozak) Then
                                Dim m_BasePrint As New BASE_PrintReport
                                ' A PDF named after the report's DisplayName already in the folder
                                ' stops the print, so an existing document is never replaced.
                                ' CheckFiles then updates the document counter once the viewer
                                ' closes.
                                If System.IO.File.Exists(m_MainDirectory & "\" & m_Report.DisplayName & ".pdf") Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    m_BasePrint.PrintReport(m_Report, 0, m_MainDirectory)
                                    m_ReportKorisnici.ShowDialog()
                                    CheckFiles()
                                End If
                            End If
                            m_ReportKorisnici.Dispose()
                        Else
                            Try
                                If m_MainDirectory <> "" Then
                                    If m_MainDirectory <> "" Then
                                        Dim m_BaseDoc As New frm_Base_DocumentLista(m_MainDirectory, True, True)
                                        ' The template file keeps its own name in the reservation
                                        ' folder. For example, a template at
                                        ' ...\Predlosci\Potvrda.docx becomes m_MainDirectory &
                                        ' "\Potvrda.docx".
                                        Dim m_FileInfo As New System.IO.FileInfo(r_Predlozak.PATH)

                                        Dim iFullName As String = m_FileInfo.Name
                                        Dim iExtensionName As String = m_FileInfo.Extension
                                        Dim iName As String = iFullName.Substring(0, iFullName.Length - iExtensionName.Length)
                                        m_DestDirectory = m_MainDirectory & "\" & iFullName
                                        ' An existing file with that name aborts the whole action
                                        ' before copying, so nothing is overwritten and no
                                        ' evidence record is written.
                                        If System.IO.File.Exists(m_DestDirectory) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Sub
                                        End If
                                        Dim res As ResultStruct

                                        res = CopyFile(r_Predlozak.PATH, m_DestDirectory)
                                        ' CopyFile signals success with iCodeID 1. Any other code
                                        ' shows its message and stops before the evidence insert.
                                        If Not res.iCodeID = 1 Then
                                            MessageBox.Show(res.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            Exit Sub
                                        End If
                                    End If
                                    ' The evidence record is written when either the type or the
                                    ' sort id is set. Its PATH points at the copied file rather
                                    ' than the template, and it is stamped with the authenticated
                                    ' user and the current time.
                                    If r_Predlozak.EVID_TYPE_ID > 0 Or r_Predlozak.EVID_VRSTA_ID > 0 Then
                                        Dim cEVID As New cls_EVIDENCIJA
                                        cEVID.USER_ID_ODRADIO = G_Korisnik_Autentificated.ID
                                        cEVID.DATUM_DOCUMENTA = Now
                                        cEVID.DATUM_KREIRANJA = Now
                                        cEVID.SN_ID = 0
                                        cEVID.TIP_ID = r_Predlozak.EVID_TYPE_ID
                                        cEVID.EV_ID = r_Predlozak.EVID_VRSTA_ID
                                        cEVID.PATH = m_DestDirectory
                                        cEVID.Insert()
                                    End If

                                    ' The copy is opened through the shell, so Windows picks the
                                    ' application registered for its extension.
                                    If System.IO.File.Exists(m_DestDirectory) Then
                                        Dim m_Proc = New System.Diagnostics.Process
                                        Dim psi As New System.Diagnostics.ProcessStartInfo(m_DestDirectory)
                                        psi.UseShellExecute = True
                                        psi.WindowStyle = ProcessWindowStyle.Normal
                                        m_Proc.StartInfo = psi
                                        m_Proc.Start()
                                    End If
                                Else
                                    ' With no document folder configured, the user can jump
                                    ' straight to the system administration form to set it.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." & Chr(13) & Chr(10) & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        Dim usf As New frm_Admin_SYSTEM_SERVIS
                                        usf.RefreshData()
                                        usf.ShowDialog()
                                        usf.Dispose()
                                    End If
                                End If
                            Catch ex As System.Exception
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                Else
                    Select Case m_ChoseBase.OptionChosed
                        Case 1
                            Try
                                Dim strPARTNER As String = ""
                                ' The subject always combines the company name, the reservation
                                ' contact and the start date, whether or not a body template is
                                ' configured.
                                Dim strSUBJECT As String = "Rezervacija - " & G_Postavke_DB.COMPANY.CompanyName & "  -  " & m_Reservation.CONTACT & "  -  " & DateToString(m_Reservation.DATUM_START)
                                strPARTNER = G_Postavke_DB.MAIL_REZERVACIJA_PARTNER

                                ' An empty MAIL_REZERVACIJA_PARTNER skips all placeholder work,
                                ' and the mail is opened with an empty body.
                                If strPARTNER <> "" Then
                                    Dim sLookup As String
                                    ' With no contact linked, [PARTNER] becomes the company name.
                                    ' Otherwise it becomes the contact's first name, and the
                                    ' placeholder stays in the text when that name is empty.
                                    If m_Reservation.CONTACT_ID.Equals(Guid.Empty) Then
                                        Dim BaseCompany As New BASE_Company(m_Reservation.COMPANY_ID)
                                        sLookup = BaseCompany.CompanyName
                                        Dim StrFind As String = "[PARTNER]"
                                        If strPARTNER.Contains(StrFind) Then
                                            strPARTNER = strPARTNER.Replace(StrFind, BaseCompany.CompanyName)
                                        End If
                                    Else
                                        Dim BaseContact As New BASE_Contact(m_Reservation.CONTACT_ID)
                                        sLookup = BaseContact.FIRST_NAME & " " & BaseContact.FamilyName
                                        Dim StrFind As String = "[PARTNER]"
                                        If strPARTNER.Contains(StrFind) Then
                                            If BaseContact.FIRST_NAME <> "" Then
                                                strPARTNER = strPARTNER.Replace(StrFind, BaseContact.FIRST_NAME)
                                            End If
                                        End If
                                    End If

                                    Dim ValueToSearch As String = "[FIRMA_M]"
                                    ' selPPROSTOR is shared by the [FIRMA_M], [ADRESA_M] and
                                    ' [TELEFON_M] steps. The business premises record is loaded at
                                    ' most once, and only when SMS_POSL_PROSTOR_ID is positive.
                                    Dim selPPROSTOR As FIS_PoslovniProstor = Nothing
                                    If strPARTNER.Contains(ValueToSearch) Then
                                        If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And selPPROSTOR Is Nothing Then selPPROSTOR = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                                        Dim RS_VALUE As String
                                        ' The premises name wins when it is set. Otherwise, or
                                        ' when no premises id is configured, the company name is
                                        ' used.
                                        If selPPROSTOR Is Nothing Then
                                            RS_VALUE = G_Postavke_DB.COMPANY.CompanyName
                                        Else
                                            If selPPROSTOR.NAZIV_POSLOVNOG_PROSTORA <> "" Then
                                                RS_VALUE = selPPROSTOR.NAZIV_POSLOVNOG_PROSTORA
                                            Else
                                                RS_VALUE = G_Postavke_DB.COMPANY.CompanyName
                                            End If
                                        End If
                                        strPARTNER = strPARTNER.Replace(ValueToSearch, RS_VALUE)
                                    End If

                                    ValueToSearch = "[ADRESA_M]"
                                    If strPARTNER.Contains(ValueToSearch) Then
                                        If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And selPPROSTOR Is Nothing Then selPPROSTOR = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                                        Dim RS_VALUE As String
                                        ' The address follows the same fallback: the premises
                                        ' street first, then the company street.
                                        If selPPROSTOR Is Nothing Then
                                            RS_VALUE = G_Postavke_DB.COMPANY.ADDRES_STREET
                                        Else
                                            If selPPROSTOR.v_adresa_ulica <> "" Then
                                                RS_VALUE = selPPROSTOR.v_adresa_ulica
                                            Else
                                                RS_VALUE = G_Postavke_DB.COMPANY.ADDRES_STREET
                                            End If
                                        End If
                                        strPARTNER = strPARTNER.Replace(ValueToSearch, RS_VALUE)
                                    End If

                                    ValueToSearch = "[TELEFON_M]"
                                    If strPARTNER.Contains(ValueToSearch) Then
                                        If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And selPPROSTOR Is Nothing Then selPPROSTOR = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                                        Dim RS_VALUE As String
                                        ' The phone always comes from the company settings, even
                                        ' when premises are loaded.
                                        RS_VALUE = G_Postavke_DB.COMPANY.PHONE
                                        strPARTNER = strPARTNER.Replace(ValueToSearch, RS_VALUE)
                                    End If

                                    ValueToSearch = "[DATUM_VRIJEME]"
                                    If strPARTNER.Contains(ValueToSearch) Then
                                        ' String.Replace changes every occurrence, so a template
                                        ' may repeat a placeholder. [DATUM_VRIJEME] uses the
                                        ' DateToString overload with True, while [DATUM] uses the
                                        ' plain one.
                                        Dim RS_VALUE As String = DateToString(m_Reservation.DATUM_START, True)
                                        strPARTNER = strPARTNER.Replace(ValueToSearch, RS_VALUE)
                                    End If

                                    ValueToSearch = "[DATUM]"
                                    If strPARTNER.Contains(ValueToSearch) Then
                                        Dim RS_VALUE As String = DateToString(m_Reservation.DATUM_START)
                                        strPARTNER = strPARTNER.Replace(ValueToSearch, RS_VALUE)
                                    End If
                                End If

                                Dim objEmail As New BASE_MAPI
                                ' The recipient is whatever GetPartnerMail returns for the
                                ' reservation, and the body is the template text after
                                ' substitution.
                                objEmail.AddRecipientTo(m_Reservation.GetPartnerMail())
                                objEmail.SendMailPopup(strSUBJECT, strPARTNER)
                            Catch ex As Exception
                                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        Case 2
                            If m_Mode = 2 Then
                                ' The notice appears only when SMS is enabled in the database
                                ' settings and m_Reservation.SEND_SMS returns True. When SEND_SMS
                                ' is False, nothing is shown.
                                If G_Postavke_DB.SET_SMS_ACTIVATED Then
                                    If m_Reservation.SEND_SMS Then
                                        MessageBox.Show(SetControlStatic("SMS je dodan u listu za slanje!", "SMS_SEND") & Chr(13) & Chr(10) & "", SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                Else
                                    MessageBox.Show("Nedostupna opcija!" & Chr(13) & Chr(10) & "", SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        Case 3
                            If m_Mode = 2 Then
                                Dim strTextSMS As String = m_Reservation.GetSMS_TXT()
                                Dim sTel As String = m_Reservation.GetMobile(True, False)
                                If sTel <> "" Then
                                    ' The number and the escaped text form a wa.me link. For
                                    ' example, text "Vaša rezervacija" is sent as
                                    ' "Va%C5%A1a%20rezervacija", because EscapeDataString encodes
                                    ' UTF-8 bytes and spaces. An empty mobile number means no link
                                    ' is opened.
                                    Dim strValue As String = "https://wa.me/" & sTel & "?text=" & Uri.EscapeDataString(strTextSMS)
                                    StartProces(strValue)
                                End If
                            End If
                    End Select

                End If

            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#End Region
    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' Opens the document list on the reservation folder, then recounts files because the
            ' user may have added or removed some there.
            Dim m_MainDirectory As String = m_Reservation.GetDocumentPath
            If m_MainDirectory <> "" Then
                Dim m_BaseDoc As New frm_Base_DocumentLista(m_MainDirectory, True, True)
                m_BaseDoc.ShowDialog()
                m_BaseDoc.Dispose()
                CheckFiles()
            Else
                MessageBox.Show(SetControlStatic("Nije postavljena staza za spremanje dokumenata", "INFO_PATH_NO_SET"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Question)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Assigning a new BackgroundWorker to the WithEvents field moves the Handles bindings to it.
    ''' Only the latest worker's DoWork and RunWorkerCompleted update m_FileCount and the button.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            bwFileCount = New BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub bwFileCount_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            ' Runs off the UI thread. Files in every subfolder are counted. If the folder is
            ' missing or the count throws, m_FileCount keeps its previous value because the error
            ' is swallowed.
            Dim m_MainDirectory As String = m_Reservation.GetDocumentPath
            If System.IO.Directory.Exists(m_MainDirectory) Then m_FileCount = System.IO.Directory.GetFiles(m_MainDirectory, "*", SearchOption.AllDirectories).Count
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Runs after DoWork finishes and updates the button from m_FileCount. For example, 3
            ' files give the green image and "Dokumenti (3)", and 0 files give the red image with
            ' no number.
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
    Private Sub btnListRezervacijaResursa_Click(sender As Object, e As EventArgs) Handles btnListRezervacijaResursa.Click
        Try
            Dim mFilter As New BASE_FILTER
            ' The list shows today from midnight up to three months ahead, filtered to the user
            ' currently assigned to the reservation.
            mFilter.DateFrom = New DateTime(Now.Year, Now.Month, Now.Day)
            mFilter.DateTo = Now.AddMonths(3)
            mFilter.KorisnikID = m_Reservation.KOR_ID_DODJELJEN
            mFilter.Korisnik = m_Reservation.KORISNIK_DODJELJEN

            Dim m_ListRez As New frm_REZERVACIJE_NEW(1, True, 1, True, mFilter, False, -1, False, "REZERVACIJE - ORDINACIJA - LJEČNIK")
            m_ListRez.WindowState = FormWindowState.Maximized
            If m_ListRez.ShowDialog() = DialogResult.OK Then
                If m_ListRez.CHOSED_ID > 0 Then
                    ' The chosen slot replaces the reservation's resource and assigned user, and
                    ' the labels are refreshed to match.
                    Dim selRezervacija As New RS_Item(m_ListRez.CHOSED_ID)
                    m_Reservation.RR_RADNISATI_ID = m_ListRez.CHOSED_ID
                    m_Reservation.RESOURCE_ID = selRezervacija.RESOURCE_ID
                    m_Reservation.KOR_ID_DODJELJEN = selRezervacija.USER_ID
                    m_Reservation.KORISNIK_DODJELJEN = selRezervacija.USER_NAZIV
                    m_Reservation.RESOURCE_NAZIV = selRezervacija.RESOURCE_NAZIV
                    lblResurs.Text = selRezervacija.RESOURCE_NAZIV
                    lbl_KorDodjeljen.Text = selRezervacija.USER_NAZIV
                    lblRezervacijaResursa.Text = m_ListRez.CHOSED_ID.ToString
                    ' The dates move only when the reservation does not already lie fully inside
                    ' the slot. The reservation's current duration is always kept.
                    If Not (m_Reservation.DATUM_START >= selRezervacija.DATE_START And m_Reservation.DATUM_STOP <= selRezervacija.DATE_STOP) Then
                        ' An empty slot, or one whose first booking starts later than the slot,
                        ' gets the reservation at the slot start. When the first booking starts at
                        ' the slot start, the reservation goes one second after the last booking's
                        ' end. For example, with a 30-minute reservation and the last booking
                        ' ending at 09:00, the new times are 09:00:01 to 09:30:01.
                        If selRezervacija.REZ_COUNT = 0 Then
                            dtStartDate.Value = selRezervacija.DATE_START
                            dtEndDate.Value = selRezervacija.DATE_START.Add(m_Reservation.DATUM_STOP.Subtract(m_Reservation.DATUM_START))
                        Else
                            If selRezervacija.FIRST_REZ_DATE_START <> selRezervacija.DATE_START Then
                                dtStartDate.Value = selRezervacija.DATE_START
                                dtEndDate.Value = selRezervacija.DATE_START.Add(m_Reservation.DATUM_STOP.Subtract(m_Reservation.DATUM_START))
                            Else
                                dtStartDate.Value = selRezervacija.LAST_REZ_DATE_END.AddSeconds(1)
                                dtEndDate.Value = dtStartDate.Value.Add(m_Reservation.DATUM_STOP.Subtract(m_Reservation.DATUM_START))
                            End If
                        End If

                    End If
                End If
            End If
            m_ListRez.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub lblRezervacijaResursa_Click(sender As Object, e As EventArgs) Handles lblRezervacijaResursa.Click
        ' The id is tested directly as a condition, so any nonzero id opens the slot details.
        If m_Reservation.RR_RADNISATI_ID Then
            Show_RS_Item_Detail(m_Reservation.RR_RADNISATI_ID, 2)
        End If
    End Sub
    Private Sub btnDetailGUEST_Click(sender As Object, e As EventArgs) Handles btnDetailGUEST.Click
        Try
            ' The contact row id comes from the active guest row, and only positive ids open the
            ' editor.
            Dim iSifra As Integer = GetValue(grdGosti.ActiveRow, "RC_ID")
            If iSifra > 0 Then
                Dim selREC As New REZ_ContactItem(iSifra)
                Dim selREZDogadjaj As frm_REZ_RezervacijaContact = New frm_REZ_RezervacijaContact(selREC, Nothing)
                selREZDogadjaj.SetMode(2)
                selREZDogadjaj.ShowDialog()
                ' After a change the guest grid is reloaded, then the edited contact's row is
                ' selected again by its RC_ID.
                If selREZDogadjaj.bIsChanged Then
                    RefreshContacts()
                    GridRowSelect(grdGosti, selREZDogadjaj.m_ContRez.ID, "RC_ID")
                End If
                selREZDogadjaj.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnDeleteGUEST_Click(sender As Object, e As EventArgs) Handles btnDeleteGUEST.Click
        Try
            ' The contact record for the active guest row is deleted, then the guest grid is
            ' reloaded.
            Dim iSifra As Integer = GetValue(grdGosti.ActiveRow, "RC_ID")
            If iSifra > 0 Then
                Dim selREC As New REZ_ContactItem(iSifra)
                selREC.Delete()
                RefreshContacts()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnHistoryVisit_Click(sender As Object, e As EventArgs)
        Try
            ' Visit history needs a linked contact. The filter limits the list to that contact's
            ' finished entries.
            If Not m_Reservation.CONTACT_ID.Equals(Guid.Empty) Then
                Dim FilterBASE As New BASE_FILTER
                FilterBASE.ContactID = m_Reservation.CONTACT_ID
                FilterBASE.ContactName = m_Reservation.CONTACT
                FilterBASE.INDEX = SCH_STATUS_TYPE.FINISH

                Dim mHist As New frm_IZV_FRIZ_RADNJE(FilterBASE, False)
                mHist.WindowState = FormWindowState.Maximized
                mHist.ShowDialog()
                mHist.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

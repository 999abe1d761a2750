' These handlers let the user pick a contact or status for the loaded project, open its linked
' contact, offer or note, browse its document folder, and, from an actions menu, create a bill or
' an advance bill or link an offer. All of them read and write the shared m_Project object. Some
' change it only in memory, while others persist it through Update or Insert. The document button
' and CheckFiles work together: once the document list closes, a BackgroundWorker counts files
' into m_FileCount, and the completion handler then updates the button's image and text. Bill
' creation adds a PROJ_Incom row that ties the project to the new bill, then reloads the form.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports System.IO
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_PROJ_Project
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values are copied only when the dialog returns OK and a non-empty contact ID was chosen. The
    ''' company is replaced along with the contact so the two stay consistent. m_Project changes in
    ''' memory only, because nothing here calls Update.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim frm As New DRATATO.frm_BASE_ContactList(m_Project.COMPANY_ID, m_Project.COMPANY_NAME, True)
            If frm.ShowDialog() = DialogResult.OK Then
                If Not frm.CHOSED_CONTACT_ID.Equals(Guid.Empty) Then
                    m_Project.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Project.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    m_Project.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Project.COMPANY_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListStatusi_Click(sender As Object, e As EventArgs) Handles btnListStatusi.Click
        Try
            ' Opens the generic item list with a fixed set of arguments. On OK, the chosen name
            ' and ID go to the label and to the in-memory project, without saving.
            Dim frm As New frm_ITEM_LIST(True, 27, False, 550, 1, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog = DialogResult.OK Then
                lblStatus.Text = frm.CHOSED_NAME
                m_Project.STATUS_ID = frm.CHOSED_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Opens the detail only when a contact is set. Exceptions are swallowed, so a click on
            ' an empty or broken contact shows nothing.
            If Not m_Project.CONTACT_ID.Equals(Guid.Empty) Then
                ShowContactDetail(m_Project.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblPonuda_Click(sender As Object, e As EventArgs) Handles lblPonuda.Click
        ' ShowOfferDetail reports through its Boolean result whether the form should reload, and
        ' RefreshData runs only when it returns True.
        If ShowOfferDetail(m_Project.OFFER_ID) Then RefreshData()
    End Sub

    Private Sub lblUpit_Click(sender As Object, e As EventArgs) Handles lblUpit.Click
        ShowNoteDetail(m_Project.NOTE_ID)
    End Sub

    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' Two conditions must hold before the list opens: a global document root must be
            ' configured, and GetDocumentPath must return a non-empty project path.
            If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then
                Dim strPath As String = m_Project.GetDocumentPath
                If strPath <> "" Then
                    Dim frm As New DRATATO.frm_Base_DocumentLista(strPath, True, True)
                    frm.ShowDialog()
                    ' The count is refreshed after the list closes, since files may have been
                    ' added or removed there.
                    CheckFiles()
                End If
            Else
                ' With no root path set, the user may open the admin settings form instead.
                ' Nothing is retried after that form closes.
                Dim Rez As Integer = MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine &
                                                     "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Rez = DialogResult.Yes Then
                    Dim frmSistemske_postavke As New frm_Admin_SYSTEM_PROJEKTI
                    frmSistemske_postavke.RefreshData()
                    frmSistemske_postavke.ShowDialog()
                    frmSistemske_postavke.Dispose()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Public Sub CheckFiles()
        Try
            ' Each call creates a new worker. Because bwFileCount is wired with Handles, assigning
            ' the new instance moves the DoWork and RunWorkerCompleted handlers onto it.
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on a worker thread and repeats the button's path checks. m_FileCount is not reset here,
    ''' so when the folder is missing or enumeration throws, the earlier value stays.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then
                Dim strPath As String = m_Project.GetDocumentPath
                If strPath <> "" Then
                    If System.IO.Directory.Exists(strPath) Then
                        ' Counts files in the folder and all its subfolders. For example, 3 files
                        ' at the root plus 2 in a subfolder gives 5.
                        m_FileCount = System.IO.Directory.GetFiles(strPath, "*", IO.SearchOption.AllDirectories).Count
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Runs after DoWork finishes. A count of 5 gives the green image and the text
            ' "Dokumenti (5)", while 0 gives the red image and the plain label.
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

    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try
            Dim frm As New frm_BASE_ChoseFORM(True)
            frm.StartPosition = FormStartPosition.Manual
            ' Places the popup so its right edge sits at the cursor. For example, a cursor at
            ' (800, 300) with a 250-wide form puts its top-left corner at (550, 300).
            frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)

            frm.ADD_OPTION(1, "Novi račun", 0)
            frm.ADD_OPTION(2, "Novi predujam", 0)

            ' Option 3 is offered only when no offer is linked. Option 99 matches no branch below,
            ' so choosing it does nothing.
            If m_Project.OFFER_ID = 0 Then
                frm.ADD_OPTION(3, "Nova ponuda", 0)
            End If

            frm.ADD_OPTION(99, "Odustani", 0)
            If frm.ShowDialog() = DialogResult.OK Then
                If frm.OptionChosed = 1 Then ' RACUN
                    ' Bills are created only when m_mode is 2; in any other mode the choice is
                    ' silently ignored.
                    If m_mode = 2 Then
                        Try
                            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' Both licence flags must be false to block here, so either the sales
                            ' or the retail module is enough.
                            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' Blocks when recorded income already reaches the offer total. For
                            ' example, income of 1000 against an offer of 1000 is blocked, and so
                            ' is 0 against 0.
                            If m_Project.PRIHODI_TOLAL >= m_Project.OFFER_TOTAL Then
                                MessageBox.Show("Planirani prihodi su fakturirani!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ' mOffer stays Nothing when no offer is linked, and NewBill then
                            ' receives Nothing.
                            Dim mOffer As FIN_Offer = Nothing
                            If m_Project.OFFER_ID > 0 Then
                                mOffer = New FIN_Offer(m_Project.OFFER_ID)
                            End If
                            If G_Postavke_DB.PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION AndAlso mOffer IsNot Nothing Then
                                Dim strProjekt As String = "Projekt: " & m_Project.LABEL
                                ' The project prefix is added only if it is not already in the
                                ' description, so repeated billing does not stack it. The offer
                                ' object is changed in memory only, because no Update on it is
                                ' made here.
                                If mOffer.DESCRIPTION.IndexOf(strProjekt) = -1 Then
                                    mOffer.DESCRIPTION = strProjekt & vbNewLine & mOffer.DESCRIPTION
                                End If
                            End If

                            Dim BillID As Integer
                            ' BillID is read after the call, so NewBill supplies the new bill's ID
                            ' through that argument when it reports success.
                            If NewBill(mOffer, Nothing, Nothing, False, Nothing, Nothing, Nothing, Nothing, Nothing, BillID) Then
                                Try
                                    ' The bill is re-read by ID so its number, date, parties,
                                    ' payment type, net price and tax can be copied into a project
                                    ' income entry linked to both the project and the bill.
                                    Dim mBill As New FIN_Bill(BillID)
                                    Dim mIncom As New PROJ_Incom
                                    mIncom.NASLOV = "Račun: " & mBill.BROJRACUNA
                                    mIncom.DESCRIPTION = "Račun: " & mBill.BROJRACUNA
                                    mIncom.DATE_INCOM = mBill.DATE_DOCUMENT
                                    mIncom.COMPANY_ID = mBill.COMPANY_ID
                                    mIncom.CONTACT_ID = mBill.CONTACT_ID
                                    mIncom.PAYMENT_TYPE_ID = mBill.PAYMENT_TYPE_ID
                                    mIncom.PRICE_NETTO = mBill.PRICE
                                    mIncom.PRICE_TAX = mBill.PDV
                                    mIncom.DATE_REQUEST = Now
                                    mIncom.PROJ_ID = m_Project.ID
                                    mIncom.BILL_ID = mBill.ID
                                    mIncom.Insert()

                                    ' A configured status above 0 moves the project to that status
                                    ' and saves it. Otherwise the status is left unchanged.
                                    If G_Postavke_DB.PRO_DEFAULT_FACTURED_STATUS_ID > 0 Then
                                        m_Project.STATUS_ID = G_Postavke_DB.PRO_DEFAULT_FACTURED_STATUS_ID
                                        m_Project.Update()
                                    End If
                                Catch ex As Exception
                                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                                End Try
                                ' RefreshData runs even if recording the income failed above,
                                ' because the bill already exists by then.
                                RefreshData()
                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf frm.OptionChosed = 2 Then ' PREDUJAM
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

                            ' An advance needs a linked offer. This is checked before the totals
                            ' because the advance form is loaded from that offer.
                            If m_Project.OFFER_ID <= 0 Then
                                MessageBox.Show("Projekt nije vezan za podudu." & vbNewLine & "Predujam se veže na ponudu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            ElseIf m_Project.PRIHODI_TOLAL >= m_Project.OFFER_TOTAL Then
                                MessageBox.Show("Planirani prihodi su fakturirani!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            Dim mOffer As New FIN_Offer(m_Project.OFFER_ID)
                            Dim frm_avans As New frm_FIN_Avans
                            ' Mode 3 and the loaded offer prepare the advance dialog. ISChanged
                            ' then decides whether a bill was created, and that bill is re-read
                            ' through m_Bill.ID.
                            frm_avans.SetMode(3)
                            frm_avans.LoadOfferData(mOffer)
                            frm_avans.ShowDialog()

                            If frm_avans.ISChanged Then
                                Dim AvansBill As New FIN_Bill(frm_avans.m_Bill.ID)
                                Dim mIncom As New PROJ_Incom
                                mIncom.NASLOV = "Račun avans: " & AvansBill.BROJRACUNA
                                mIncom.DESCRIPTION = "Račun avans: " & AvansBill.BROJRACUNA
                                mIncom.DATE_INCOM = AvansBill.DATE_DOCUMENT
                                mIncom.COMPANY_ID = AvansBill.COMPANY_ID
                                mIncom.CONTACT_ID = AvansBill.CONTACT_ID
                                mIncom.PAYMENT_TYPE_ID = AvansBill.PAYMENT_TYPE_ID
                                mIncom.PRICE_NETTO = AvansBill.PRICE
                                mIncom.PRICE_TAX = AvansBill.PDV
                                mIncom.PROJ_ID = m_Project.ID
                                mIncom.BILL_ID = AvansBill.ID
                                mIncom.Insert()

                                RefreshData()
                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf frm.OptionChosed = 3 Then ' PONUDA
                    Try
                        ' Blocked only when the sales licence, the local offers setting and the
                        ' service licence are all false.
                        If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_Postavke_LOCAL.MP_HAVE_PONUDE And Not G_LicenceStruct.IS_Servis_Registered Then
                            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        Dim mFilter As New BASE_FILTER
                        mFilter.KorisnikID = 0
                        mFilter.Korisnik = ""
                        ' The filter uses the company when COMPANY_ID is above 0, and otherwise
                        ' falls back to the contact. The project's ID and label are added as well.
                        If m_Project.COMPANY_ID > 0 Then
                            mFilter.CompanyID = m_Project.COMPANY_ID
                            mFilter.CompanyName = m_Project.COMPANY_NAME
                        Else
                            mFilter.ContactID = m_Project.CONTACT_ID
                            mFilter.ContactName = m_Project.CONTACT_NAME
                        End If
                        mFilter.PROJECT_ID = m_Project.ID
                        mFilter.PROJECT = m_Project.LABEL

                        Dim frmLista As New frm_FIN_OfferList_Administration(mFilter, True)
                        If frmLista.ShowDialog = DialogResult.OK Then
                            ' A choice counts only with an active grid row. The new offer link is
                            ' saved, and LoadData reloads the form so offer-dependent values
                            ' refresh.
                            If Not frmLista.grdItems.ActiveRow Is Nothing Then
                                m_Project.OFFER_ID = frmLista.CHOSED_ID
                                lblPonuda.Text = frmLista.CHOSED_NAME
                                m_Project.Update()

                                LoadData(m_Project)
                            End If
                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListOffers_Click(sender As Object, e As EventArgs) Handles btnListOffers.Click
        Try
            ' Uses the same licence rule and filter as option 3 of the actions menu, except that
            ' the project fields are left out of the filter.
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_Postavke_LOCAL.MP_HAVE_PONUDE And Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim mFilter As New BASE_FILTER
            mFilter.KorisnikID = 0
            mFilter.Korisnik = ""
            If m_Project.COMPANY_ID > 0 Then
                mFilter.CompanyID = m_Project.COMPANY_ID
                mFilter.CompanyName = m_Project.COMPANY_NAME
            Else
                mFilter.ContactID = m_Project.CONTACT_ID
                mFilter.ContactName = m_Project.CONTACT_NAME
            End If
            Dim frmLista As New frm_FIN_OfferList_Administration(mFilter, True)
            If frmLista.ShowDialog = DialogResult.OK Then
                ' Unlike the actions menu, this sets the offer link only in memory. There is no
                ' Update or reload, so the link is stored only if the project is saved elsewhere.
                If Not frmLista.grdItems.ActiveRow Is Nothing Then
                    m_Project.OFFER_ID = frmLista.CHOSED_ID
                    lblPonuda.Text = frmLista.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

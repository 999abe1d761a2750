' Imports offer line items from the table _dt on the bwWORK background worker and handles the
' form's buttons that link the offer to a service order, an inquiry or a project, export it, and
' run the actions menu. Each row of _dt is matched to an existing article by code, or a new
' article is created, and is then passed to AddArticleToGrid. Progress is reported per row to
' _FRM_PROGRESS. When the worker finishes, the grid is rebound to oDV and Recalculate runs. The
' button handlers read and update the shared m_Offer, and most actions in the menu run only when
' m_mode is 2.
Imports DRATATO
Imports System.ComponentModel 'Only for background WORKERS
Imports System.Threading 'Only for background WORKERS
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Progress window used by the worker handlers below; both check IsDisposed before touching it,
    ''' because it may already have been closed.
    ''' </summary>
    Private _FRM_PROGRESS As frm_HELP_PROGRES

#Region "Backgorund workers      "
    ''' <summary>
    ''' Runs on the worker thread and branches on m_EXPORT_OPTION. Option 2 sets the offer's company
    ''' and fills article, quantity, description, price and discount. Option 21 matches articles and
    ''' quantities only. Any other value imports nothing.
    ''' </summary>
    Private Sub bwWORK_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Dim oIDX As Integer
        ' These values are declared outside the loop, so bAmount keeps its value from one row to
        ' the next unless it is reassigned.
        Dim kolicina, popust, mpc, vpc, bAmount As Double
        Try
            If m_EXPORT_OPTION = 2 Then
                Dim sifra, naziv, opis As String
                Dim l_DAL As New DAL_DB_FINANCE(G_ConString)
                ''''''''''''''''''''''''''''''''''''' PRIPREMA DOBAVLJAČA''''''''''''''''''''''''''''''''''''''''''''''
                If _dt.Rows.Count > 0 Then
                    Dim oDT As DataTable
                    Dim pdal As DAL_DB_BASE_MODUL
                    Dim idcomp, adrcomp, citycomp, pbrcmp, cntrcmp, oibcmp As String
                    pdal = New DAL_DB_BASE_MODUL(G_ConString)
                    ' The company data is read only from the first row, so every row of the file
                    ' is assumed to belong to the same supplier.
                    idcomp = CStr(GetValue(_dt.Rows(0), "COMPANY_NAME"))
                    adrcomp = CStr(GetValue(_dt.Rows(0), "COMPANY_STREET"))
                    citycomp = CStr(GetValue(_dt.Rows(0), "COMPANY_CITY"))
                    pbrcmp = CStr(GetValue(_dt.Rows(0), "COMPANY_POSTALCODE"))
                    cntrcmp = CStr(GetValue(_dt.Rows(0), "COMPANY_COUNTRY"))
                    oibcmp = CStr(GetValue(_dt.Rows(0), "COMPANY_OIB"))

                    ' idcomp holds COMPANY_NAME. A blank name skips the company lookup, and
                    ' m_Offer keeps its current company.
                    If idcomp <> "" Then
                        ' Looks the company up by OIB and inserts it if missing, then copies the
                        ' ID and name of the returned first row into m_Offer. RunWorkerCompleted
                        ' later shows that name in lblCompany.
                        oDT = pdal.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(idcomp, adrcomp, pbrcmp, citycomp, oibcmp, cntrcmp)
                        m_Offer.COMPANY_ID = CInt(GetValue(oDT.Rows(0), "COMPANY_ID"))
                        m_Offer.COMPANY_NAME = GetStringValue(oDT.Rows(0), "CompanyName")
                    End If

                    Try
                    Catch ex As Exception
                    End Try

                    For i As Integer = 0 To _dt.Rows.Count - 1
                        Try
                            ' Resetting to 0 for each row makes "no match found" the default,
                            ' which leads to article creation further down.
                            oIDX = 0
                            sifra = CStr(GetValue(_dt.Rows(i), "ART_SIFRA"))
                            naziv = CStr(GetValue(_dt.Rows(i), "ART_NAZIV"))
                            opis = GetStringValue(_dt.Rows(i), "STAVKA_OPIS")
                            ' The export marks line breaks in descriptions with "*!*". Here each
                            ' marker becomes a real newline, so "A*!*B" turns into two lines.
                            opis = opis.Replace("*!*", vbNewLine)

                            kolicina = CDbl(GetValue(_dt.Rows(i), "STAVKA_COUNT"))
                            popust = CDbl(GetValue(_dt.Rows(i), "STAVKA_DISCOUNT"))
                            mpc = CDbl(GetValue(_dt.Rows(i), "STAVKA_PRODAJNI_MPC"))
                            vpc = CDbl(GetValue(_dt.Rows(i), "STAVKA_PPRODAJNI_VPC"))

                            ' The code alone decides the match, and the names are only compared
                            ' afterwards. If the code is not found, oIDX stays 0.
                            oDT = l_DAL.FIN_ARTIKLI_GetBySifra(sifra)
                            If oDT.Rows.Count > 0 Then
                                Dim nazivBaza As String
                                nazivBaza = CStr(GetValue(oDT.Rows(0), "ART_NAZIV"))
                                ' Names are compared ignoring case. Any other difference, even one
                                ' space, sends the row to the Yes/No question.
                                If nazivBaza.ToUpper.Equals(naziv.ToUpper) Then
                                    oIDX = CInt(GetValue(oDT.Rows(0), "ART_ID"))
                                Else
                                    If MessageBox.Show("Artikal ima istu šifru: '" & sifra & "' ali različit naziv. " & vbNewLine &
                                                       "Da li je artikal '" & naziv & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?" _
                                                       , "UPIT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                                        ' On Yes the existing article is reused. On No, oIDX stays
                                        ' 0 and a new article is created from this row.
                                        oIDX = CInt(GetValue(oDT.Rows(0), "ART_ID"))
                                    End If
                                End If
                            End If
                            If oIDX = 0 Then
                                ' Builds a new article from the imported row and returns its ID.
                                ' It handles both an unknown code and a rejected name match.
                                oIDX = CreateNewArticleTelravoDoc(_dt.Rows(i))
                            End If
                            If G_LicenceStruct.IS_Prodaja_Registered Then
                                ' Turns the line's total wholesale price back into a unit price
                                ' before discount. For example, vpc 80, kolicina 2 and popust 20
                                ' give 80 / 2 * (100 / 80) = 50. A quantity of 0 or a discount of
                                ' 100 gives an infinite or NaN Double rather than an exception.
                                bAmount = vpc / kolicina * (100.0 / (100.0 - popust))
                            End If
                            ' Negative quantities go into the grid as positive, so -3 becomes 3.
                            AddArticleToGrid(oIDX, Math.Abs(kolicina), opis, bAmount, popust)
                        Catch ex As Exception
                        End Try
                        ' The percent is always 0. The row index travels in UserState and is the
                        ' value bwWORK_ProgressChanged uses. ReportProgress needs
                        ' WorkerReportsProgress to be enabled on bwWORK.
                        bwWORK.ReportProgress(0, i)
                    Next
                End If

            ElseIf m_EXPORT_OPTION = 21 Then
                Dim l_DAL As New DAL_DB_FINANCE(G_ConString)
                Dim oDT As DataTable
                Dim pdal As DAL_DB_BASE_MODUL
                Dim oId As Integer
                Dim sifraArt, nazivArt As String
                Dim kolicinaArt As Double
                ''''''''''''''''''''''''''''''''''''' PRIPREMA DOBAVLJAČA''''''''''''''''''''''''''''''''''''''''''''''
                If _dt.Rows.Count > 0 Then

                    ' Option 21 reads the OIB only from the first row, and only when it is not
                    ' blank.
                    Dim oib = GetStringValue(_dt.Rows(0), "OIB")
                    If oib <> "" Then
                        pdal = New DAL_DB_BASE_MODUL(G_ConString)
                        oDT = pdal.COMPANY_GetByOIB(oib)
                    End If
                End If
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        oId = 0
                        sifraArt = GetStringValue(_dt.Rows(i), "SIFRA")
                        nazivArt = GetStringValue(_dt.Rows(i), "NAZIV")
                        kolicinaArt = CDbl(GetValue(_dt.Rows(i), "KOLICINA"))

                        oDT = l_DAL.FIN_ARTIKLI_GetBySifra(sifraArt)
                        If oDT.Rows.Count > 0 Then
                            Dim nazivBaza As String
                            ' This format's article table column is NAZIV, not ART_NAZIV as in
                            ' option 2. Matching works the same way: by code, then by name
                            ' ignoring case, then by asking the user.
                            nazivBaza = CStr(GetValue(oDT.Rows(0), "NAZIV"))
                            If nazivBaza.ToUpper.Equals(nazivArt.ToUpper) Then
                                oId = CInt(GetValue(oDT.Rows(0), "ART_ID"))
                            Else
                                If MessageBox.Show("Artikal ima istu šifru: '" & sifraArt & "' ali različit naziv. " & vbNewLine &
                                                   "Da li je artikal '" & nazivArt & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?" _
                                                   , "UPIT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                                    oId = CInt(GetValue(oDT.Rows(0), "ART_ID"))
                                End If
                            End If
                        End If
                        If oId = 0 Then
                            ' Unlike option 2, no article is created here. After the warning, the
                            ' row is still passed on with ID 0.
                            MessageBox.Show("Nepostojeći artikal! Šifra: " & sifraArt)
                        End If
                        ' Option 21 carries no description, price or discount, so those go in as
                        ' empty and zero.
                        AddArticleToGrid(oId, Math.Abs(kolicinaArt), "", 0, 0)
                    Catch ex As Exception
                    End Try
                    bwWORK.ReportProgress(0, i)
                Next
            End If
        Catch ex As Exception
            ' Rethrowing lets BackgroundWorker hand the exception to RunWorkerCompleted as
            ' e.Error.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It moves the progress window to the row index sent by ReportProgress.
    ''' </summary>
    Private Sub bwWORK_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether it finished normally or threw.
    ''' </summary>
    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try
            ' Closing and disposing the progress window comes first, then Recalculate totals the
            ' rows that were added. Focus moves to the item grid.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                Recalculate()
                lblCompany.Text = m_Offer.COMPANY_NAME
                Me.ActiveControl = grdStavke
            End If
            ' Shows the exception that DoWork rethrew, if there was one.
            If e.Error IsNot Nothing Then Mod_Main.SHOW_EXCEPTION_MESSAGE(e.Error.Message)
            ' Rebinding to oDV makes the grid show the rows added during the import. The caption
            ' then counts the visible rows that are not group-by rows.
            grdStavke.DataSource = oDV
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Lets the user pick a service order for the offer. The list is filtered to the offer's
    ''' company and contact, with the payment filter turned on at index 1.
    ''' </summary>
    Private Sub btnSNList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSNList.Click
        Try
            ' This option is blocked unless the service module is licensed.
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim oFilter As New BASE_FILTER

            oFilter.KorisnikID = 0
            oFilter.Korisnik = ""

            oFilter.IS_PLACANJE = True
            oFilter.PLACANJE_INDEX = 1

            oFilter.CompanyID = m_Offer.COMPANY_ID
            oFilter.CompanyName = m_Offer.COMPANY_NAME

            oFilter.ContactID = m_Offer.CONTACT_ID
            oFilter.ContactName = m_Offer.CONTACT_NAME

            ' The AUTO list is used when the local order type is 1 or 3, or whenever the database
            ' setting SER_HAVE_OPERACIJE is on, even if the type is 0 or 2. Type 0 on its own uses
            ' the BASE list, and type 2 on its own does nothing.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim frmList As frm_SER_ServisniNalogList_Administration_AUTO
                frmList = New frm_SER_ServisniNalogList_Administration_AUTO(oFilter, True, 0, False)
                ' The chosen ID and name are stored only if the dialog returns OK and a row is
                ' active.
                If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frmList.grdItems.ActiveRow IsNot Nothing Then
                        m_Offer.SERVICE_NALOG_ID = frmList.CHOSED_ID
                        lblServisniNalog.Text = frmList.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frmList As frm_SER_ServisniNalogList_Administration_BASE
                frmList = New frm_SER_ServisniNalogList_Administration_BASE(oFilter, True, False)
                If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frmList.grdItems.ActiveRow IsNot Nothing Then
                        m_Offer.SERVICE_NALOG_ID = frmList.CHOSED_ID
                        lblServisniNalog.Text = frmList.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the project form filled from the current offer, after three checks that each show a
    ''' message and stop.
    ''' </summary>
    Private Sub btnProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProject.Click
        Try
            ' The checks run in order: the year must not be closed, the project module must be
            ' licensed, and the user needs project view rights or admin rights.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            'PROVJERA JELI PROJEKT MODUL UOPCE LICENCIRAN
            If Not G_LicenceStruct.IS_ProjectManagment_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            'PROVJERA OVLASTI ZA MODUL
            If Not (G_Korisnik_Logged.USR_CAN_PROJECT_MODULE_VIEW Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!. Obratite se administratoru za dodjeljivanje potrebnih prava.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim frm As frm_PROJ_Project

            frm = New frm_PROJ_Project

            frm.LoadOfferData(m_Offer)

            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick a customer inquiry for the offer, filtered to the offer's company and
    ''' contact. The choice goes into m_Offer.UPIT_ID and lblUpit.
    ''' </summary>
    Private Sub btnListUpiti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListUpiti.Click
        Try
            Dim oFilter As New BASE_FILTER
            ' INDEX -1 and status NE_DEFINISAN are the filter's starting values. The type is fixed
            ' to customer inquiries.
            oFilter.INDEX = -1
            oFilter.STATUS_ID = SER_STATUS.NE_DEFINISAN

            oFilter.TIP_ID = CRM_UPIT_TYPE.UPIT_KORISNIKA

            oFilter.KorisnikID = 0
            oFilter.Korisnik = ""

            oFilter.CompanyID = m_Offer.COMPANY_ID
            oFilter.CompanyName = m_Offer.COMPANY_NAME

            oFilter.ContactID = m_Offer.CONTACT_ID
            oFilter.ContactName = m_Offer.CONTACT_NAME

            Dim frmList As New frm_CRM_List_Upiti(oFilter, True)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmList.grdItems.ActiveRow IsNot Nothing Then
                    m_Offer.UPIT_ID = frmList.CHOSED_ID
                    lblUpit.Text = frmList.CHOSED_NAME
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the offer to a .px file. There is no Handles clause here; the actions menu (option
    ''' 4) calls it with Nothing arguments.
    ''' </summary>
    Private Sub btnExport_To_px_file_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.ID = m_Offer.ID

            Dim frmGet As New frm_BASE_DB_Get
            ' Fetches the offer's data through frm_BASE_DB_Get, keyed by the offer's ID. ResObj
            ' holds the resulting DataTable, and m_bw_ErrMess holds the error when isOK is false.
            frmGet.SetAction(512, oFilter)
            frmGet.ShowDialog()

            If frmGet.isOK Then
                Dim fldPath As String
                Dim FILE_PATH As String

                Dim FBD As New FolderBrowserDialog
                If FBD.ShowDialog = DialogResult.OK Then
                    fldPath = FBD.SelectedPath
                Else
                    ' Cancelling the folder dialog disposes both dialogs before returning, because
                    ' the disposal at the end of the method is skipped on this path.
                    FBD.Dispose()
                    frmGet.Dispose()
                    Return
                End If
                ' The file name is "PON_", the cleaned and trimmed offer label, "_Export_", then a
                ' day_month_year_hour_minute_second stamp. Exports made in different seconds
                ' therefore get different names.
                FILE_PATH = fldPath & "\PON_" & RemoveFileIlegalCharacters(m_Offer.OFFER_LABEL.Trim) & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"

                Export_Offer_ToTelravoDocument(FILE_PATH, CType(frmGet.ResObj, DataTable))

                Cursor.Current = Cursors.Default
                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbNewLine & FILE_PATH, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmGet.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Shows a popup list of actions next to the cursor and runs the chosen one. Option 99, or any
    ''' choice without a template ID, does nothing.
    ''' </summary>
    Private Sub btnAkcije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAkcije.Click
        Dim docPATH As String
        Try
            Dim OPT = New frm_BASE_ChoseFORM(True)
            OPT.StartPosition = FormStartPosition.Manual
            ' The popup's right edge is placed at the cursor, so the menu opens to the left of the
            ' click.
            OPT.Location = New Point(System.Windows.Forms.Cursor.Position.X - OPT.Width, System.Windows.Forms.Cursor.Position.Y)

            OPT.ADD_OPTION(1, "Dupliciraj ponudu", 0)
            OPT.ADD_OPTION(6, "Slanje obavjesti o slanju na SMS", 0)
            OPT.ADD_OPTION(4, "Izvezi ponudu u telravo datoteku - Valuta: EUR", 0)

            ' Option 2 keeps one ID, but its label depends on IS_RESERVED. The same branch below
            ' runs whichever label is shown.
            If m_Offer.IS_RESERVED Then
                OPT.ADD_OPTION(2, "Poništi rezervaciju", 0)
            Else
                OPT.ADD_OPTION(2, "Napravi rezervaciju", 0)
            End If

            If G_Postavke_LOCAL.FIN_PONUDA_HAVE_POTVRDA_PREUZ Then OPT.ADD_OPTION(3, "Ispiši potvrdu o preuzimanju", 0)
            OPT.ADD_OPTION(5, "Spremenje dokumenta u predefiniranu mapu te otvaranje istog", 0)
            ' Adds document templates stored in the database. Choosing one of them sets
            ' Option_Predlozak_ID, which the final Else branch handles.
            OPT.LoadPredlosci_DB(DRATATO.END_MODULES.FINANCIJE_ULAZ)

            OPT.ADD_OPTION(99, "Odustani", 0)
            If OPT.ShowDialog = DialogResult.OK Then
                If OPT.OptionChosed = 1 Then
                    Try
                        If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                                            "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' This Return leaves the whole click handler, not only the inner Try.
                            Return
                        End If
                        ' Duplicating the offer means loading the current offer's articles again
                        ' through LoadOfferArticles.
                        LoadOfferArticles(m_Offer)
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf OPT.OptionChosed = 5 Then
                    Try
                        ' A blank FIN_OFFER_PATH skips the save silently. The report is saved only
                        ' if FIN_ISPIS_Ponuda reports that it filled it.
                        If G_Postavke_DB.FIN_OFFER_PATH.Trim <> "" Then
                            Dim prnPON As DRATATO.BASE_PrintReport
                            prnPON = New DRATATO.BASE_PrintReport
                            m_frmRep = New frm_Report
                            If m_frmRep.FIN_ISPIS_Ponuda(m_frmRep.rptViewer.LocalReport, m_Offer, False, False) Then
                                prnPON.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_OFFER_PATH, True)
                                prnPON.Dispose()
                                m_frmRep.Dispose()
                            End If
                        End If
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf OPT.OptionChosed = 6 Then
                    ' SMS, reservation, the receipt confirmation and templates all require m_mode
                    ' 2; in any other mode they do nothing. Duplicate, export and save do not
                    ' check m_mode.
                    If m_mode = 2 Then
                        If G_Postavke_DB.SET_SMS_ACTIVATED Then
                            If m_Offer.SEND_SMS() Then MessageBox.Show(SetControlStatic("SMS je dodan u listu za slanje!", "SMS_SEND", False) + vbNewLine & "", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Nedostupna opcija!" & vbNewLine & "", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ElseIf OPT.OptionChosed = 2 Then
                    If m_mode = 2 Then
                        Try
                            If m_Offer.SKLADISTE_ID = 0 Then
                                MessageBox.Show("Za rezervaciju artikala potrebno je odrediti skladiste!")
                                Return
                            End If
                            ' Reservation needs the value DateToMaxHour returns for DATE_VALID to
                            ' be later than the current time.
                            If Not (DateToMaxHour(m_Offer.DATE_VALID) > Now) Then
                                MessageBox.Show("Za rezervaciju artikala potrebno je da datum valjanosti ponude bude veće od tekućeg datuma!")
                                Return
                            End If
                            m_Offer.Reserve()
                            ' Reloads the form from the offer so the reservation state and the
                            ' option label match what Reserve changed.
                            LoadData(m_Offer)
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf OPT.OptionChosed = 3 Then
                    If m_mode = 2 Then
                        Try
                            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                                                "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return
                            End If
                            If m_mode = 2 Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_ISPIS_Ponuda_PotvrdaPreuzimanja(m_frmRep.rptViewer.LocalReport, m_Offer, False) Then
                                    ' After the receipt-confirmation report is shown modally, a
                                    ' new BackgroundWorker replaces bwFileSave and is started.
                                    m_frmRep.ShowDialog()
                                    bwFileSave = New System.ComponentModel.BackgroundWorker()
                                    bwFileSave.RunWorkerAsync()
                                End If
                            End If
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                ElseIf OPT.OptionChosed = 4 Then
                    'EXPORT TO PX
                    btnExport_To_px_file_Click(Nothing, Nothing)
                Else
                    If OPT.Option_Predlozak_ID > 0 Then
                        If m_mode = 2 Then

                            Dim oPre As New cls_Predlozak(OPT.Option_Predlozak_ID)
                            If oPre.PRE_SAVE Then
                                ' docPATH starts as Nothing, and VB's = treats Nothing as equal to
                                ' "", so the temp folder becomes the default save location.
                                If docPATH = "" Then
                                    docPATH = System.IO.Path.GetTempPath
                                End If
                            End If
                            ' Builds the document name by filling the offer's bookmarks into the
                            ' template's file name pattern. The same name is used for saving and
                            ' for the mail attachment.
                            Dim DOCName As String = m_Offer.FillBookmarks(oPre.PRE_SAVE_FILENAME)

                            If oPre.IS_RDLC Then
                                m_frmRep = New frm_Report
                                If m_frmRep.FIN_ISPIS_Predlozak_OFF(m_frmRep.rptViewer.LocalReport, m_Offer, oPre.PATH) Then
                                    m_frmRep.ShowDialog()
                                    ' The RDLC report is saved whenever the template asks for
                                    ' saving or for mail, because the mail attaches the saved PDF.
                                    If oPre.PRE_SAVE Or oPre.PRE_SEND_MAIL Then
                                        If docPATH = "" Then
                                            docPATH = System.IO.Path.GetTempPath
                                        End If

                                        Dim PRN As New DRATATO.BASE_PrintReport
                                        m_frmRep.rptViewer.LocalReport.DisplayName = DOCName

                                        PRN.Save(m_frmRep.rptViewer.LocalReport, 1, docPATH, False)
                                        PRN.Dispose()
                                        m_frmRep.Dispose()
                                    End If
                                    If oPre.PRE_SEND_MAIL Then
                                        ' The attachment path is docPATH plus the document name
                                        ' plus ".pdf", with every backslash then doubled before it
                                        ' goes to BASE_MAPI.
                                        docPATH = (docPATH & "\" & DOCName & ".pdf").Replace("\", "\\")
                                        Dim mapi As New BASE_MAPI

                                        mapi.AddAttachment(docPATH)
                                        mapi.AddRecipientTo(m_Offer.GetOfferMail())
                                        ' The recipient is the offer's mail address, and the
                                        ' subject is the template's mail title with bookmarks
                                        ' filled from the offer.
                                        mapi.SendMailPopup(m_Offer.FillBookmarks(oPre.PRE_SEND_MAIL_TITLE), "")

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
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shows who created the offer and when, positioned to the left of the cursor. Nothing is shown
    ''' in mode 3, and any exception is swallowed.
    ''' </summary>
    Private Sub btnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            If m_mode <> 3 Then
                Dim frmInfo = New frm_BASE_CreationInfo(m_Offer.USER_CREATED, m_Offer.DATE_CREATED)
                frmInfo.StartPosition = FormStartPosition.Manual
                frmInfo.Location = New Point(System.Windows.Forms.Cursor.Position.X - frmInfo.Width, System.Windows.Forms.Cursor.Position.Y)
                frmInfo.ShowDialog()
                frmInfo.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class

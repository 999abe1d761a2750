' Holds the button, menu, label and grid handlers of frm_FRIZ_Nalog, which edits one m_Nalog
' record and its item lines. The constructor may first ask for a user code and set
' G_Korisnik_Autentificated before the form is used. Saving runs ValidateFields, SetData, then
' Insert or Update depending on m_mode, can copy lines from m_Rezervacija, and ends with LoadData.
' Adding or editing a line goes through frm_SER_NALOG_ITEM_MPC and, after a change, reloads
' m_Nalog and reselects the line by SNA_ID. Print handlers fill the shared m_frmRep and start
' bwFileSave, whose DoWork saves that same report into a folder for the vehicle.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports System.Data.SqlClient
Imports DRATATO.BASE_FILTER

Partial Public Class frm_FRIZ_Nalog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after a save or an item change and never set back to False here; it is public so
    ''' the caller can read it once the form closes.
    ''' </summary>
    Public ISChanged As Boolean = False

    ''' <summary>
    ''' Pressing Enter on a grid row opens the same line editor as the detail button; with no active
    ''' row the key is ignored.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            ' Sender and event args are passed as Nothing because btnDetail_Click_1 reads neither.
            btnDetail_Click_1(Nothing, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Opens frm_IZV_FRIZ_RADNJE maximized and modal, filtered by the global business location and
    ''' device plus this record's contact; any error is swallowed without a message.
    ''' </summary>
    Private Sub btnHistoryVisit_Click(sender As Object, e As System.EventArgs) Handles btnHistoryVisit.Click
        Try
            Dim BaseFilter As New DRATATO.BASE_FILTER
            BaseFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            BaseFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            BaseFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            BaseFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            BaseFilter.ContactID = m_Nalog.CONTACT_ID
            BaseFilter.ContactName = m_Nalog.CONTACT_NAME

            BaseFilter.INDEX = 2

            Dim m_FRM_RADNJE As New frm_IZV_FRIZ_RADNJE(BaseFilter, False)
            m_FRM_RADNJE.WindowState = FormWindowState.Maximized
            m_FRM_RADNJE.ShowDialog()
            ' ShowDialog does not dispose the form when it closes, so it is disposed here.
            m_FRM_RADNJE.Dispose()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written unless ValidateFields returns True; SetData must run first so Insert or
    ''' Update sends the values currently on the form.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        Try

            If ValidateFields() Then
                SetData()
                ' In mode 3 the record is new and is inserted; every other mode updates the
                ' existing one.
                If m_mode = 3 Then
                    m_Nalog.Insert()

                    ' Lines are copied only when m_Rezervacija is set, has at least one row and
                    ' the user answers Yes; for example 3 reservation rows give 3 line inserts
                    ' followed by one m_Nalog.Refresh.
                    If Not m_Rezervacija Is Nothing Then
                        If m_Rezervacija.DT_ARTIKLI.Rows.Count > 0 Then
                            If MessageBox.Show("Želite li prenjeti artikle iz rezervacije u nalog?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                For i As Integer = 0 To m_Rezervacija.DT_ARTIKLI.Rows.Count - 1
                                    Dim Artikal_VF As New SER_NalogArticleItem

                                    ' Each copied line takes NALOG_ID from m_Nalog.ID just after
                                    ' m_Nalog.Insert, so it is tied to the newly inserted record.
                                    Artikal_VF.NALOG_ID = m_Nalog.ID
                                    ' GetValue reads each RA_ and ART_ column of the reservation
                                    ' row by name and puts the value into the matching field of
                                    ' the new line.
                                    Artikal_VF.MPC = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_MPC")
                                    Artikal_VF.MPC_WITH_DISCOUNT = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_MPC_WITH_DISCOUNT")
                                    Artikal_VF.PRICE = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                                    Artikal_VF.ArticleID = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_ART_ID")
                                    Artikal_VF.ARTIKAL = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "ART_NAZIV")
                                    Artikal_VF.SIFRA = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "ART_SIFRA")
                                    Artikal_VF.MPC_WITH_DISCOUNT = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_MPC_WITH_DISCOUNT")
                                    Artikal_VF.TAXES_ID = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_TAX_ID")
                                    Artikal_VF.DISCOUNT = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_DISCOUNT")
                                    Artikal_VF.USER_ID = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_USR_ID")
                                    Artikal_VF.USER = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "USER_ASSIGNED")
                                    Artikal_VF.ARTIKAL_OPIS = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_ART_OPIS")
                                    Artikal_VF.ARTIKAL_OPIS2 = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")
                                    Artikal_VF.COUNT = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_COUNT")
                                    Artikal_VF.ARTIKAL_MJERA = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_MJERA")

                                    ' Lines are inserted one at a time; if one fails, the lines
                                    ' already inserted stay, and the Catch shows the message.
                                    Artikal_VF.Insert()
                                Next
                                ' Called once, after all lines are copied, so the LoadData below
                                ' shows the record together with its new lines.
                                m_Nalog.Refresh()
                            End If
                        End If
                    End If
                Else
                    m_Nalog.Update()
                End If
                ' Set on both the insert and the update path, so the caller sees a change either
                ' way.
                ISChanged = True
                LoadData(m_Nalog)

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches the form to mode 1; pressing it again while already in mode 1 does nothing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click
        If Not m_mode = 1 Then
            SetMode(1)
        End If
    End Sub

    ''' <summary>
    ''' In mode 1 the edits are dropped by reloading the record; in any other mode the form closes.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new SER_Nalog from the current ID and passes it to LoadData, so the form shows the
    ''' stored values rather than the edited ones.
    ''' </summary>
    Public Sub RefreshData()
        Try

            LoadData(New SER_Nalog(m_Nalog.ID))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Serves two menu items; it copies the text of whichever control opened the context menu, and
    ''' the False argument keeps that data off the clipboard once the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mnuItems As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
            Dim CM As System.Windows.Forms.ContextMenuStrip = DirectCast(mnuItems.Owner, System.Windows.Forms.ContextMenuStrip)
            Clipboard.SetDataObject(CM.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ignored in mode 2; it clears the contact only when the menu was opened on lblContact, and
    ''' only in memory until the next save.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim mnuItems As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
        Dim CM As System.Windows.Forms.ContextMenuStrip = DirectCast(mnuItems.Owner, System.Windows.Forms.ContextMenuStrip)

        If CM.SourceControl.Equals(Me.lblContact) Then
            m_Nalog.CONTACT_ID = Nothing
            lblContact.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' On OK from the grid settings dialog the grid appearance is applied again; on Cancel nothing
    ''' changes.
    ''' </summary>
    Private Sub btnGridSettings_Click(sender As Object, e As System.EventArgs)
        Try

            Dim m_frmGridSett As New frm_FIN_GRID_SETTINGS_ORIG

            If m_frmGridSett.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works only in mode 2; the local setting chooses between a preview dialog and direct
    ''' printing, and in both cases the file save starts only when FIN_ISPIS_ServisnaPrimka returns
    ''' True.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As System.EventArgs)
        Try

            If m_mode = 2 Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    ' m_frmRep is a field rather than a local because bwFileSave_DoWork reads its
                    ' report after this method returns.
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_ServisnaPrimka(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                        m_frmRep.ShowDialog()
                        ' A new worker is created for each print; assigning it to the WithEvents
                        ' field attaches bwFileSave_DoWork to it, so each print starts its own
                        ' save.
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                Else

                    Dim rptLocalReport As Microsoft.Reporting.WinForms.LocalReport
                    m_frmRep = New frm_Report
                    rptLocalReport = m_frmRep.rptViewer.LocalReport
                    If m_frmRep.FIN_ISPIS_ServisnaPrimka(rptLocalReport, m_Nalog) Then
                        Dim m_BASE_PrintReport As New DRATATO.BASE_PrintReport
                        m_BASE_PrintReport.PrintReport(rptLocalReport, 1, "", "")

                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If


                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Accepts a status only when the chosen ID is above 0, and updates the label and both the
    ''' status name and ID in memory; they are stored on the next save.
    ''' </summary>
    Private Sub btnListNalogStatus_Click(sender As Object, e As System.EventArgs)
        Try
            Dim m_Frm As New frm_SER_StatusLista(True, False, False)
            If m_Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If m_Frm.CHOSED_ID > 0 Then
                    m_Nalog.STATUS = m_Frm.CHOSED_NAME
                    lblNalogStatus.Text = m_Frm.CHOSED_NAME
                    m_Nalog.STATUS_ID = m_Frm.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the company detail only when COMPANY_ID is above 0; errors are swallowed.
    ''' </summary>
    Private Sub lblCompany_Click_1(sender As Object, e As System.EventArgs)
        Try
            If m_Nalog.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_Nalog.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblContact_Click_1(sender As Object, e As System.EventArgs) Handles lblContact.Click
        Try
            ' Skips the detail when CONTACT_ID equals Nothing, which is the value the cancel menu
            ' item sets.
            If Not m_Nalog.CONTACT_ID.Equals(Nothing) Then
                DRATATO.mod_Functions.ShowContactDetail(m_Nalog.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblUserAssigned_Click(sender As Object, e As System.EventArgs)
        Try
            ' Opens the detail of the user held in USR_ID_ODRADIO; errors are shown.
            DRATATO.mod_Functions.ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub lblPonuda_Click_1(sender As Object, e As System.EventArgs)
        ' Passes OFFER_ID unchanged, so a record without an offer is handled entirely by
        ' ShowOfferDetail.
        ShowOfferDetail(m_Nalog.OFFER_ID)
    End Sub

    Private Sub lblBill_Click(sender As Object, e As System.EventArgs) Handles lblBill.Click
        ' Passes BILL_ID unchanged, the same way as the offer label.
        ShowBillDetail(m_Nalog.BILL_ID)

    End Sub

    ''' <summary>
    ''' When AUTENTICATE_ON_BILL_CLOSE is set, the user must type a code; a cancelled prompt, a
    ''' failed lookup, a code that cannot log in or an inactive user each close and dispose the
    ''' form. Otherwise the logged user counts as authenticated.
    ''' </summary>
    Public Sub New()

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            LoadStaticStrings()

            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                Try
                    ' The entered code is trimmed before the lookup, so surrounding spaces do not
                    ' change the result.
                    Dim m_frm As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                    If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                        Dim m_frm_BASE_DB_Get As New DRATATO.frm_BASE_DB_Get
                        m_frm_BASE_DB_Get.SetAction(123, m_frm.CHOSED_VALUE.Trim)
                        m_frm_BASE_DB_Get.ShowDialog()
                        If m_frm_BASE_DB_Get.isOK Then
                            ' ResObj is read as a BASE_User only after isOK confirms the lookup
                            ' succeeded.
                            Dim m_User As DRATATO.BASE_User = m_frm_BASE_DB_Get.ResObj

                            ' CanUserLogin is checked before USR_IS_ACTIVE, so a wrong code
                            ' reports an invalid code even for an inactive user.
                            If m_User.CanUserLogin Then
                                If m_User.USR_IS_ACTIVE Then
                                    ' Only this branch sets the authenticated user; every other
                                    ' outcome of the prompt closes the form.
                                    G_Korisnik_Autentificated = m_User
                                Else
                                    MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.Close()
                                    Me.Dispose()
                                End If

                            Else
                                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.Close()
                                Me.Dispose()
                            End If


                        Else
                            ' A failed lookup shows its message and closes the form, as a wrong code does.
                            MessageBox.Show(m_frm_BASE_DB_Get.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                            Me.Dispose()
                        End If

                        ' The lookup form is disposed only after its result and error message have
                        ' been read.
                        m_frm_BASE_DB_Get.Dispose()


                    Else
                        Me.Close()
                        Me.Dispose()
                    End If

                Catch ex As Exception

                End Try
            Else

                ' Without the setting, no prompt is shown and the logged user becomes the
                ' authenticated user.
                G_Korisnik_Autentificated = G_Korisnik_Logged


            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Needs USR_CAN_ADMINISTRATE_OFFERS; if an offer already exists (OFFER_ID above 0) it offers
    ''' to open it, otherwise it builds a new offer from this record's articles.
    ''' </summary>
    Private Sub btnOffer_Click(sender As Object, e As System.EventArgs)
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_Nalog.OFFER_ID > 0 Then
                If MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbNewLine & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowOfferDetail(m_Nalog.OFFER_ID)
                End If
            Else
                Dim m_Ponuda As New frm_FIN_Offer(0)
                m_Ponuda.LoadServisniNalogArticles(m_Nalog, True)
                m_Ponuda.ShowDialog()


                ' The record is reloaded only when the offer form reports a change, so the new
                ' offer shows on this form.
                If m_Ponuda.ISChanged Then
                    RefreshData()
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnPrintPreview_Click, but the report is filled by SER_ISPIS_ServisniNalog.
    ''' </summary>
    Private Sub btnPrintPreviewServisniNlog_Click(sender As Object, e As System.EventArgs)
        Try

            If m_mode = 2 Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    m_frmRep = New frm_Report
                    If m_frmRep.SER_ISPIS_ServisniNalog(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                Else

                    Dim rptLocalReport As Microsoft.Reporting.WinForms.LocalReport
                    m_frmRep = New frm_Report
                    rptLocalReport = m_frmRep.rptViewer.LocalReport
                    If m_frmRep.SER_ISPIS_ServisniNalog(rptLocalReport, m_Nalog) Then
                        Dim m_BASE_PrintReport As New DRATATO.BASE_PrintReport
                        m_BASE_PrintReport.PrintReport(rptLocalReport, 1, "", "")

                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If


                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Needs USR_CAN_VIEW_WAREHOUSE_MODUL; the document list is opened with this record as its
    ''' filter argument.
    ''' </summary>
    Private Sub btnSkladisniDokumenti_Click(sender As Object, e As System.EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim m_FRM As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, Nothing, m_Nalog, Nothing)
            m_FRM.ShowDialog()
            m_FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same permission check as the warehouse documents button and passes this record to
    ''' the other list form.
    ''' </summary>
    Private Sub btnDostavljenoFacturirano_Click(sender As Object, e As System.EventArgs)
        Try
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim m_FRM As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, Nothing, m_Nalog, 1)
            m_FRM.ShowDialog()
            m_FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' The chosen vehicle sets VOZILO_ID and, from its owner fields, COMPANY_ID and CONTACT_ID; all
    ''' are in memory only until a save, and the label shows the vehicle's CONTACT_NAME.
    ''' </summary>
    Private Sub btnListVozila_Click(sender As Object, e As System.EventArgs)
        Try
            Dim m_Frm As New frm_SER_VozilaLista(New DRATATO.BASE_FILTER, True)

            If m_Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If m_Frm.CHOSED_ID > 0 Then
                    Dim Vozilo As New cls_Vozilo(m_Frm.CHOSED_ID)
                    lblContact.Text = Vozilo.CONTACT_NAME

                    m_Nalog.VOZILO_ID = m_Frm.CHOSED_ID
                    m_Nalog.COMPANY_ID = Vozilo.VLASNIK_COMPANY_ID
                    m_Nalog.CONTACT_ID = Vozilo.VLASNIK_CONTACT_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtVoziloRegistracija_Click(sender As Object, e As System.EventArgs)
        Try
            ' Opens the vehicle only when one is set (VOZILO_ID above 0); errors are swallowed.
            If m_Nalog.VOZILO_ID > 0 Then
                ShowVozilo(m_Nalog.VOZILO_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads m_Nalog and m_frmRep; it saves only when a vehicle is
    ''' set, the path setting is not blank and that folder exists, and errors are swallowed, so a
    ''' failed save shows nothing.
    ''' </summary>
    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            If m_Nalog.VOZILO_ID > 0 Then
                If Not G_Postavke_DB.SER_VOZILA_PATH.Trim = "" Then
                    Dim m_BASE_PrintReport As New DRATATO.BASE_PrintReport
                    If System.IO.Directory.Exists(G_Postavke_DB.SER_VOZILA_PATH) Then
                        ' A subfolder named after the vehicle ID is used, for example VOZILO_ID 15
                        ' gives the setting's path followed by "/15"; CreateDirectory does nothing
                        ' if the folder already exists.
                        Dim path As String = G_Postavke_DB.SER_VOZILA_PATH & "/" & m_Nalog.VOZILO_ID.ToString
                        System.IO.Directory.CreateDirectory(path)
                        m_BASE_PrintReport.Save(m_frmRep.rptViewer.LocalReport, 1, path, False)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListRadnje_Click(sender As Object, e As System.EventArgs) Handles btnListRadnje.Click
        Try

            Try
                ' Stored in a field so its ItemChosed event reaches m_FRM_LIST_RADNJE_ItemChosed
                ' while the list is open.
                m_FRM_LIST_RADNJE = New frm_ITEM_LIST(False, 2, True, 700, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

                If m_FRM_LIST_RADNJE.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If m_FRM_LIST_RADNJE.CHOSED_ID > 0 Then
                        ' On OK the chosen name is added on a new line, without trimming the text.
                        txtOpisKvara.Text = txtOpisKvara.Text & vbNewLine & m_FRM_LIST_RADNJE.CHOSED_NAME
                    End If
                End If

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub m_FRM_LIST_RADNJE_ItemChosed(sNaziv As String) Handles m_FRM_LIST_RADNJE.ItemChosed
        Try
            ' Trimming the whole text removes the leading line break when the description was
            ' empty before.
            txtOpisKvara.Text = (txtOpisKvara.Text & vbNewLine & sNaziv).Trim
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Lines can be added only in mode 2.
            If Not m_mode = 2 Then Exit Sub


            ' A record with a bill (BILL_ID above 0) blocks line changes unless
            ' SER_CAN_BILLED_NALOG_CHANGE allows them; the same rule guards editing.
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim m_Frm As New frm_SER_NALOG_ITEM_MPC(m_Nalog, False, 1D, "")
            ' The item dialog opens in mode 3, so it starts with a new empty line.
            m_Frm.SetMode(3)
            m_Frm.ShowDialog()
            If m_Frm.ISChanged Then
                ISChanged = True
                ' The dialog only fills the line: it is stored on this order here, before the order is read again.
                m_Frm.m_Imput_SN.NALOG_ID = m_Nalog.ID
                m_Frm.m_Imput_SN.Insert()
                m_Nalog.Refresh()
                LoadData(m_Nalog)
                ' Rows are expanded before GridRowSelect so that the row with the matching SNA_ID
                ' can be found and selected.
                grdStavke.Rows.ExpandAll(True)
                GridRowSelect(grdStavke, m_Frm.m_Imput_SN.ID, "SNA_ID")
                Me.ActiveControl = grdStavke
            End If

        Catch ex As Exception
            ' Errors here are shown in an Info message box, not through SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnDetail_Click_1(sender As Object, e As System.EventArgs) Handles btnDetail.Click
        Try

            If grdStavke.ActiveRow Is Nothing Then Exit Sub
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The line ID comes from the SNA_ID column of the active row, and the editor is loaded
            ' with that stored line.
            Dim SN_ID As Integer = GetValue(grdStavke.ActiveRow, "SNA_ID")
            Dim m_Imput_SN As New SER_NalogArticleItem(SN_ID)
            Dim m_Frm As New frm_SER_NALOG_ITEM_MPC(m_Nalog, False, 1D, "")

            m_Frm.LoadData(m_Imput_SN)
            m_Frm.ShowDialog()
            ' This handler writes nothing itself; it only reloads the record, the grid and the
            ' selection when the dialog reports ISChanged.
            If m_Frm.ISChanged Then
                ISChanged = True
                m_Nalog.Refresh()
                LoadData(m_Nalog)
                grdStavke.Rows.ExpandAll(True)
                GridRowSelect(grdStavke, m_Frm.m_Imput_SN.ID, "SNA_ID")
                Me.ActiveControl = grdStavke
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


End Class

' Fills the back-office header with the current database name, company logo, active warehouse,
' lock date and feature toggles, and launches cash and recapitulation reports. Multi-database
' reports run in three stages that share form fields. A click handler stores the day in
' _DAY_CHOSED and the report kind in _OPTION_CHOSED, then starts bwMulty. DoWork walks G_APP_BAZE
' and builds m_DT_TOTAL, with one status row per database or more when a report returns several
' rows. ProgressChanged moves the modal _FRM_PROGRESS, and RunWorkerCompleted closes it and shows
' the report chosen by _OPTION_CHOSED.
Imports DRATATO
Imports ELTAREN
Imports DRATATO.Mod_Main
Imports ELTAREN.mod_Global_FIN
Imports ELTAREN.mod_RM_FUNCTIONS
Imports ELTAREN.mod_CONFIG
Imports ELTAREN.frm_Recepti_Lista
Imports ELTAREN.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions


Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads global and local settings into the header controls. Any exception ends the remaining
    ''' steps silently, so controls set before the failing step keep their new values and later ones
    ''' keep their old ones.
    ''' </summary>
    Public Sub SetDatabaseData()
        Try
            ' The connection string is parsed only to show its database name in lblBaza.
            Dim G_CONNECTION_STRING As New BASE_ConnectionString(G_ConString)
            lblBaza.Text = G_CONNECTION_STRING.Baza

            Dim img As Image
            Dim by As Byte() = G_Postavke_DB.COMPANY_LOGO
            ' Byte2Image receives img and the stored logo bytes; when img is still Nothing
            ' afterwards the picture box is hidden rather than left showing an earlier image.
            Byte2Image(img, by)
            If IsNothing(img) Then
                PictureBoxMAIN.Visible = False
            Else
                PictureBoxMAIN.Image = img
                PictureBoxMAIN.Visible = True
            End If

            LoadSkladista()
            ' With exactly one warehouse loaded, its SKL_ID wins over the local setting. With two
            ' or more, or none, the local BO_SKL_ID is used, and the label shows whatever name
            ' GetSkladisteName_BySklad_ID returns for it.
            If G_SKLADISTA.Rows.Count = 1 Then
                m_SKL_ID = GetValue(G_SKLADISTA.Rows(0), "SKL_ID")
            Else
                m_SKL_ID = G_Postavke_LOCAL.BO_SKL_ID
            End If
            m_SKL_NAZIV = GetSkladisteName_BySklad_ID(m_SKL_ID)

            m_PP_ID = G_Postavke_LOCAL.BO_PP_ID
            ''jeli osigurano jedinstveno skladište
            lblSkladiste.Text = m_SKL_NAZIV

            DisplayTitleCaptation()

            ' Date.MinValue is treated as "no lock date", so the label is blanked instead of
            ' showing that minimum date.
            If G_Postavke_DB.DATE_LOCKED_TO.Equals(Date.MinValue) Then
                lblLockDate.Text = ""
            Else
                lblLockDate.Text = DateToString(G_Postavke_DB.DATE_LOCKED_TO, False)
            End If

            ' Prescription, card-payment and archive controls follow the database settings each
            ' time this runs, so they reflect the currently connected database.
            btnRecepti.Enabled = G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI
            btnMONRI.Enabled = G_Postavke_DB.FIN_MONRY_PAYMENT_ACTIVE
            lblArhiva.Visible = G_Postavke_DB.SYS_YEAR_CLOSED
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBaze_Click(sender As Object, e As EventArgs) Handles btnBaze.Click
        Try
            ' On OK the chosen entry's CHOSED_OPIS replaces G_ConString before programs are
            ' closed, globals reset and the login panel reloaded, so the new login runs against
            ' the newly chosen connection. Cancel leaves everything unchanged.
            Dim frm As New DRATATO.frm_ITEM_LIST(True, 13, True, 600, 0, 0, False)

            Dim odabir As System.Windows.Forms.DialogResult = frm.ShowDialog()
            If odabir = Windows.Forms.DialogResult.OK Then
                G_ConString = frm.CHOSED_OPIS
                CloseAllPrograms()
                ResetGlobalVariables()
                LoadLoginPalel(True)
            End If
            frm.Dispose()
            frm = Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevniBlagajnickiIzvjestaj_Click_1(sender As Object, e As EventArgs) Handles btnDnevniBlagajnickiIzvjestaj.Click
        Try
            ' The date prompt defaults to the current date and time.
            Dim FRM As New DRATATO.frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            Dim odabir As System.Windows.Forms.DialogResult = FRM.ShowDialog()
            If odabir = Windows.Forms.DialogResult.OK Then
                ' Fiscal configuration is initialised only when the business-premises global is
                ' missing. The filter below reads both G_POSLOVNI_PROSTOR_MP and
                ' G_NAPLATNI_UREDJAJ_MP after this point.
                If G_POSLOVNI_PROSTOR_MP Is Nothing Then
                    Init_Config_Fiskalizacija()
                End If
                Dim FILTER As New BASE_FILTER
                FILTER.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                FILTER.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                FILTER.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

                ' From and To both come from the one chosen date, through DateToMinHour and
                ' DateToMaxHour respectively.
                FILTER.DateFrom = DateToMinHour(FRM.CHOSED_VALUE)
                FILTER.DateTo = DateToMaxHour(FRM.CHOSED_VALUE)

                ' The second constructor argument is False; the report form receives the filter
                ' and is disposed once its dialog closes.
                Dim FRM_IZ As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(FILTER, False)
                FRM_IZ.ShowDialog()
                FRM_IZ.Dispose()
                FRM_IZ = Nothing
            End If
            FRM.Dispose()
            FRM = Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED_Click(sender As Object, e As EventArgs) Handles btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Click
        Try

            Dim FRM As New DRATATO.frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            Dim odabir As System.Windows.Forms.DialogResult = FRM.ShowDialog()
            If odabir = Windows.Forms.DialogResult.OK Then
                ' G_APP_BAZE must be filled before the worker starts, because DoWork loops over
                ' its rows and the progress form uses its row count as the maximum. When it is
                ' missing, frm_BASE_DB_Get runs action 330 modally to load it.
                If G_APP_BAZE Is Nothing Then
                    Dim frm_DB As New DRATATO.frm_BASE_DB_Get
                    frm_DB.SetAction(330, Nothing)
                    frm_DB.ShowDialog()
                End If
                ' These two fields are the only input the option 1 branch of DoWork reads besides
                ' G_APP_BAZE.
                _DAY_CHOSED = DateToMinHour(FRM.CHOSED_VALUE)
                _OPTION_CHOSED = 1
                ' A new worker is created on every click. Because bwMulty is wired with Handles,
                ' assigning the field attaches DoWork, ProgressChanged and RunWorkerCompleted to
                ' the new instance.
                bwMulty = New System.ComponentModel.BackgroundWorker
                bwMulty.WorkerSupportsCancellation = True
                bwMulty.WorkerReportsProgress = True
                ' The worker starts before _FRM_PROGRESS is assigned, which is why ProgressChanged
                ' checks it for Nothing.
                bwMulty.RunWorkerAsync()
                _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Kreiranje rekapitulacije utržaka on nacinima plačanja!", 0, G_APP_BAZE.Rows.Count, True)

                ' ShowDialog blocks here while the worker reports through the dialog's message
                ' loop. RunWorkerCompleted closes the dialog, and a Cancel result requests
                ' cancellation.
                odabir = _FRM_PROGRESS.ShowDialog()
                If odabir = Windows.Forms.DialogResult.Cancel Then
                    bwMulty.CancelAsync()
                End If
            End If
            FRM.Dispose()
            FRM = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. For each row of G_APP_BAZE it opens a data-access object on that
    ''' row's DB_CONNECTION_STRING and copies the results into m_DT_TOTAL. Cancellation is checked
    ''' only between databases, so a query already running finishes first. Options 2 and 3 use the
    ''' period in _DAY_START and _DAY_END instead of _DAY_CHOSED.
    ''' </summary>
    Private Sub bwMulty_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwMulty.DoWork
        Try
            Dim G_DB_NAZIV As String = ""
            Dim G_CONNECTION_STRING As New BASE_ConnectionString(G_ConString)
            G_DB_NAZIV &= G_CONNECTION_STRING.Baza

            If _OPTION_CHOSED = 1 Then
                ' Option 1 produces one row per database: its name, the day, four payment-type
                ' totals and a status.
                m_DT_TOTAL = New DataTable

                m_DT_TOTAL.Columns.Add("DB_NAZIV", GetType(String))
                m_DT_TOTAL.Columns.Add("DAY", GetType(Date))

                m_DT_TOTAL.Columns.Add("PTF_ID_1", GetType(Double))
                m_DT_TOTAL.Columns.Add("PTF_ID_2", GetType(Double))
                m_DT_TOTAL.Columns.Add("PTF_ID_3", GetType(Double))
                m_DT_TOTAL.Columns.Add("PTF_ID_4", GetType(Double))
                m_DT_TOTAL.Columns.Add("STATUS", GetType(String))

                Dim rowTotal As DataRow

                For i As Integer = 0 To G_APP_BAZE.Rows.Count - 1
                    If bwMulty.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If
                    Try

                        ' The row is added and zeroed before the query, so a database that fails
                        ' or returns nothing still appears with zero totals.
                        rowTotal = m_DT_TOTAL.Rows.Add()
                        rowTotal("PTF_ID_1") = 0
                        rowTotal("PTF_ID_2") = 0
                        rowTotal("PTF_ID_3") = 0
                        rowTotal("PTF_ID_4") = 0
                        rowTotal("DAY") = _DAY_CHOSED
                        rowTotal("DB_NAZIV") = GetValue(G_APP_BAZE.Rows(i), "DB_NAZIV")
                        Dim G_DB_CONNECTION As String = GetValue(G_APP_BAZE.Rows(i), "DB_CONNECTION_STRING")

                        Dim DAL_FIN As New DAL_DB_FINANCE(G_DB_CONNECTION)
                        Dim DT_REPORT As DataTable
                        ' Each report row with PTF_ID 1 to 4 fills the matching column, other ids
                        ' are ignored, and a repeated id overwrites the earlier value. For
                        ' example, rows (1, 120.50) and (3, 40) give PTF_ID_1 = 120.50, PTF_ID_2 =
                        ' 0, PTF_ID_3 = 40, PTF_ID_4 = 0.
                        DT_REPORT = DAL_FIN.IZV_NACINIPLACANJA_FISK(_DAY_CHOSED)
                        Dim PTF_ID As Integer
                        Try
                            ' STATUS is set to OK before the copy loop. An error inside the loop
                            ' is caught by the inner handler, so the row keeps OK with whatever
                            ' totals were already copied.
                            rowTotal("STATUS") = "OK"
                            For ii As Integer = 0 To DT_REPORT.Rows.Count - 1
                                PTF_ID = GetValue(DT_REPORT.Rows(ii), "PTF_ID")
                                If PTF_ID = 1 Then
                                    rowTotal("PTF_ID_1") = GetValue(DT_REPORT.Rows(ii), "TOTAL_PRICE")
                                ElseIf PTF_ID = 2 Then
                                    rowTotal("PTF_ID_2") = GetValue(DT_REPORT.Rows(ii), "TOTAL_PRICE")
                                ElseIf PTF_ID = 3 Then
                                    rowTotal("PTF_ID_3") = GetValue(DT_REPORT.Rows(ii), "TOTAL_PRICE")
                                ElseIf PTF_ID = 4 Then
                                    rowTotal("PTF_ID_4") = GetValue(DT_REPORT.Rows(ii), "TOTAL_PRICE")
                                End If
                            Next
                        Catch ex As Exception

                        End Try


                    Catch ex As Exception
                        ' A connection failure is recognised by this message text and shortened to
                        ' "CONNECTION FAILD". Any other error stores its message verbatim as the
                        ' status.
                        If ex.Message.IndexOf("A network-related or instance-specific error") > -1 Then
                            rowTotal("STATUS") = "CONNECTION FAILD"
                        Else
                            rowTotal("STATUS") = ex.Message
                        End If
                    End Try

                    ' The percentage is always 0; the count of databases processed so far travels
                    ' in UserState, for example 3 after the third database.
                    bwMulty.ReportProgress(0, i + 1)
                Next
            ElseIf _OPTION_CHOSED = 2 Then
                ''utrsci sa rekapitulacijom za odabrano razdoblje
                m_DT_TOTAL = New DataTable
                m_DT_TOTAL.Columns.Add("DB_NAZIV", GetType(String))

                m_DT_TOTAL.Columns.Add("STATUS", GetType(String))
                m_DT_TOTAL.Columns.Add("TOTAL_MPC", GetType(Double))
                m_DT_TOTAL.Columns.Add("PP_OZNAKA", GetType(String))


                m_DT_TOTAL.Columns.Add("DAY_START", GetType(Date))
                m_DT_TOTAL.Columns.Add("DAY_STOP", GetType(Date))

                Dim rowTotal As DataRow

                For i As Integer = 0 To G_APP_BAZE.Rows.Count - 1
                    If bwMulty.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If
                    Try

                        ' The first report row reuses the row added for the database, and each
                        ' further row appends a new one. Only that first row carries DAY_START,
                        ' DAY_STOP and STATUS; extra rows hold just DB_NAZIV, TOTAL_MPC and
                        ' PP_OZNAKA. With three premises a database yields three rows.
                        rowTotal = m_DT_TOTAL.Rows.Add()
                        rowTotal("DAY_START") = _DAY_START
                        rowTotal("DAY_STOP") = _DAY_END
                        rowTotal("DB_NAZIV") = GetValue(G_APP_BAZE.Rows(i), "DB_NAZIV")
                        Dim G_DB_CONNECTION As String = GetValue(G_APP_BAZE.Rows(i), "DB_CONNECTION_STRING")

                        Dim DAL_FIN As New DAL_DB_FINANCE(G_DB_CONNECTION)
                        Dim DT_REPORT As DataTable
                        DT_REPORT = DAL_FIN.IZV_UTRSCI_TOTAL_PERIOD(_DAY_START, _DAY_END)
                        Try
                            rowTotal("STATUS") = "OK"
                            ' A database with no report rows keeps a single row with its dates,
                            ' status OK and an empty TOTAL_MPC.
                            For ii As Integer = 0 To DT_REPORT.Rows.Count - 1
                                If ii <> 0 Then
                                    rowTotal = m_DT_TOTAL.Rows.Add()
                                End If

                                rowTotal("DB_NAZIV") = GetValue(G_APP_BAZE.Rows(i), "DB_NAZIV")
                                rowTotal("TOTAL_MPC") = GetValue(DT_REPORT.Rows(ii), "TOTAL_MPC")
                                rowTotal("PP_OZNAKA") = GetValue(DT_REPORT.Rows(ii), "PP_OZNAKA")
                            Next
                        Catch ex As Exception

                        End Try


                    Catch ex As Exception
                        If ex.Message.IndexOf("A network-related or instance-specific error") > -1 Then
                            rowTotal("STATUS") = "CONNECTION FAILD"
                        Else
                            rowTotal("STATUS") = ex.Message
                        End If
                    End Try

                    bwMulty.ReportProgress(0, i + 1)
                Next
                ''rekapitulacija po grupama u odabranom periodu, samo račune ne skladišnice
            ElseIf _OPTION_CHOSED = 3 Then
                m_DT_TOTAL = New DataTable
                m_DT_TOTAL.Columns.Add("DB_NAZIV", GetType(String))
                m_DT_TOTAL.Columns.Add("STATUS", GetType(String))
                m_DT_TOTAL.Columns.Add("GRUPA", GetType(String))

                m_DT_TOTAL.Columns.Add("DAY_START", GetType(Date))
                m_DT_TOTAL.Columns.Add("DAY_STOP", GetType(Date))

                m_DT_TOTAL.Columns.Add("SD_NAZIV", GetType(String))
                m_DT_TOTAL.Columns.Add("SKL_NAME", GetType(String))
                m_DT_TOTAL.Columns.Add("TAX_NAME", GetType(String))
                m_DT_TOTAL.Columns.Add("NV", GetType(Double))
                m_DT_TOTAL.Columns.Add("VV", GetType(Double))
                m_DT_TOTAL.Columns.Add("TAX", GetType(Double))
                m_DT_TOTAL.Columns.Add("MV", GetType(Double))
                m_DT_TOTAL.Columns.Add("PN_IZNOS", GetType(Double))
                m_DT_TOTAL.Columns.Add("ART_COUNT", GetType(Double))


                Dim rowTotal As DataRow
                ' One filter serves every database: the period, M_SKIP_BILL_NC as CHOSED_OPTION
                ' and M_GROUP_BY_GROUP as IS_GROUP_BY.
                Dim FILTER As New BASE_FILTER
                FILTER.DateFrom = _DAY_START
                FILTER.DateTo = _DAY_END
                FILTER.CHOSED_OPTION = M_SKIP_BILL_NC
                FILTER.IS_GROUP_BY = M_GROUP_BY_GROUP


                For i As Integer = 0 To G_APP_BAZE.Rows.Count - 1
                    If bwMulty.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If
                    Try

                        rowTotal = m_DT_TOTAL.Rows.Add()
                        rowTotal("DAY_START") = _DAY_START
                        rowTotal("DAY_STOP") = _DAY_END

                        rowTotal("DB_NAZIV") = GetValue(G_APP_BAZE.Rows(i), "DB_NAZIV")
                        Dim G_DB_CONNECTION As String = GetValue(G_APP_BAZE.Rows(i), "DB_CONNECTION_STRING")

                        Dim DAL_SKL As New DAL_DB_SKLADISTA(G_DB_CONNECTION)
                        Dim DT_REPORT As DataTable
                        DT_REPORT = DAL_SKL.RM_IZV_REKAP_UI_GROUP_DOC(FILTER)
                        Try
                            ' Unlike option 2, every row including the extra ones gets the dates
                            ' and status OK. STATUS is set only inside this loop, so a database
                            ' returning no rows keeps a row with an empty status.
                            For ii As Integer = 0 To DT_REPORT.Rows.Count - 1
                                If ii <> 0 Then
                                    rowTotal = m_DT_TOTAL.Rows.Add()
                                End If

                                rowTotal("DB_NAZIV") = GetValue(G_APP_BAZE.Rows(i), "DB_NAZIV")
                                rowTotal("DAY_START") = _DAY_START
                                rowTotal("DAY_STOP") = _DAY_END
                                rowTotal("STATUS") = "OK"
                                rowTotal("SD_NAZIV") = GetValue(DT_REPORT.Rows(ii), "SD_NAZIV")
                                rowTotal("SKL_NAME") = GetValue(DT_REPORT.Rows(ii), "SKL_NAME")
                                rowTotal("TAX_NAME") = GetValue(DT_REPORT.Rows(ii), "TAX_NAME")
                                ' The report's AG_NAME column is stored under GRUPA.
                                rowTotal("GRUPA") = GetValue(DT_REPORT.Rows(ii), "AG_NAME")

                                rowTotal("NV") = GetValue(DT_REPORT.Rows(ii), "NV")
                                rowTotal("VV") = GetValue(DT_REPORT.Rows(ii), "VV")
                                rowTotal("TAX") = GetValue(DT_REPORT.Rows(ii), "TAX")
                                rowTotal("MV") = GetValue(DT_REPORT.Rows(ii), "MV")
                                rowTotal("PN_IZNOS") = GetValue(DT_REPORT.Rows(ii), "PN_IZNOS")
                                rowTotal("ART_COUNT") = GetValue(DT_REPORT.Rows(ii), "ART_COUNT")


                            Next
                        Catch ex As Exception

                        End Try


                    Catch ex As Exception
                        If ex.Message.IndexOf("A network-related or instance-specific error") > -1 Then
                            rowTotal("STATUS") = "CONNECTION FAILD"
                        Else
                            rowTotal("STATUS") = ex.Message
                        End If
                    End Try

                    bwMulty.ReportProgress(0, i + 1)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the bar to the processed-database count carried in UserState. It skips the update when
    ''' the progress form has not been assigned yet or is already disposed.
    ''' </summary>
    Private Sub bwMulty_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwMulty.ProgressChanged
        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing the progress form ends its ShowDialog in the click handler. A cancelled run shows
    ''' nothing, even though m_DT_TOTAL holds the rows built before cancellation.
    ''' </summary>
    Private Sub bwMulty_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMulty.RunWorkerCompleted
        Try
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
            End If
            If e.Cancelled Then
                Exit Sub
            End If

            ' Options 1 and 2 are rendered through frm_Report's local report viewer, and option 3
            ' is shown as a maximised grid of m_DT_TOTAL.
            If _OPTION_CHOSED = 1 Then
                Dim FRM As New frm_Report
                FRM.Print_PAYMENT_FISKAL(FRM.rptViewer.LocalReport, m_DT_TOTAL)
                FRM.ShowDialog()
                FRM.Dispose()
                FRM = Nothing
            ElseIf _OPTION_CHOSED = 2 Then
                Dim FRM As New frm_Report
                FRM.Print_UTRSCI_TOTAL_PERIOD(FRM.rptViewer.LocalReport, m_DT_TOTAL)
                FRM.ShowDialog()
                FRM.Dispose()
                FRM = Nothing

            ElseIf _OPTION_CHOSED = 3 Then

                Dim FRM_LOOK As New DRATATO.frm_ITEM_GRID(37, m_DT_TOTAL, True, True, Nothing, False, False, True, False)
                FRM_LOOK.WindowState = FormWindowState.Maximized
                FRM_LOOK.ShowDialog()
                FRM_LOOK.Dispose()
                FRM_LOOK = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: recapitulation permission, then the goods-module licence, then a
    ''' one-time load of the goods settings when G_RM_POSTAVKE is missing. Only the licence failure
    ''' shows a message.
    ''' </summary>
    Private Sub btnOtpremniceArtikli_Click(sender As Object, e As EventArgs)
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then
                Exit Sub
            End If
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_RM_POSTAVKE Is Nothing Then
                Load_Postavke_RM()
            End If
            Dim FRM As New ELTAREN.frm_RM_OtpremniceArtikliSearch
            FRM.ShowDialog()
            FRM.Dispose()
            FRM = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' ID is passed to ADMINISTRATE_AUTENFIFICATION_CONTROL and later stored as the filter's
    ''' KorisnikID; a failed check ends the handler before any dialog opens.
    ''' </summary>
    Private Sub btnLockDocuments_Click(sender As Object, e As EventArgs) Handles btnLockDocuments.Click
        Dim ID As Integer
        Try
            If Not ADMINISTRATE_AUTENFIFICATION_CONTROL(ID) Then
                Exit Sub
            End If

            ' The prompt starts at the current lock date.
            Dim FRM As New DRATATO.frm_HELP_Date_ENTER("Unesite datum do kojeg želite zaključati financijske i robne dokumente", G_Postavke_DB.DATE_LOCKED_TO)
            Dim odabir As System.Windows.Forms.DialogResult = FRM.ShowDialog()
            If odabir = Windows.Forms.DialogResult.OK Then

                Dim FILTER As New BASE_FILTER
                FILTER.KorisnikID = ID
                ' Both filter dates are set from the same DateToMaxHour value of the chosen date.
                FILTER.DateFrom = DateToMaxHour(FRM.CHOSED_VALUE)
                FILTER.DateTo = DateToMaxHour(FRM.CHOSED_VALUE)

                ' The lock is saved by frm_BASE_DB_Get action 13. Success is read from isOK, and
                ' on failure its m_bw_ErrMess text is shown.
                Dim FRM_SAVE As New DRATATO.frm_BASE_DB_Get
                FRM_SAVE.SetAction(13, FILTER)
                FRM_SAVE.ShowDialog()
                If FRM_SAVE.isOK = True Then
                    MessageBox.Show("Postavke uspješno spremljene!", "Info", MessageBoxButtons.OK)
                    ' The label is refreshed from G_Postavke_DB.DATE_LOCKED_TO, not from the
                    ' chosen date, using the same empty-for-MinValue rule as SetDatabaseData.
                    If G_Postavke_DB.DATE_LOCKED_TO.Equals(Date.MinValue) Then
                        lblLockDate.Text = ""
                    Else
                        lblLockDate.Text = DateToString(G_Postavke_DB.DATE_LOCKED_TO, False)
                    End If
                Else
                    MessageBox.Show(FRM_SAVE.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                FRM_SAVE.Dispose()
                FRM_SAVE = Nothing
            End If
            FRM.Dispose()
            FRM = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the prescription list with an empty filter. The button is enabled in SetDatabaseData
    ''' only when FIN_HAVE_HZZO_RECEPTI is set.
    ''' </summary>
    Private Sub btnRecepti_Click(sender As Object, e As EventArgs) Handles btnRecepti.Click
        Try

            Dim FILTER As New BASE_FILTER
            Dim FRM As New frm_Recepti_Lista(FILTER, False, False, True)
            FRM.ShowDialog()
            FRM.Dispose()
            FRM = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

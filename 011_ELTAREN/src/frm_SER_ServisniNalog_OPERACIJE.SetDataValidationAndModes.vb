' Moves a service order between this form's controls and the m_Nalog object, and decides whether
' the order may be saved. SetMode binds the item grid and switches between new (3), edit (1) and
' read-only (2). In new mode it also replaces m_Nalog and applies local defaults. SetData copies
' the controls into m_Nalog, optionally asks for a user code to set the creator, and then calls
' Recalculate_DOC. ValidateFields checks the header fields, the final-status stock rules in
' CAN_CLOSE_NALOG and the item descriptions. All of them share m_mode, m_Nalog and m_dtDataSource,
' and only new mode creates m_Nalog here, so it must already exist for the other paths.
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True and is set False by any failing step without leaving early, so the fields
    ''' below are still copied and Recalculate_DOC still runs after a failed authentication.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        Try

            ' In new mode the creator is either the logged-in user or, when the fiscalisation
            ' setting asks for authentication, whoever enters a valid user code. Edit and
            ' read-only modes leave USR_ID_CREATED untouched.
            If m_mode = 3 Then '-----------  NEW MODE
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        ' The trimmed CHOSED_VALUE of this prompt is the key used to fetch the
                        ' user. Cancelling the prompt gives False.
                        Dim fr_Usr As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If fr_Usr.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Dim fr_Get As New DRATATO.frm_BASE_DB_Get
                            fr_Get.SetAction(ENUM_DB_ACTION.BASE_USR_GetByKEY, fr_Usr.CHOSED_VALUE.Trim)
                            fr_Get.ShowDialog()
                            ' If the lookup itself fails, the error is shown and SetData is
                            ' False.
                            If fr_Get.isOK Then
                                Dim Korisnik As BASE_User = fr_Get.ResObj
                                ' The user must pass CanUserLogin and also be active. Each failure
                                ' shows its own message and leaves USR_ID_CREATED as SetMode set
                                ' it.
                                If Korisnik.CanUserLogin Then
                                    If Korisnik.USR_IS_ACTIVE = True Then
                                        m_Nalog.USR_ID_CREATED = Korisnik.ID
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SetData = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show(fr_Get.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                            fr_Get.Dispose()
                        Else
                            SetData = False
                        End If
                        fr_Usr.Dispose()
                    Catch ex As Exception
                        SetData = False
                    End Try
                Else
                    m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                End If
            End If

            ' The receipt date is copied as it stands because ValidateFields requires it. The four
            ' optional dates go through Check_DBNULL, the same check ValidateFields uses to detect
            ' an empty date.
            m_Nalog.DATE_PRIJEM = dtDatePrijem.Value
            m_Nalog.DATE_FINISHED = Check_DBNULL(dtDateFinished.Value)
            m_Nalog.DATE_OBAVIJESTI = Check_DBNULL(dtDateObavjesti.Value)
            m_Nalog.DATE_PICK_UP = Check_DBNULL(dtDatePickUP.Value)
            m_Nalog.DATE_ROK_ISPORUKE = Check_DBNULL(dtDateRokIsporuke.Value)
            m_Nalog.NAPOMENA = txtNapomena.Text
            m_Nalog.NAPOMENA_INTERNA = txtNapomena_INTERNA.Text


            m_Nalog.PROIZVOD_OPREMA = txtPredmetServisa.Text
            m_Nalog.SN_PARTNER_NARUDZBA_BR = txtPartnerNarudzbaBroj.Text
            m_Nalog.ART_COUNT = neCount.Value
            ' The whole table is handed over, including rows marked DELETED that the grid's view
            ' hides.
            m_Nalog.dtImput = m_dtDataSource

            ' Runs only after every field above is copied, so the recalculation sees the current
            ' values.
            Recalculate_DOC()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try

    End Function

    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported, with focus moved to the
    ''' control that fixes it. The item grid is checked only when every header check passes. An
    ''' exception also yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bValidateOK As Boolean = True
            Dim strMessage As String = ""


            ' Free-text subject is required only when no vehicle, machine or normativ is linked.
            ' For example, STROJ_ID 12 with an empty text box passes this check.
            If m_Nalog.STROJ_ID = 0 And m_Nalog.VOZILO_ID = 0 And m_Nalog.ART_NORMATIV_ID = 0 And txtPredmetServisa.Text.Trim = "" Then
                strMessage = "Unesite predmet naloga!"
                btnListPred.Focus()
                bValidateOK = False

            ElseIf m_Nalog.COMPANY_ID = 0 And m_Nalog.CONTACT_ID = System.Guid.Empty Then
                ' Reached when neither a company (0) nor a contact (Guid.Empty) is chosen. Either
                ' one alone is enough.
                strMessage = "Odaberite kontakt osobu ili firmu!"
                btnListContacts.Focus()
                bValidateOK = False
            ElseIf m_Nalog.VRSTA_ID = 0 Then
                strMessage = "Odaberite vrstu naloga!"
                btnListNalogType.Focus()
                bValidateOK = False
            ElseIf m_Nalog.STATUS_ID = 0 Then
                strMessage = "Odaberite status naloga!"
                btnListNalogStatus.Focus()
                bValidateOK = False
            ElseIf m_Nalog.USR_ID_ODRADIO = 0 And Not G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL Then
                ' Reached only when no responsible user is set and SER_ASSIGN_USER_BEFORE_BILL is
                ' off. With that setting on, the order may be saved without one.
                strMessage = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                bValidateOK = False
            ElseIf Check_DBNULL(dtDatePrijem.Value) Is Nothing Then
                ' The receipt date is always mandatory. The delivery deadline is mandatory only
                ' when SER_DATE_ZAVRSETKA_MANDATORY is set.
                strMessage = "Unesite datum prijema!"
                dtDatePrijem.Focus()
                bValidateOK = False
            ElseIf Check_DBNULL(dtDateRokIsporuke.Value) Is Nothing And G_Postavke_DB.SER_DATE_ZAVRSETKA_MANDATORY Then
                strMessage = "Unesite datum roka isporuke!"
                dtDateRokIsporuke.Focus()
                bValidateOK = False
            ElseIf Check_DBNULL(dtDateObavjesti.Value) IsNot Nothing AndAlso DateToMinHour(dtDateObavjesti.Value) < DateToMinHour(dtDatePrijem.Value) Then
                ' Notice and delivery dates are optional. When set, each is compared with the
                ' receipt date after both pass through DateToMinHour. An empty date skips the
                ' comparison.
                strMessage = "Datum obavijesti ne može biti manji od datuma prijema!"
                dtDateObavjesti.Focus()
                bValidateOK = False
            ElseIf Check_DBNULL(dtDateFinished.Value) IsNot Nothing AndAlso DateToMinHour(dtDateFinished.Value) < DateToMinHour(dtDatePrijem.Value) Then
                strMessage = "Datum isporuke ne može biti manji od datuma prijema!"
                dtDateFinished.Focus()
                bValidateOK = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS AndAlso Not CAN_CLOSE_NALOG(True, False, False) Then
                ' Each enabled stock rule calls CAN_CLOSE_NALOG with exactly one flag set. The
                ' rules are tried in this order and the first one that blocks wins, and none of
                ' them blocks unless the chosen status is final.
                strMessage = "Kod prebacivanja naloga u krajnji status sav fakturirani materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bValidateOK = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS AndAlso Not CAN_CLOSE_NALOG(False, True, False) Then
                strMessage = "Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bValidateOK = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS AndAlso Not CAN_CLOSE_NALOG(False, False, True) Then
                strMessage = "Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa prolaznog skladišta!"
                btnListNalogStatus.Focus()
                bValidateOK = False
            Else
                ' Rows flagged DELETED and the grid's add row are skipped. The first row whose
                ' OPIS is over 1000 characters or blank stops the loop. For example, a
                ' 1200-character description reports "1200 / 1000" and selects that cell.
                For i As Integer = 0 To grdStavke.Rows.Count - 1
                    If Not GetValue(grdStavke.Rows(i), "DELETED") And grdStavke.Rows(i).IsAddRow = False Then
                        If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                            strMessage = "Opis stavke prešao maksimalni broj karaktera!"
                            strMessage += vbNewLine & grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            bValidateOK = False
                            Exit For
                        ElseIf grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                            strMessage = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            bValidateOK = False
                            Exit For
                        End If
                    End If
                Next

            End If

            ' SendKeys then queues an Enter keystroke for whichever control has focus once the
            ' message box closes.
            If bValidateOK = False And strMessage <> "" Then
                MessageBox.Show(strMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
            Return bValidateOK

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' Reached only after an exception has been shown.
        Return False


    End Function

    ''' <summary>
    ''' Returns True at once unless the order's current status is final. Only the first set flag is
    ''' acted on, in the order released, factured, transit warehouse.
    ''' </summary>
    Private Function CAN_CLOSE_NALOG(bCheckRobaFactured As Boolean, bCheckRobaRelised As Boolean, bCHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS As Boolean) As Boolean
        ' The result starts True. An exception or a failed lookup sets it False, so either of
        ' them blocks closing.
        CAN_CLOSE_NALOG = True

        Try
            Dim stat As New SER_Status(m_Nalog.STATUS_ID)
            If stat.IS_FINAL Then
                If bCheckRobaRelised Then
                    Dim fr_Get As New frm_BASE_DB_Get
                    Dim filter As New BASE_FILTER
                    filter.SERVISNI_NALOG_ID = m_Nalog.ID
                    fr_Get.SetAction(ENUM_DB_ACTION.SER_CHECK_ROBA_ON_NALOG_0, filter)
                    fr_Get.ShowDialog()
                    If fr_Get.isOK Then
                        Dim dt As DataTable = fr_Get.ResObj
                        For i As Integer = 0 To dt.Rows.Count - 1
                            ' For the released check, any nonzero ODSTUPANJE blocks, positive or
                            ' negative. For example, -1 blocks here.
                            If Not GetValue(dt.Rows(i), "ODSTUPANJE") = 0 Then
                                fr_Get.Dispose()
                                Return False
                            End If
                        Next

                    Else
                        MessageBox.Show(fr_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CAN_CLOSE_NALOG = False
                    End If
                    fr_Get.Dispose()
                ElseIf bCheckRobaFactured Then
                    Dim fr_Get As New frm_BASE_DB_Get
                    Dim filter As New BASE_FILTER
                    filter.SERVISNI_NALOG_ID = m_Nalog.ID
                    fr_Get.SetAction(ENUM_DB_ACTION.SER_CHECK_ROBA_ON_NALOG_FACTURED, filter)
                    fr_Get.ShowDialog()
                    If fr_Get.isOK Then
                        Dim dt As DataTable = fr_Get.ResObj
                        For i As Integer = 0 To dt.Rows.Count - 1
                            ' For the factured check, only a positive ODSTUPANJE blocks. For
                            ' example, -2 passes here but would fail the released check.
                            If GetValue(dt.Rows(i), "ODSTUPANJE") > 0 Then
                                fr_Get.Dispose()
                                Return False
                            End If
                        Next

                    Else
                        MessageBox.Show(fr_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CAN_CLOSE_NALOG = False
                    End If
                    fr_Get.Dispose()
                ElseIf bCHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS Then
                    ' Runs only when the order has a transit warehouse; with an ID of 0 the result
                    ' stays True. The query goes straight through DAL_DB_SERVIS, so a database
                    ' error ends in the Catch rather than in a message from a dialog.
                    If m_Nalog.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA > 0 Then
                        Dim fr_Get As New frm_BASE_DB_Get
                        Dim filter As New BASE_FILTER
                        filter.SERVISNI_NALOG_ID = m_Nalog.ID
                        filter.SKLADISTE_ID = m_Nalog.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA
                        Dim dt As DataTable
                        Dim Dal As New DAL_DB_SERVIS(G_ConString)
                        dt = Dal.SER_CHECK_PROIZ_NALOG(filter)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            ' Any nonzero ODSTUPANJE_COUNT_PROL for the transit warehouse blocks
                            ' closing.
                            If Not GetValue(dt.Rows(i), "ODSTUPANJE_COUNT_PROL") = 0 Then
                                Return False
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            CAN_CLOSE_NALOG = False
        End Try
    End Function

    ''' <summary>
    ''' Blanks only the labels that display chosen lookups; the matching IDs in m_Nalog are not
    ''' reset here.
    ''' </summary>
    Public Sub ClearControls()
        lblPonuda.Text = ""
        lblBill.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
        lblNalogType.Text = ""
        lblNalogStatus.Text = ""
        lblNalogType.Text = ""
        lblUserAssigned.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the responsible user, status, type and delivery deadline from local settings, writing
    ''' both the label and the m_Nalog field, so m_Nalog must already exist. A zero ID means no
    ''' default. Any error is ignored silently.
    ''' </summary>
    Public Sub SetPredefiniranePostavke()
        Try

            ' An explicit default serviser takes precedence over the option to assign the
            ' logged-in user.
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID <> 0 Then
                lblUserAssigned.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER
                m_Nalog.USR_ID_ODRADIO = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID
            ElseIf G_Postavke_LOCAL.SER_SET_LOGED_USER_AS_ASSIGNED Then
                lblUserAssigned.Text = G_Korisnik_Logged.NAZIV
                m_Nalog.USR_ID_ODRADIO = G_Korisnik_Logged.ID
            End If

            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID <> 0 Then
                lblNalogStatus.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS
                m_Nalog.STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID
            End If

            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID <> 0 Then
                lblNalogType.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA
                m_Nalog.VRSTA_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID
            End If

            If G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END <> 0 Then
                ' The offset counts days from now and keeps the time of day. For example, 5 gives
                ' today plus five days; a negative value gives a past date.
                dtDateRokIsporuke.Value = DateAndTime.Now.AddDays(G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties the five date controls by assigning DBNull, the state ValidateFields tests through
    ''' Check_DBNULL. Errors are ignored.
    ''' </summary>
    Public Sub ClearData()
        Try
            dtDateObavjesti.Value = DBNull.Value
            dtDateFinished.Value = DBNull.Value
            dtDatePickUP.Value = DBNull.Value
            dtDatePrijem.Value = DBNull.Value
            dtDateRokIsporuke.Value = DBNull.Value
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Stores the mode first, so SetData later sees it. Mode values other than 3, 1 and 2 only
    ''' rebind the grid and adjust the subject fields.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            ' The table is built only while the grid has no columns, which is the first call;
            ' later calls reuse m_dtDataSource.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()

            Dim DV As New DataView(m_dtDataSource)
            ' The view hides rows marked DELETED. They stay in m_dtDataSource and still reach
            ' m_Nalog.dtImput in SetData.
            DV.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = DV

            If mode = 3 Then 'NEW MODE
                ClearData()
                Console.WriteLine(DateAndTime.Now.ToString("mm:ss.ffff") & " SET MODE 1 ")
                LoadProductsValueList()
                ClearControls()
                dtDatePrijem.Value = DateAndTime.Now
                ' Replaces any previous order. SetPredefiniranePostavke must run after this line,
                ' or its defaults would go to the old object and be lost.
                m_Nalog = New SER_Nalog
                m_Nalog.TIP_ID = 4
                SetPredefiniranePostavke()
                ' Sets the logged-in user as creator; SetData may later replace it with an
                ' authenticated user.
                m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                ' This fallback binds the table directly, without the DELETED filter.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If
                lblTitle.Text = "Unos radnog naloga"
                ' Empties a reused table so the new order starts with no items.
                m_dtDataSource.Rows.Clear()

                Console.WriteLine(DateAndTime.Now.ToString("mm:ss.ffff") & " SET MODE2 ")
                SetGUI_EditMode()
                UltraTabControl2.Tabs("PLAN").Visible = False
                UltraTabControl2.Tabs("HOURS").Visible = False

            ElseIf mode = 1 Then 'EDIT MODE
                LoadProductsValueList()
                grdStavke.PerformAction(39)
                SetGUI_EditMode()

            ElseIf mode = 2 Then 'READONLY MODE
                SetGUI_ReadOnlyMode()
                UltraTabControl2.Tabs("PLAN").Visible = True
                UltraTabControl2.Tabs("HOURS").Visible = True

            End If

            ' Shows the linked subject as a label, or the free-text box when none of the three IDs
            ' is set, matching the first check in ValidateFields. In edit and read-only modes the
            ' caller must have set m_Nalog; if it is Nothing, the handler shows the exception.
            If m_Nalog.VOZILO_ID > 0 Or m_Nalog.STROJ_ID > 0 Or m_Nalog.ART_NORMATIV_ID > 0 Then
                txtPredmetServisa.Visible = False
                lblPredmetServisa.Visible = True
            Else
                txtPredmetServisa.Visible = True
                lblPredmetServisa.Visible = False
            End If

            SetDataGridAppearence()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Read-only layout. Only the Edit and Close buttons stay visible, the lookup buttons are
    ''' hidden, the display labels take the date pickers' widths, and focus goes to Close.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        SplitContainer2.Panel2Collapsed = False
        SplitContainer4.Panel2Collapsed = True
        UltraTabControl2.SelectedTab = UltraTabControl2.Tabs("PLAN")
        Me.ActiveControl = btnClose


        CancelToolStripMenuItem.Enabled = False

        ' Sized to panMain's width minus pan4 and a 5-pixel gap. For example, 1000 and 200 give
        ' 795.
        Me.SplitContainer1.Size = New Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        Me.pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        btnListPred.Visible = False
        lblCompany.Width = dtDatePrijem.Width
        lblContact.Width = dtDatePrijem.Width
        txtPredmetServisa.Width = dtDatePrijem.Width
        txtPartnerNarudzbaBroj.Width = dtDatePrijem.Width
        lblPredmetServisa.Width = dtDatePrijem.Width
        neCount.Width = dtDatePrijem.Width
        lblNalogStatus.Width = dtDatePrijem.Width


        lblNalogType.Width = dtDatePickUP.Width
        lblSO.Width = dtDatePickUP.Width
        lblUserAssigned.Width = dtDatePrijem.Width


        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateObavjesti, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePickUP, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateRokIsporuke, False)
        SET_GUI_TEXTBOX(txtPredmetServisa, False, False, False)
        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, False, False, False)
        SET_GUI_TEXTBOX(txtNapomena, False, False, False)
        SET_GUI_TEXTBOX(txtNapomena_INTERNA, False, False, False)
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListNalogType.Visible = False
        btnListNalogStatus.Visible = False
        btnListSO.Visible = False

        SET_GUI_NUMERIC_EDITOR(neCount, False, True, 2)

    End Sub


End Class

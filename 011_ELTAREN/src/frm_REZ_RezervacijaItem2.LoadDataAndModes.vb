' Shows one reservation in a form, lets the user edit it and writes the changes back to the same
' reservation object. SetMode creates the item table m_dtDataSource when the grid band has no
' columns and binds a filtered view of it. LoadData expects that table to exist: it clears it and
' refills it from the reservation's item rows. SetData copies the control values and the whole
' item table back into m_Reservation, and it can ask for a user code first. ValidateFields checks
' the ids on m_Reservation. The picker buttons and the Ponisti context menu set or clear those
' ids.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Config
Imports DRATATO.mod_Cryptography
Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the reservation's fields into the header controls. It then rebuilds the item grid
    ''' from DT_ARTIKLI by mapping each source column onto the grid table's column names. Items,
    ''' bill recalculation and the guest grid are only touched when DT_ARTIKLI is not Nothing.
    ''' </summary>
    Public Sub LoadData(ByVal oAppointment As REZ_ResoutceRezervacija)
        Try
            m_Reservation = oAppointment
            Me.Text = "Rezervacija broj: " & m_Reservation.ID.ToString
            'setdata in controls
            Me.dtStartDate.Value = m_Reservation.DATUM_START
            Me.dtEndDate.Value = m_Reservation.DATUM_STOP
            Me.txtNapomena.Text = m_Reservation.OPIS
            lblCompany.Text = m_Reservation.COMPANY
            lblContact.Text = m_Reservation.CONTACT
            lblStatus.Text = m_Reservation.STATUS_NAZIV
            lblResurs.Text = m_Reservation.RESOURCE_NAZIV
            lblRezervacijaResursa.Text = m_Reservation.RR_RADNISATI_ID
            cbAlldayEvent.Checked = m_Reservation.IS_ALL_DAY_EVENT
            lbl_KorDodjeljen.Text = m_Reservation.KORISNIK_DODJELJEN
            lblNote.Text = m_Reservation.KORESPODENCIJA
            lblNalog.Text = m_Reservation.NALOG_LABEL
            lblBill.Text = m_Reservation.BILL_LABEL
            lblMembershipCard.Text = m_Reservation.MEM_IDENTIFICATION
            lblUpit.Text = m_Reservation.UPIT_LABEL
            lblPaymentType.Text = m_Reservation.NP_NAZIV
            txtKarticaBroj.Text = m_Reservation.KARTICA_BROJ
            txtKarticaKontrolniBroj.Text = m_Reservation.KARTICA_KONTROLNI_BROJ
            dtKarticaValjanost.Value = m_Reservation.KARTICA_VALJANOST
            neBrojDjece.Value = m_Reservation.BROJ_DJECE
            neBrojOdraslih.Value = m_Reservation.BROJ_ODRASLIH
            Call CheckFiles()
            'clear the grid datasource
            m_dtDataSource.Rows.Clear()
            If Not m_Reservation.DT_ARTIKLI Is Nothing Then
                For i As Integer = 0 To m_Reservation.DT_ARTIKLI.Rows.Count - 1 'koristi se da ispuni grid (if anychange on items)
                    ' Each row has its own handler, so a bad value shows a message and the loop
                    ' moves on to the next item. Rows.Add has already run by then, so the partly
                    ' filled row stays in the table.
                    Try
                        Dim NewRow As DataRow = m_dtDataSource.Rows.Add()
                        NewRow.Item("ID") = m_Reservation.DT_ARTIKLI.Rows(i).Item("RA_ID")
                        NewRow.Item("NAZIV") = m_Reservation.DT_ARTIKLI.Rows(i).Item("ART_NAZIV")
                        NewRow.Item("OPIS") = m_Reservation.DT_ARTIKLI.Rows(i).Item("RA_ART_OPIS")
                        NewRow.Item("ARTIKAL_ID") = m_Reservation.DT_ARTIKLI.Rows(i).Item("RA_ART_ID")
                        NewRow.Item("CODE") = m_Reservation.DT_ARTIKLI.Rows(i).Item("ART_SIFRA")
                        NewRow.Item("QUANTITY") = m_Reservation.DT_ARTIKLI.Rows(i).Item("RA_COUNT")
                        NewRow.Item("RABAT") = m_Reservation.DT_ARTIKLI.Rows(i).Item("RA_DISCOUNT")
                        NewRow.Item("JED_MJERE") = m_Reservation.DT_ARTIKLI.Rows(i).Item("RA_MJERA")
                        NewRow.Item("PRICE") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        ' Applies the discount as a percentage of the price. For example, price
                        ' 200 with discount 15 gives 200 - 200 * 15 / 100 = 170.
                        NewRow.Item("PRICE_RABAT") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_PRICE") - GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_PRICE") * GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_DISCOUNT") / 100
                        NewRow.Item("PDV") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "TAX_VALUE")
                        NewRow.Item("PDV_ID") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_TAX_ID")
                        NewRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")
                        ' DELETED must be False for the row to pass the "DELETED=FALSE" filter on
                        ' the grid's view.
                        NewRow.Item("DELETED") = False
                        NewRow.Item("DELETE") = "BRIŠI"
                        NewRow.Item("MPC") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_MPC")
                        NewRow.Item("MPC_RABAT") = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_MPC_WITH_DISCOUNT")
                        ' Multiplies the discounted retail price by the item count and adds
                        ' 0.0001. For example, 12.5 * 3 = 37.5 is stored as 37.5001.
                        NewRow.Item("TOTAL_MPC") = (NewRow.Item("MPC_RABAT") * GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_COUNT")) + 0.0001
                        NewRow.Item("USER_ASIGNED") = GetStringValue(m_Reservation.DT_ARTIKLI.Rows(i), "USER_ASSIGNED")
                        ' The user id passes through an Integer variable, so GetValue's result is
                        ' converted to Integer before it is stored.
                        Dim check As Integer = GetValue(m_Reservation.DT_ARTIKLI.Rows(i), "RA_USR_ID")
                        NewRow.Item("USER_ASIGNED_ID") = check

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                If Me.txtNapomena.Text.Trim <> "" Then
                End If
                ' Runs once, after all item rows are in place, so the bill totals and the grid
                ' display reflect the complete list.
                Call Recalculate_Bill()
                grdStavke.UpdateData()

                grdGosti.DataSource = m_Reservation.DT_GUESTS
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub DeleteTask(ByVal iReminderType As Integer)
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modally shown form closes it with Cancel. This handler has no
    ''' Handles clause.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' All-day events show the date only, while other events also show hours and minutes. SetData
    ''' then cuts off the time part for all-day events.
    ''' </summary>
    Private Sub cbAlldayEvent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAlldayEvent.CheckedChanged
        If cbAlldayEvent.Checked = True Then
            Me.dtStartDate.Format = "dd.MM.yyyy"
            Me.dtEndDate.Format = "dd.MM.yyyy"
        Else
            Me.dtStartDate.Format = "dd.MM.yyyy. HH:mm"
            Me.dtEndDate.Format = "dd.MM.yyyy. HH:mm"
        End If
    End Sub

    ''' <summary>
    ''' Returns False when the user-code prompt is cancelled or the code is rejected. Even then, the
    ''' lines after the authentication block still write the remaining fields into m_Reservation.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        Try
            If cbAlldayEvent.Checked = True Then
                ' Keeps only year, month and day, so a picked value of 15:30 becomes 00:00 of the
                ' same day for both start and end.
                m_Reservation.DATUM_START = New Date(Me.dtStartDate.Value.Year, Me.dtStartDate.Value.Month, Me.dtStartDate.Value.Day)
                m_Reservation.DATUM_STOP = New Date(Me.dtEndDate.Value.Year, Me.dtEndDate.Value.Month, Me.dtEndDate.Value.Day)
            Else
                m_Reservation.DATUM_START = Me.dtStartDate.Value
                m_Reservation.DATUM_STOP = Me.dtEndDate.Value
            End If


            ' The fiscal configuration is loaded on first use, before its flag is read.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()
            ' When the configured flag is on, the creator id comes from a user code typed in. That
            ' code is looked up through frm_BASE_DB_Get with action 123. The id is taken only if
            ' the user can log in and is active; every other outcome shows a message and returns
            ' False.
            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then
                Try
                    Dim temp_HELP_EditTxt As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                    If temp_HELP_EditTxt.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim temp_frm_BASE_DB_Get As New DRATATO.frm_BASE_DB_Get
                        temp_frm_BASE_DB_Get.SetAction(123, temp_HELP_EditTxt.CHOSED_VALUE.Trim)
                        temp_frm_BASE_DB_Get.ShowDialog()
                        If temp_frm_BASE_DB_Get.isOK Then
                            Dim temp_Logged_User As BASE_User = temp_frm_BASE_DB_Get.ResObj
                            If temp_Logged_User.CanUserLogin = True Then
                                If temp_Logged_User.USR_IS_ACTIVE = True Then
                                    m_Reservation.KOR_ID_KREIRAO = temp_Logged_User.ID
                                Else
                                    MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                        Else
                            MessageBox.Show(temp_frm_BASE_DB_Get.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            SetData = False
                        End If
                        ' Both dialogs are disposed here, once the result has been read, on the
                        ' paths that reach these lines.
                        temp_frm_BASE_DB_Get.Dispose()
                    Else
                        SetData = False
                    End If
                    temp_HELP_EditTxt.Dispose()
                Catch ex As Exception
                    SetData = False
                End Try
            Else
                ' Without the authentication flag, the creator is the user who is logged in.
                m_Reservation.KOR_ID_KREIRAO = G_Korisnik_Logged.ID
            End If


            m_Reservation.OPIS = txtNapomena.Text
            m_Reservation.IS_ALL_DAY_EVENT = cbAlldayEvent.Checked
            ' KOR_ID is always the logged-in user, even when a different user was authenticated as
            ' creator above.
            m_Reservation.KOR_ID = G_Korisnik_Logged.ID
            m_Reservation.KARTICA_BROJ = txtKarticaBroj.Text
            m_Reservation.KARTICA_KONTROLNI_BROJ = txtKarticaKontrolniBroj.Text
            m_Reservation.KARTICA_VALJANOST = Check_DBNULL(dtKarticaValjanost.Value)
            m_Reservation.BROJ_DJECE = neBrojDjece.Value
            m_Reservation.BROJ_ODRASLIH = neBrojOdraslih.Value

            'setdata in grid
            m_Reservation.DT_IMPUTS = m_dtDataSource


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Checks run as one ElseIf chain, so only the first failing rule is reported and its picker
    ''' button gets focus. For example, with status 0 and user 0, only the status message appears.
    ''' Exceptions are logged and give False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim result As Boolean = True
            Dim sMsg As String = ""
            ' Both operands of And are always evaluated. The linked resource reservation is
            ' required only when REZ_TYPE is 1.
            If G_Postavke_DB.REZ_TYPE = 1 And m_Reservation.RR_RADNISATI_ID = 0 Then
                sMsg = "Odaberite rezervaciju resursa za koji se veže rezervacija!"
                btnListRezervacijaResursa.Focus()
                result = False
            ElseIf m_Reservation.RESOURCE_ID = 0 And G_Postavke_LOCAL.REZ_MANDATORY_RESOURCE Then
                sMsg = "Unesite resurs!"
                btnListResursa.Focus()
                result = False
            ElseIf m_Reservation.STATUS_ID = 0 Then
                sMsg = "Odaberite status!"
                btnListStatus.Focus()
                result = False
            ElseIf m_Reservation.KOR_ID_DODJELJEN = 0 Then
                sMsg = "Odaberite korisnika!"
                btnListKorisnik.Focus()
                result = False
            ElseIf m_Reservation.COMPANY_ID = 0 And m_Reservation.CONTACT_ID.Equals(Guid.Empty) Then
                sMsg = "Odaberite kontakt!"
                btnListContacts.Focus()
                result = False
            ElseIf m_Reservation.DATUM_START > m_Reservation.DATUM_STOP Then
                sMsg = "Vrijeme završetka mora biti veće ili jednako početnom vremenu!"
                dtStartDate.Focus()
                result = False
            End If
            If result = False And sMsg <> "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If

            Return result
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)

        End Try
        Return False
    End Function
    Private Sub btnListaPredmeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the text of the control the context menu was opened on. Any failure is ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim menu As ToolStripMenuItem = sender
            Dim cms As ContextMenuStrip = menu.Owner
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears both the id and the label of the control the menu was opened on. The ids are reset to
    ''' 0 or Guid.Empty, which ValidateFields treats as not chosen. Other controls fall through
    ''' without any change.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PonistiToolStripMenuItem.Click

        Dim menu As ToolStripMenuItem = sender
        Dim cms As ContextMenuStrip = menu.Owner
        If cms.SourceControl.Equals(Me.lbl_KorDodjeljen) Then
            m_Reservation.KOR_ID_DODJELJEN = 0
            lbl_KorDodjeljen.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblCompany) Then
            m_Reservation.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblResurs) Then
            m_Reservation.RESOURCE_ID = 0
            lblResurs.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblPaymentType) Then
            m_Reservation.NP_ID = 0
            lblPaymentType.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblContact) Then
            m_Reservation.CONTACT_ID = Guid.Empty
            lblContact.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblMembershipCard) Then
            m_Reservation.MEM_ID = 0
            lblMembershipCard.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblUpit) Then
            m_Reservation.UPIT_ID = Guid.Empty
            lblUpit.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Only read-only mode (2) switches to edit mode (1). Other modes ignore the click.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Mode = 2 Then
            SetMode(1)
        End If
    End Sub

#Region "GRID"

    ''' <summary>
    ''' Builds the grid table's schema. LoadData fills only part of these columns, so columns such
    ''' as ORDER, TOTAL or GROUP remain empty for loaded rows.
    ''' </summary>
    Public Function CreateAccount_DataSource() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("ORDER", GetType(Integer))
        dt.Columns.Add("RED", GetType(String))
        dt.Columns.Add("CODE", GetType(String))
        dt.Columns.Add("ART_BAR_KOD", GetType(String))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("JED_MJERE", GetType(String))
        dt.Columns.Add("QUANTITY", GetType(Double))
        dt.Columns.Add("QUANTITY_SKL", GetType(Double))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("MPC", GetType(Double))
        dt.Columns.Add("RABAT", GetType(Double))
        dt.Columns.Add("PRICE_RABAT", GetType(Double))
        dt.Columns.Add("MPC_RABAT", GetType(Double))
        dt.Columns.Add("PDV", GetType(Double))
        dt.Columns.Add("PDV_ID", GetType(Integer))
        dt.Columns.Add("TOTAL", GetType(Double))
        dt.Columns.Add("TOTAL_MPC", GetType(Double))
        dt.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))
        dt.Columns.Add("GROUP_ID", GetType(Integer))
        dt.Columns.Add("GROUP", GetType(String))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns.Add("IS_USLUGA", GetType(Boolean))
        dt.Columns.Add("HAVE_PP", GetType(Boolean))
        dt.Columns.Add("USER_ASIGNED", GetType(String))
        dt.Columns.Add("USER_ASIGNED_ID", GetType(Integer))
        Return dt
    End Function
#End Region

    ''' <summary>
    ''' The item table is created only when the grid band has no columns yet. Later calls keep the
    ''' existing table and its rows, and they rebind a new filtered view each time. Mode 2 is
    ''' read-only, modes 1 and 3 are editable, and any other value changes no layout.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer) 'mode=1 edit mode
        Try
            m_Mode = mode
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                'initialize datasource
                m_dtDataSource = CreateAccount_DataSource()
            End If
            Dim newview As New DataView(m_dtDataSource)
            newview.RowFilter = "DELETED=FALSE"
            Me.grdStavke.DataSource = newview

            If m_Mode = 2 Then
                'read only mod
                Call SetGUI_ReadOnlyMode()
            ElseIf m_Mode = 1 Then
                Call SetGUI_EditMode()
            ElseIf m_Mode = 3 Then
                Call SetGUI_EditMode()
                ' Mode 3 uses the edit layout and also clears the card validity date.
                dtKarticaValjanost.Value = Nothing

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Swaps Save and Cancel for Edit and Close, disables the editors and hides every picker
    ''' button. Labels are widened to lblNalog's width, presumably to take the space the hidden
    ''' buttons left. Errors here are swallowed.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Try
            Me.ActiveControl = btnClose

            ' Disabling Ponisti stops the context menu from clearing ids while the form is
            ' read-only.
            Me.PonistiToolStripMenuItem.Enabled = False
            Me.btnEdit.Visible = True
            Me.btnSave.Visible = False
            Me.btnCancel.Visible = False
            Me.btnClose.Visible = True
            Me.cbAlldayEvent.Enabled = False
            Me.btnListResursa.Visible = False
            Me.lbl_KorDodjeljen.Width = lblNalog.Width
            Me.lblRezervacijaResursa.Width = lblNalog.Width
            Me.lblUpit.Width = lblNalog.Width
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtEndDate, False)
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtStartDate, False)
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtKarticaValjanost, False)
            mod_GUI.SET_GUI_TEXTBOX(Me.txtNapomena, False, False, False)
            mod_GUI.SET_GUI_TEXTBOX(Me.txtKarticaBroj, False, False, False)
            mod_GUI.SET_GUI_TEXTBOX(Me.txtKarticaKontrolniBroj, False, False, False)
            mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neBrojDjece, False, False, 2)
            mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neBrojOdraslih, False, False, 2)
            Me.btnListPaymentType.Visible = False
            Me.btnListComp.Visible = False
            Me.btnListContacts.Visible = False
            Me.btnListKorisnik.Visible = False
            Me.btnListStatus.Visible = False
            Me.btnMembershipCard.Visible = False
            Me.btnListUpiti.Visible = False
            Me.btnListRezervacijaResursa.Visible = False
            ' In read-only mode the second panel of SplitContainer1 is hidden and the second panel
            ' of SplitContainer2 is shown.
            Me.SplitContainer1.Panel2Collapsed = True
            Me.SplitContainer2.Panel2Collapsed = False
        Catch ex As Exception
        End Try
    End Sub

End Class

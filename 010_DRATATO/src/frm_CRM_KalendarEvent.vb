''' <summary>
''' A modal dialog for viewing, editing or creating one CRM_KalendarEvent, with fields bound by hand
''' to the object held in m_Appointment. The constructor sets the mode first and then calls
''' LoadData, which copies the object into the controls. On save, SetData copies the controls back
''' into the same object and ValidateFields checks it. A frm_BASE_DB_Get dialog then runs action 553
''' or 554, and only success closes the form with OK. The company, contact, user, type and reminder
''' pickers write straight into m_Appointment and its labels, and never go through SetData. The mode
''' decides which controls are enabled and which buttons are shown.
''' </summary>
Public Class frm_CRM_KalendarEvent
    ''' <summary>
    ''' Becomes True only after a save succeeds, so a caller can check it after the dialog closes to
    ''' know whether to reload its own data.
    ''' </summary>
    Public bIsChanged As Boolean = False

    ''' <summary>
    ''' Edited in place: LoadData replaces the reference, SetData overwrites its scalar fields from
    ''' the controls, and each list picker sets its id and name fields as soon as a choice is made.
    ''' </summary>
    Public m_Appointment As CRM_KalendarEvent
    Private m_Mode As Integer   '1- UREĐIVANJE    2- SAMO PREGLED 3- NOVI ZADATAK PO ODABRANOJ KORESPODENCIJI

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown


        ' Escape closes the form in every mode without saving. Any other key is handed to
        ' ShowPrecaci along with its event args.
        If e.KeyCode = Keys.Escape Then

            Me.Close()

            'help prozor
        Else
            Call ShowPrecaci(e)

        End If
    End Sub

    Public Sub New(ByRef myAppointmentEvent As CRM_KalendarEvent, iMODE As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetMode(iMODE)
        ' SetMode runs before LoadData, so any database dialog SetMode opens appears before the
        ' fields are filled. The read-only or edit layout is already in place when the values
        ' arrive.
        LoadData(myAppointmentEvent)

    End Sub

    ''' <summary>
    ''' Fills every control from the given appointment and makes it the form's current object.
    ''' RefreshData also calls it with a freshly loaded object.
    ''' </summary>
    Public Sub LoadData(oAppointment As CRM_KalendarEvent)
        Try
            m_Appointment = oAppointment
            txtLocation.Text = m_Appointment.LOKACIJA
            txtSubject.Text = m_Appointment.NASLOV
            ' Each start and stop value goes into both a date picker and a time picker. SetData
            ' later rebuilds the value from the date part of one and the hour and minute of the
            ' other.
            dtStartDate.Value = m_Appointment.DATUM_START
            dtStartTime.Value = m_Appointment.DATUM_START
            ' The end pickers are set after the start pickers, so the stored end wins over any
            ' change that the start pickers' ValueChanged handlers make to the end while loading.
            dtEndDate.Value = m_Appointment.DATUM_STOP
            dtEndTime.Value = m_Appointment.DATUM_STOP
            txtBody.Text = m_Appointment.OPIS
            lblCompany.Text = m_Appointment.COMPANY
            lblContact.Text = m_Appointment.CONTACT
            lblKalendarTip.Text = m_Appointment.KALENDAR_TIP
            ' Setting the check box raises cbAlldayEvent_CheckedChanged, which hides or shows the
            ' time pickers to match the stored flag.
            Me.cbAlldayEvent.Checked = m_Appointment.IS_ALL_DAY_EVENT




            Call SetReminderLabel(m_Appointment.DATUM_PODSJETNIK)
            lbl_KorDodjeljen.Text = m_Appointment.KORISNIK_DODJELJEN
            lblNote.Text = m_Appointment.KORESPODENCIJA
            lblUserCreated.Text = m_Appointment.KORISNIK_KREIRAO
            ' The creator fields are display-only: SetData never writes them back.
            lblDateCreated.Text = DateToString(m_Appointment.DATUM_KREIRAN, False)

        Catch ex As Exception

        End Try
    End Sub

    Public Sub DeleteTask(iReminderType As Integer)
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub
    Private Sub btnAddRem_Click(sender As System.Object, e As System.EventArgs)
        Try

        Catch ex As Exception
            Call ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Date.MinValue is the marker for "no reminder" here, and it gives an empty label. Any other
    ''' value is shown as day.month.year. followed by hours and minutes, so a reminder at 9:05
    ''' prints its time as 09:05.
    ''' </summary>
    Public Sub SetReminderLabel(dDate As Date)
        'set remindeer label
        Try
            If Not dDate.Equals(Date.MinValue) Then
                lblReminder.Text = dDate.ToString("dd.MM.yyyy. HH:mm")
            Else
                lblReminder.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpHour_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtStartTime.ValueChanged
        Try
            ' Only the time parts are compared here. If the end shows 09:00 and the start is moved
            ' to 10:00, the end becomes 10:30; if the end is already later, it is left alone.
            If dtEndTime.Value < dtStartTime.Value Then
                dtEndTime.Value = dtStartTime.Value.AddMinutes(30)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbAlldayEvent_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbAlldayEvent.CheckedChanged
        ' Hiding the time pickers matches SetData, which ignores them when the box is checked and
        ' stores midnight of each chosen day.
        If cbAlldayEvent.Checked Then
            Me.dtStartTime.Visible = False
            Me.dtEndTime.Visible = False

        Else
            Me.dtStartTime.Visible = True
            Me.dtEndTime.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Must run before ValidateFields, because the start/stop check there compares the values this
    ''' method writes.
    ''' </summary>
    Public Sub SetData()
        Try

            m_Appointment.LOKACIJA = txtLocation.Text
            m_Appointment.NASLOV = txtSubject.Text
            If cbAlldayEvent.Checked Then
                ' An all-day event keeps only the date. A start picker on day D at 14:37 stores D
                ' at 00:00:00, and an end on the same day also stores 00:00:00, which passes the
                ' start <= stop check.
                m_Appointment.DATUM_START = New Date(dtStartDate.Value.Year, dtStartDate.Value.Month, dtStartDate.Value.Day)
                m_Appointment.DATUM_STOP = New Date(dtEndDate.Value.Year, dtEndDate.Value.Month, dtEndDate.Value.Day)
            Else
                ' Seconds are always set to 0. A start time of 14:37:52 on day D is stored as D
                ' 14:37:00.
                m_Appointment.DATUM_START = New Date(dtStartDate.Value.Year, dtStartDate.Value.Month, dtStartDate.Value.Day, dtStartTime.Value.Hour, dtStartTime.Value.Minute, 0)
                m_Appointment.DATUM_STOP = New Date(dtEndDate.Value.Year, dtEndDate.Value.Month, dtEndDate.Value.Day, dtEndTime.Value.Hour, dtEndTime.Value.Minute, 0)
            End If

            m_Appointment.OPIS = txtBody.Text
            m_Appointment.IS_ALL_DAY_EVENT = cbAlldayEvent.Checked
            ' The logged-in user's id is written on every SetData, whatever value the appointment
            ' held before.
            m_Appointment.KOR_ID = G_Korisnik_Logged.ID

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order, and only the first failure is reported and focused. A
    ''' missing subject hides a missing type or user until the subject is filled in. Any exception
    ''' is logged and counts as invalid.
    ''' </summary>
    Public Function ValidateFields() As Boolean

        Try
            Dim bValid As Boolean = True
            Dim sMessage As String = ""


            If txtSubject.Text = "" Then
                sMessage = "Unesite naslov!"
                txtSubject.Focus()
                bValid = False

            ElseIf m_Appointment.KALENDAR_TIP_ID = 0 Then
                sMessage = "Odaberite tip događaja!"
                btnListKalendarTip.Focus()
                bValid = False


            ElseIf m_Appointment.KOR_ID_DODJELJEN = 0 Then
                sMessage = "Odaberite korisnika!"
                btnListKorisnik.Focus()
                bValid = False

            ElseIf m_Appointment.DATUM_START > m_Appointment.DATUM_STOP Then
                sMessage = "Vrijeme završetka mora biti veće ili jednako početnom vremenu!"
                dtStartDate.Focus()
                bValid = False

            End If

            If bValid = False Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return bValid

        Catch ex As Exception
            Call ErrorFileWrite(ex.ToString)
            Return False
        End Try


    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs)
        Try
            Call SetData()
            If ValidateFields() Then
                Dim o As New frm_BASE_DB_Get
                o.ShowDialog()

                If o.isOK Then
                    bIsChanged = True
                    Me.m_Appointment = o.ResObj
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    MessageBox.Show(o.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Call o.Dispose()
            End If
        Catch ex As Exception
            Call ErrorFileWrite(ex.ToString)
        End Try
    End Sub
    Private Sub btnDeleteRem_Click(sender As System.Object, e As System.EventArgs)
        m_Appointment.DATUM_PODSJETNIK = Nothing
        Call SetReminderLabel(Nothing)

    End Sub

    Private Sub btnListaPredmeta_Click(sender As System.Object, e As System.EventArgs)
        Try


        Catch ex As Exception
            Call ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    Private Sub dtStartDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtStartDate.ValueChanged
        Try
            ' Only the date parts are compared. When the end date falls before the new start date,
            ' the end takes the start picker's full value; an end on the same day or later is left
            ' alone.
            If dtEndDate.Value.Date < dtStartDate.Value.Date Then
                dtEndDate.Value = dtStartDate.Value
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListKorisnik_Click(sender As System.Object, e As System.EventArgs)
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            ' The menu is shared by several labels, so the target is found through the
            ' ContextMenuStrip's SourceControl, the control the menu was opened on.
            Dim fc As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(fc.Owner, ContextMenuStrip)
            ' Passing False to SetDataObject means the clipboard copy is not kept after the
            ' application exits.
            Clipboard.SetDataObject(cms.SourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever link the context menu was opened on, both in the object and on its label.
    ''' SetGUI_ReadOnlyMode disables this item, so it can only act in edit modes.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PonistiToolStripMenuItem.Click
        Dim fc As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = CType(fc.Owner, ContextMenuStrip)

        If cms.SourceControl.Equals(Me.lbl_KorDodjeljen) Then
            m_Appointment.KOR_ID_DODJELJEN = 0
            lbl_KorDodjeljen.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblCompany) Then
            m_Appointment.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblContact) Then
            ' The contact id is reset to Nothing rather than 0. lblContact_Click tests for
            ' Nothing, so after this a click opens no contact detail.
            m_Appointment.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblReminder) Then
            Me.m_Appointment.IS_REMINDER = False
            ' Date.MinValue is what SetReminderLabel and btnAddRemKreator_Click treat as "no
            ' reminder". The next reminder dialog will therefore start at Now.
            Me.m_Appointment.DATUM_PODSJETNIK = Date.MinValue
            Me.lblReminder.Text = ""

        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs)
        If m_Mode = 2 Then
            SetMode(1)
        End If
    End Sub

    ''' <summary>
    ''' Every call first runs action 50, but only while the global G_CRM_CHANELS is Nothing. The
    ''' layout is then chosen: 2 gives read-only, and 1 or 3 give the same edit layout. Any other
    ''' value changes no controls.
    ''' </summary>
    Public Sub SetMode(mode As Integer)
        Try
            m_Mode = mode

            If G_CRM_CHANELS Is Nothing Then
                Dim frm As New frm_BASE_DB_Get
                Call frm.SetAction(50, Nothing)
                frm.ShowDialog()
                ' A failed action only shows its message. The mode is still applied and the form
                ' still opens.
                If Not frm.isOK Then
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                frm.Dispose()
            End If

            If m_Mode = 2 Then
                SetGUI_ReadOnlyMode()
            ElseIf m_Mode = 1 Then

                SetGUI_EditMode()
            ElseIf m_Mode = 3 Then
                SetGUI_EditMode()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Hides the list and save buttons and disables the inputs. The link labels are widened to the
    ''' subject box's width to fill the space freed by the hidden list buttons.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = btnClose
        PonistiToolStripMenuItem.Enabled = False
        btnEdit.Visible = True
        btnSave.Visible = False

        btnCancel.Visible = False
        btnClose.Visible = True
        btnAddRemKreator.Visible = False

        cbAlldayEvent.Enabled = False
        lblCompany.Width = txtSubject.Width
        lblContact.Width = txtSubject.Width
        lbl_KorDodjeljen.Width = txtSubject.Width
        lblKalendarTip.Width = txtSubject.Width


        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtEndDate, False)
        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtEndTime, False)
        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtStartDate, False)
        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtStartTime, False)

        SET_GUI_TEXTBOX(txtBody, False, False, False)
        SET_GUI_TEXTBOX(txtLocation, False, False, False)
        SET_GUI_TEXTBOX(txtSubject, False, False, False)



        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListKorisnik.Visible = False
        btnListKalendarTip.Visible = False

    End Sub

    ''' <summary>
    ''' Narrows each link label to make room for its list button. With a 300-pixel subject box and a
    ''' 25-pixel btnListComp, every label becomes 300 - 25 - 5 = 270 pixels.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 3 ")
        Me.ActiveControl = txtSubject
        PonistiToolStripMenuItem.Enabled = True
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        cbAlldayEvent.Enabled = True
        btnAddRemKreator.Visible = True

        lblCompany.Width = txtSubject.Width - btnListComp.Width - 5
        lblContact.Width = txtSubject.Width - btnListComp.Width - 5
        lbl_KorDodjeljen.Width = txtSubject.Width - btnListComp.Width - 5
        lblKalendarTip.Width = txtSubject.Width - btnListComp.Width - 5

        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtEndDate, True)
        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtEndTime, True)
        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtStartDate, True)
        SET_GUI_FORM_CALENDAR_COMBO_WIN(dtStartTime, True)

        SET_GUI_TEXTBOX(txtBody, True, False, False)
        SET_GUI_TEXTBOX(txtSubject, True, False, False)
        SET_GUI_TEXTBOX(txtLocation, True, False, False)


        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListKorisnik.Visible = True
        btnListKalendarTip.Visible = True

    End Sub

    ''' <summary>
    ''' Colours and fonts come from shared globals at load time, so the form follows the
    ''' application-wide theme, not the designer values.
    ''' </summary>
    Private Sub frm_CRM_KalendarEvent_Load(sender As Object, e As EventArgs) Handles Me.Load

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        lblDateCreated.Font = Var_Font_Mode_ReadOnly
        lblUserCreated.Font = Var_Font_LinkLabel

        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lbl_KorDodjeljen, False)
        SET_GUI_LABEL_LINK(lblNote, False)


        SET_GUI_LABEL_VALUE(lblReminder, False)
        SET_GUI_LABEL_VALUE(lblKalendarTip, False)




    End Sub

    ''' <summary>
    ''' While the year flag G_Postavke_DB.SYS_YEAR_CLOSED is set, the form cannot leave read-only
    ''' mode. Otherwise only mode 2 switches to 1, and pressing it in an edit mode does nothing.
    ''' </summary>
    Private Sub btnEdit_Click_1(sender As Object, e As EventArgs) Handles btnEdit.Click
        If G_Postavke_DB.SYS_YEAR_CLOSED Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If m_Mode = 2 Then
            SetMode(1)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub lblPredmet_MouseClick(sender As Object, e As MouseEventArgs) Handles lblNote.MouseClick
        ' Only a left click opens the note, because right clicks are left for the context menu on
        ' the same label.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call ShowNoteDetail(m_Appointment.KORESPODENCIJA_ID)
        End If
    End Sub

    ''' <summary>
    ''' Switches to mode 3 first, so the save goes out as action 553. Of the changed fields, only
    ''' the note label and the subject are refreshed on screen.
    ''' </summary>
    Public Sub SetNote(oNote As CRM_Note)
        Try

            ' The mode is switched before any field is copied, so the edit layout, and with it the
            ' save buttons, is active when the note's values arrive.
            SetMode(3)

            m_Appointment.KORESPODENCIJA_ID = oNote.NoteID
            m_Appointment.NASLOV = oNote.NoteTitle
            m_Appointment.COMPANY = oNote.CompanyName
            m_Appointment.COMPANY_ID = oNote.CompanyID
            m_Appointment.CONTACT = oNote.ContactName
            m_Appointment.CONTACT_ID = oNote.ContactID


            lblNote.Text = oNote.NoteTitle
            ' The subject box must be set as well as NASLOV, because SetData copies txtSubject
            ' back into NASLOV on save. Without this line, the title set above would be
            ' overwritten.
            txtSubject.Text = oNote.NoteTitle

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The object is filled and checked before any database call. Invalid input shows one message
    ''' and leaves the form open without contacting the database.
    ''' </summary>
    Private Sub btnSave_Click_1(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            Call SetData()

            If ValidateFields() Then

                Dim frm As New frm_BASE_DB_Get
                ' Mode 3 saves with action 553. Modes 1 and 2 both use action 554.
                If m_Mode = 3 Then
                    Call frm.SetAction(553, m_Appointment)
                Else
                    Call frm.SetAction(554, m_Appointment)
                End If


                frm.ShowDialog()
                ' On failure the form stays open with the user's edits intact, so the save can be
                ' retried.
                If Not frm.isOK Then
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    bIsChanged = True
                    ' Setting DialogResult closes the modal form and returns OK. m_Appointment
                    ' keeps the values the user entered, not anything the save returned.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If

                frm.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' In mode 3 the form is closed through btnClose_Click. Other modes return Cancel
            ' through DialogResult.
            If m_Mode = 3 Then
                Call btnClose_Click(Nothing, Nothing)
            Else

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the appointment by its ID with action 552 and passes the returned object to
    ''' LoadData, which replaces m_Appointment and repaints every control. On failure the old data
    ''' stays on screen.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim frm As New frm_BASE_DB_Get
            Call frm.SetAction(552, m_Appointment.ID)
            frm.ShowDialog()
            If frm.isOK Then
                LoadData(frm.ResObj)
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click

        Try

            Dim frm As New frm_BASE_CompanyList(1, True, False)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An OK with no active row in the grid changes nothing.
                If Not frm.grdItems.ActiveRow Is Nothing Then

                    m_Appointment.COMPANY = GetValue(frm.grdItems.ActiveRow, "CompanyName")
                    lblCompany.Text = GetValue(frm.grdItems.ActiveRow, "CompanyName")
                    ' Only the company is replaced. The contact already chosen is left as it is.
                    m_Appointment.COMPANY_ID = GetValue(frm.grdItems.ActiveRow, "COMPANY_ID")
                End If
            End If
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try

            ' The current company is passed to the contact list. A contact chosen there then
            ' overwrites the company too, so the company always follows the contact picked.
            Dim frm As New frm_BASE_ContactList(m_Appointment.COMPANY_ID, m_Appointment.COMPANY, True)


            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then

                    m_Appointment.CONTACT = GetValue(frm.grdItems.ActiveRow, "Kontakt")
                    lblContact.Text = GetValue(frm.grdItems.ActiveRow, "Kontakt")
                    m_Appointment.CONTACT_ID = GetValue(frm.grdItems.ActiveRow, "ID")

                    m_Appointment.COMPANY = GetValue(frm.grdItems.ActiveRow, "CompanyName")
                    lblCompany.Text = GetValue(frm.grdItems.ActiveRow, "CompanyName")
                    m_Appointment.COMPANY_ID = GetValue(frm.grdItems.ActiveRow, "COMPANY_ID")
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListKorisnik_Click_1(sender As Object, e As EventArgs) Handles btnListKorisnik.Click
        Try

            Dim frm As New frm_BASE_UserList_1(True, True, False)


            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then

                    m_Appointment.KORISNIK_DODJELJEN = GetValue(frm.grdItems.ActiveRow, "Korisnik")
                    lbl_KorDodjeljen.Text = GetValue(frm.grdItems.ActiveRow, "Korisnik")
                    ' The assigned user's id comes from the USR_ID column. ValidateFields rejects
                    ' a save while this is still 0.
                    m_Appointment.KOR_ID_DODJELJEN = GetValue(frm.grdItems.ActiveRow, "USR_ID")

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pan1_Paint(sender As Object, e As PaintEventArgs) Handles pan1.Paint

    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' Only a positive id opens the company detail, so a cleared company (0) does nothing.
            If m_Appointment.COMPANY_ID > 0 Then
                Call ShowCompanyDetail(m_Appointment.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Compared with Nothing, which is the value the clear menu sets for the contact.
            If Not m_Appointment.CONTACT_ID.Equals(Nothing) Then
                Call ShowContactDetail(m_Appointment.CONTACT_ID, CONTACT_MODE.READ_ONLY_CONTACT, False)

            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_KorDodjeljen_Click(sender As Object, e As EventArgs) Handles lbl_KorDodjeljen.Click
        Try
            ' A cleared user (0) opens no detail.
            If m_Appointment.KOR_ID_DODJELJEN <> 0 Then
                Call ShowUserDetail(m_Appointment.KOR_ID_DODJELJEN)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblNote_Click(sender As Object, e As EventArgs) Handles lblNote.Click

    End Sub

    ''' <summary>
    ''' The dialog starts at Now when no reminder is set (Date.MinValue), otherwise at the current
    ''' reminder. Cancelling it leaves the reminder unchanged.
    ''' </summary>
    Private Sub btnAddRemKreator_Click(sender As Object, e As EventArgs) Handles btnAddRemKreator.Click

        Try
            Dim frm As frm_HELP_DateTime_ENTER
            If m_Appointment.DATUM_PODSJETNIK.Equals(Date.MinValue) Then
                frm = New frm_HELP_DateTime_ENTER("Postavite vrijeme podsjetnika!", Now)
            Else
                frm = New frm_HELP_DateTime_ENTER("Postavite vrijeme podsjetnika!", m_Appointment.DATUM_PODSJETNIK)
            End If

            Dim dDatum As Date
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then


                ' The date comes from the dialog's dtReminder and the time from its dtpHour, with
                ' seconds set to 0. A day D with a time of 08:15:40 gives D 08:15:00.
                dDatum = New Date(frm.dtReminder.Value.Year, frm.dtReminder.Value.Month, frm.dtReminder.Value.Day, frm.dtpHour.Value.Hour, frm.dtpHour.Value.Minute, 0)

                Me.m_Appointment.DATUM_PODSJETNIK = dDatum
                ' The flag is set together with the date, matching the clear menu, which resets
                ' both at once.
                Me.m_Appointment.IS_REMINDER = True
                Call SetReminderLabel(dDatum)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListKalendarTip_Click(sender As Object, e As EventArgs) Handles btnListKalendarTip.Click
        Try


            Dim frm As New frm_CRM_KalendarTipLista_ORIG(True)
            ' On OK, the chosen name and id both come from the list form. A type id of 0 would
            ' still fail ValidateFields.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                Me.m_Appointment.KALENDAR_TIP = frm.CHOSED_NAME
                Me.lblKalendarTip.Text = frm.CHOSED_NAME
                Me.m_Appointment.KALENDAR_TIP_ID = frm.CHOSED_ID
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs) Handles lblUserCreated.Click
        Try
            ' The creator's detail opens only for a non-zero creator id.
            If m_Appointment.KOR_ID_KREIRAO <> 0 Then
                Call ShowUserDetail(m_Appointment.KOR_ID_KREIRAO)
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class

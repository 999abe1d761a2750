' Shows one calendar event in a dialog that can be viewed read-only or edited and then saved. The
' constructor sets the mode first and then copies the event into the controls with LoadData. The
' picker buttons and context-menu items write their choices straight into m_Appointment and the
' matching labels. On save, SetData copies the text boxes and date pickers into m_Appointment and
' ValidateFields checks it. Database work (loading channels, saving, refreshing) is run through
' the modal frm_BASE_DB_Get with a numeric action code, and its isOK, ResObj and m_bw_ErrMess are
' read after it closes.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frm_UI_Item
    ' Izmjene ?
    Public bIsChanged As Boolean = False
    ''' <summary>
    ''' Values used: 2 is read-only, 1 and 3 are edit layouts; 3 also selects save action 553
    ''' instead of 554 and makes Cancel close the form.
    ''' </summary>
    Dim m_Mode As Integer
    ''' <summary>
    ''' The event being shown; the picker handlers write into it directly and SetData copies the
    ''' controls into it before validation and save.
    ''' </summary>
    Public m_Appointment As CRM_KalendarEvent

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; any other key is passed to ShowPrecaci.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' SetMode runs before LoadData, so the channel-loading dialog in SetMode can appear before any
    ''' field is filled.
    ''' </summary>
    Public Sub New(ByRef myAppointmentEvent As CRM_KalendarEvent, ByVal iMODE As Integer)
        InitializeComponent()
        SetMode(iMODE)
        LoadData(myAppointmentEvent)
    End Sub

    Public Sub LoadData(ByVal oAppointment As CRM_KalendarEvent)
        ' Any exception here is reported, and the fields after the failing one keep their
        ' previous contents. A DateTimePicker rejects values outside its MinDate and MaxDate
        ' range, so a DateTime.MinValue start or stop stops the load at that line.
        Try
            ' Stored first so the later handlers and SetData work on the same m_Appointment even
            ' if a control assignment below throws.
            m_Appointment = oAppointment
            txtLocation.Text = m_Appointment.LOKACIJA
            txtSubject.Text = m_Appointment.NASLOV
            dtStartDate.Value = m_Appointment.DATUM_START
            dtStartTime.Value = m_Appointment.DATUM_START
            dtEndDate.Value = m_Appointment.DATUM_STOP
            dtEndTime.Value = m_Appointment.DATUM_STOP
            txtBody.Text = m_Appointment.OPIS
            lblCompany.Text = m_Appointment.COMPANY
            lblContact.Text = m_Appointment.CONTACT
            lblKalendarTip.Text = m_Appointment.KALENDAR_TIP
            Me.cbAlldayEvent.Checked = m_Appointment.IS_ALL_DAY_EVENT
            SetReminderLabel(m_Appointment.DATUM_PODSJETNIK)
            Me.lbl_KorDodjeljen.Text = m_Appointment.KORISNIK_DODJELJEN
            Me.lblNote.Text = m_Appointment.KORESPODENCIJA
            Me.lblUserCreated.Text = m_Appointment.KORISNIK_KREIRAO
            Me.lblDateCreated.Text = DateToString(m_Appointment.DATUM_KREIRAN, False)
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub DeleteTask(ByVal iReminderType As Integer)
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnAddRem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' DateTime.MinValue means no reminder and gives an empty label; any other value is shown with
    ''' day, month, year, hour and minute. For example, a reminder at 16:05 ends in " 16:05".
    ''' </summary>
    Public Sub SetReminderLabel(ByVal dDate As DateTime)
        Try
            If Not dDate.Equals(DateTime.MinValue) Then
                Me.lblReminder.Text = dDate.ToString("dd.MM.yyyy. HH:mm")
            Else
                Me.lblReminder.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpHour_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartTime.ValueChanged
        Try
            ' Compares the full DateTime values of the two time pickers. If start is 14:00 and end
            ' is 13:00, end becomes 14:30, start plus 30 minutes.
            If dtEndTime.Value < dtStartTime.Value Then
                dtEndTime.Value = dtStartTime.Value.AddMinutes(30)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbAlldayEvent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAlldayEvent.CheckedChanged
        ' Only hides the time pickers; SetData checks the same box and ignores their values for
        ' all-day events.
        If cbAlldayEvent.Checked Then
            dtStartTime.Visible = False
            dtEndTime.Visible = False
        Else
            dtStartTime.Visible = True
            dtEndTime.Visible = True
        End If
    End Sub

    Public Sub SetData()
        Try
            m_Appointment.LOKACIJA = txtLocation.Text
            m_Appointment.NASLOV = txtSubject.Text
            ' All-day events keep only the year, month and day, so start and stop fall at midnight
            ' of the chosen dates.
            If cbAlldayEvent.Checked Then
                m_Appointment.DATUM_START = New DateTime(dtStartDate.Value.Year, dtStartDate.Value.Month, dtStartDate.Value.Day)
                m_Appointment.DATUM_STOP = New DateTime(dtEndDate.Value.Year, dtEndDate.Value.Month, dtEndDate.Value.Day)
            Else
                ' The date comes from the date picker and the hour and minute from the time
                ' picker, with seconds set to zero; a time picker showing 09:45:30 gives 09:45:00
                ' on the picked day.
                m_Appointment.DATUM_START = New DateTime(dtStartDate.Value.Year, dtStartDate.Value.Month, dtStartDate.Value.Day, dtStartTime.Value.Hour, dtStartTime.Value.Minute, 0)
                m_Appointment.DATUM_STOP = New DateTime(dtEndDate.Value.Year, dtEndDate.Value.Month, dtEndDate.Value.Day, dtEndTime.Value.Hour, dtEndTime.Value.Minute, 0)
            End If
            m_Appointment.OPIS = txtBody.Text
            m_Appointment.IS_ALL_DAY_EVENT = Me.cbAlldayEvent.Checked
            ' The event is tagged with the logged-in user's ID on every SetData call.
            m_Appointment.KOR_ID = G_Korisnik_Logged.ID

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and only the first failing one is reported: an empty subject
    ''' wins over a missing event type, which wins over a missing assigned user, which wins over an
    ''' end before the start. Focus moves to the control that fixes the reported problem. An
    ''' exception is logged and yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bIsValid As Boolean = True
            Dim sError As String = ""
            If txtSubject.Text = "" Then
                sError = "Unesite naslov!"
                Me.txtSubject.Focus()
                bIsValid = False
            ElseIf m_Appointment.KALENDAR_TIP_ID = 0 Then
                sError = "Odaberite tip događaja!"
                btnListKalendarTip.Focus()
                bIsValid = False
            ElseIf m_Appointment.KOR_ID_DODJELJEN = 0 Then
                sError = "Odaberite korisnika!"
                btnListKorisnik.Focus()
                bIsValid = False
            ElseIf m_Appointment.DATUM_START > m_Appointment.DATUM_STOP Then
                sError = "Vrijeme završetka mora biti veće ili jednako početnom vremenu!"
                dtStartDate.Focus()
                bIsValid = False
            End If

            If Not bIsValid Then
                MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return bIsValid
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
        Return False
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SetData()
            If ValidateFields() Then
                Dim frm_BASE_GET As New frm_BASE_DB_Get()
                frm_BASE_GET.ShowDialog()
                If frm_BASE_GET.isOK Then
                    bIsChanged = True
                    m_Appointment = CType(frm_BASE_GET.ResObj, CRM_KalendarEvent)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    MessageBox.Show(frm_BASE_GET.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                frm_BASE_GET.Dispose()
            End If
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    Private Sub btnDeleteRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_Appointment.DATUM_PODSJETNIK = Nothing
        SetReminderLabel(Nothing)
    End Sub

    Private Sub btnListaPredmeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    Private Sub dtStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged
        Try
            If dtEndDate.Value < dtStartDate.Value Then
                dtEndDate.Value = dtStartDate.Value
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListKorisnik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of whichever control opened the context menu. The False argument tells the
    ''' clipboard not to keep the data after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = DirectCast(mnu.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The shared context menu clears the field matching the control it was opened on. Each branch
    ''' resets the stored value and empties the label, so the ID and the shown text stay in step.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PonistiToolStripMenuItem.Click
        Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = DirectCast(mnu.Owner, ContextMenuStrip)
        If cms.SourceControl.Equals(lbl_KorDodjeljen) Then
            ' A zero assigned-user ID makes ValidateFields reject the event until a user is chosen
            ' again.
            m_Appointment.KOR_ID_DODJELJEN = 0
            Me.lbl_KorDodjeljen.Text = ""
        ElseIf cms.SourceControl.Equals(lblCompany) Then
            m_Appointment.COMPANY_ID = 0
            Me.lblCompany.Text = ""
        ElseIf cms.SourceControl.Equals(lblContact) Then
            m_Appointment.CONTACT_ID = Nothing
            Me.lblContact.Text = ""
        ElseIf cms.SourceControl.Equals(lblReminder) Then
            ' A cleared reminder is stored as DateTime.MinValue, which SetReminderLabel and
            ' btnAddRemKreator_Click both read as no reminder.
            m_Appointment.IS_REMINDER = False
            m_Appointment.DATUM_PODSJETNIK = DateTime.MinValue
            Me.lblReminder.Text = ""
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Mode = 2 Then
            Call SetMode(1)
        End If
    End Sub

    ''' <summary>
    ''' Loads G_CRM_CHANELS through action 50 only while it is Nothing, so the load runs at most
    ''' once per success; a failure shows the error and the mode is still applied. A mode other than
    ''' 1, 2 or 3 is stored but leaves the layout unchanged.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try
            m_Mode = mode

            If G_CRM_CHANELS Is Nothing Then
                Dim frm_BASE_GET As New frm_BASE_DB_Get()
                frm_BASE_GET.SetAction(50, Nothing)
                frm_BASE_GET.ShowDialog()
                If Not frm_BASE_GET.isOK Then
                    MessageBox.Show(frm_BASE_GET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm_BASE_GET.Dispose()
            End If

            If m_Mode = 2 Then
                Call SetGUI_ReadOnlyMode()
            ElseIf m_Mode = 1 Then
                Call SetGUI_EditMode()
            ElseIf m_Mode = 3 Then
                Call SetGUI_EditMode()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only layout: only Edit and Close buttons show, the pickers and text boxes are locked,
    ''' and the lookup buttons are hidden, so the value labels take the full subject-box width.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = Me.btnClose
        Me.PonistiToolStripMenuItem.Enabled = False
        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        Me.btnAddRemKreator.Visible = False
        Me.cbAlldayEvent.Enabled = False
        lblCompany.Width = txtSubject.Width
        lblContact.Width = txtSubject.Width
        lbl_KorDodjeljen.Width = txtSubject.Width
        Me.lblKalendarTip.Width = txtSubject.Width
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
    ''' Edit layout: Save and Cancel replace Edit and Close, and the value labels are narrowed by
    ''' the width of btnListComp plus 5 so the lookup buttons fit beside them.
    ''' </summary>
    Sub SetGUI_EditMode()
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 3 ")
        Me.ActiveControl = Me.txtSubject
        Me.PonistiToolStripMenuItem.Enabled = True
        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False
        Me.cbAlldayEvent.Enabled = True
        Me.btnAddRemKreator.Visible = True
        lblCompany.Width = txtSubject.Width - btnListComp.Width - 5
        lblContact.Width = txtSubject.Width - btnListComp.Width - 5
        lbl_KorDodjeljen.Width = txtSubject.Width - btnListComp.Width - 5
        Me.lblKalendarTip.Width = txtSubject.Width - btnListComp.Width - 5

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
    ''' Colours and fonts are applied on Load, after the constructor has already set the mode and
    ''' loaded the data.
    ''' </summary>
    Private Sub frm_CRM_KalendarEvent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        Me.lblDateCreated.Font = Var_Font_Mode_ReadOnly
        Me.lblUserCreated.Font = Var_Font_LinkLabel
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lbl_KorDodjeljen, False)
        SET_GUI_LABEL_LINK(lblNote, False)
        SET_GUI_LABEL_VALUE(lblReminder, False)
        SET_GUI_LABEL_VALUE(lblKalendarTip, False)
    End Sub

    ''' <summary>
    ''' When the year is closed for the database settings the form stays read-only and a message is
    ''' shown; otherwise a read-only form switches to edit mode 1.
    ''' </summary>
    Private Sub btnEdit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If G_Postavke_DB.SYS_YEAR_CLOSED Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If m_Mode = 2 Then
                Call SetMode(1)
            End If
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A left click opens the note linked through KORESPODENCIJA_ID.
    ''' </summary>
    Private Sub lblPredmet_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNote.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ShowNoteDetail(m_Appointment.KORESPODENCIJA_ID)
        End If
    End Sub

    ''' <summary>
    ''' Switches to mode 3 first, so the edit layout is shown and a later save uses action 553. The
    ''' note's ID, title, company and contact are copied into m_Appointment; of the labels, only
    ''' lblNote is refreshed here.
    ''' </summary>
    Public Sub SetNote(ByVal oNote As CRM_Note)
        Try
            SetMode(3)
            m_Appointment.KORESPODENCIJA_ID = oNote.NoteID
            m_Appointment.NASLOV = oNote.NoteTitle
            m_Appointment.COMPANY = oNote.CompanyName
            m_Appointment.COMPANY_ID = oNote.CompanyID
            m_Appointment.CONTACT = oNote.ContactName
            m_Appointment.CONTACT_ID = oNote.ContactID
            Me.lblNote.Text = oNote.NoteTitle
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SetData runs before ValidateFields because validation reads m_Appointment. On success the
    ''' event is sent with action 553 in mode 3 and 554 otherwise. Setting DialogResult to OK closes
    ''' the modal form and marks bIsChanged; on failure the error text is shown and the form stays
    ''' open for another try.
    ''' </summary>
    Private Sub btnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Call SetData()
            If Me.ValidateFields() Then
                Dim frm_BASE_GET As New frm_BASE_DB_Get
                If m_Mode = 3 Then
                    frm_BASE_GET.SetAction(553, m_Appointment)
                Else
                    frm_BASE_GET.SetAction(554, m_Appointment)
                End If
                frm_BASE_GET.ShowDialog()

                If frm_BASE_GET.isOK Then
                    bIsChanged = True
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    MessageBox.Show(frm_BASE_GET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                frm_BASE_GET.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' In mode 3 Cancel closes the form through btnClose_Click; in other modes it sets DialogResult
    ''' to Cancel.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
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
    ''' Reloads the event by ID through action 552 and refills every control with the returned
    ''' object; on failure the current values stay.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim frm_BASE_GET As New frm_BASE_DB_Get()
            frm_BASE_GET.SetAction(552, m_Appointment.ID)
            frm_BASE_GET.ShowDialog()
            If frm_BASE_GET.isOK Then
                Me.LoadData(CType(frm_BASE_GET.ResObj, CRM_KalendarEvent))
            Else
                MessageBox.Show(frm_BASE_GET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm_BASE_GET.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            ' The chosen row is used only when the list closes with OK and has an active row;
            ' cancelling leaves the company unchanged.
            Dim frm_CompList As New frm_BASE_CompanyList(1, True, False)
            If frm_CompList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm_CompList.grdItems.ActiveRow Is Nothing Then
                    m_Appointment.COMPANY = GetValue(frm_CompList.grdItems.ActiveRow, "CompanyName")
                    Me.lblCompany.Text = GetValue(frm_CompList.grdItems.ActiveRow, "CompanyName")
                    m_Appointment.COMPANY_ID = GetValue(frm_CompList.grdItems.ActiveRow, "COMPANY_ID")
                End If
            End If
            frm_CompList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            ' The current company ID and name are passed to the contact list. The chosen row then
            ' overwrites both the contact and the company fields, so picking a contact also
            ' replaces the company.
            Dim frm_ContactList As New frm_BASE_ContactList(m_Appointment.COMPANY_ID, m_Appointment.COMPANY, True)
            If frm_ContactList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm_ContactList.grdItems.ActiveRow Is Nothing Then
                    m_Appointment.CONTACT = GetValue(frm_ContactList.grdItems.ActiveRow, "Kontakt")
                    Me.lblContact.Text = GetValue(frm_ContactList.grdItems.ActiveRow, "Kontakt")
                    m_Appointment.CONTACT_ID = GetValue(frm_ContactList.grdItems.ActiveRow, "ID")
                    m_Appointment.COMPANY = GetValue(frm_ContactList.grdItems.ActiveRow, "CompanyName")
                    Me.lblCompany.Text = GetValue(frm_ContactList.grdItems.ActiveRow, "CompanyName")
                    m_Appointment.COMPANY_ID = GetValue(frm_ContactList.grdItems.ActiveRow, "COMPANY_ID")
                End If
            End If
            frm_ContactList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListKorisnik_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListKorisnik.Click
        Try
            ' The chosen user's name goes to the label and USR_ID to KOR_ID_DODJELJEN, the value
            ' ValidateFields requires to be non-zero.
            Dim myfrm_BASE_UserList As New frm_BASE_UserList_1(True, True, False)
            If myfrm_BASE_UserList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not myfrm_BASE_UserList.grdItems.ActiveRow Is Nothing Then
                    m_Appointment.KORISNIK_DODJELJEN = GetValue(myfrm_BASE_UserList.grdItems.ActiveRow, "Korisnik")
                    Me.lbl_KorDodjeljen.Text = GetValue(myfrm_BASE_UserList.grdItems.ActiveRow, "Korisnik")
                    m_Appointment.KOR_ID_DODJELJEN = GetValue(myfrm_BASE_UserList.grdItems.ActiveRow, "USR_ID")
                End If
            End If
            myfrm_BASE_UserList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pan1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pan1.Paint

    End Sub

    ''' <summary>
    ''' Company details open only for a positive COMPANY_ID; clearing through the context menu sets
    ''' it to 0.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            If m_Appointment.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_Appointment.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Contact details open only when CONTACT_ID does not equal Nothing, the value the context menu
    ''' stores when it clears the contact.
    ''' </summary>
    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            If Not m_Appointment.CONTACT_ID.Equals(Nothing) Then
                ShowContactDetail(m_Appointment.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_KorDodjeljen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_KorDodjeljen.Click
        Try
            ' Zero marks no assigned user, so nothing opens for it.
            If m_Appointment.KOR_ID_DODJELJEN <> 0 Then
                ShowUserDetail(m_Appointment.KOR_ID_DODJELJEN)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNote.Click
    End Sub

    ''' <summary>
    ''' The reminder dialog starts at the current time when no reminder is set (DateTime.MinValue),
    ''' otherwise at the stored reminder.
    ''' </summary>
    Private Sub btnAddRemKreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRemKreator.Click
        Try
            Dim dDatePod As DateTime
            Dim myForm As frm_HELP_DateTime_ENTER
            If m_Appointment.DATUM_PODSJETNIK.Equals(DateTime.MinValue) Then
                myForm = New frm_HELP_DateTime_ENTER("Postavite vrijeme podsjetnika!", Now)
            Else
                myForm = New frm_HELP_DateTime_ENTER("Postavite vrijeme podsjetnika!", m_Appointment.DATUM_PODSJETNIK)
            End If
            If myForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Takes the date from dtReminder and the hour and minute from dtpHour, dropping
                ' seconds; the value is stored only when the dialog returns OK.
                dDatePod = New DateTime(myForm.dtReminder.Value.Year, myForm.dtReminder.Value.Month, myForm.dtReminder.Value.Day, myForm.dtpHour.Value.Hour, myForm.dtpHour.Value.Minute, 0)
                m_Appointment.DATUM_PODSJETNIK = dDatePod
                SetReminderLabel(dDatePod)
            End If
            myForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListKalendarTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListKalendarTip.Click
        Try
            Dim myfrm_CalendarList As New frm_CRM_KalendarTipLista_ORIG(True)
            If myfrm_CalendarList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Stores the chosen type's name and ID; ValidateFields rejects the event while
                ' KALENDAR_TIP_ID is 0.
                m_Appointment.KALENDAR_TIP = myfrm_CalendarList.CHOSED_NAME
                Me.lblKalendarTip.Text = myfrm_CalendarList.CHOSED_NAME
                m_Appointment.KALENDAR_TIP_ID = myfrm_CalendarList.CHOSED_ID
            End If
            myfrm_CalendarList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserCreated.Click
        Try
            ' The creating user's details open only for a non-zero KOR_ID_KREIRAO.
            If m_Appointment.KOR_ID_KREIRAO <> 0 Then
                ShowUserDetail(m_Appointment.KOR_ID_KREIRAO)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

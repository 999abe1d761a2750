' Manages the calendar form's appointments, which live in UltraCalendarInfo1, and the day, week,
' month and grid views that show them. LoadAppointments rebuilds the collection from the
' m_dtKalendar and m_dtReminders tables. Each appointment gets a KalendarInfo DataKey, and
' EditAppointment later reads it to decide which detail form to open. New events are entered
' through a frm_CRM_KalendarEvent dialog and, on OK, copied into a locked Appointment. Mouse
' handlers on each view set the active day, the selected dates and the selected appointment, and
' double-clicks go to edit or create; setting ViewStyle calls ChangeView to swap visible controls
' and reselect days.
Imports Infragistics.Win.UltraWinSchedule
Imports System.IO
Imports Infragistics.Shared
Imports Newtonsoft.Json


Partial Public Class frm_CRM_Kalendar
    Inherits System.Windows.Forms.Form

  
    ''' <summary>
    ''' Stops with a message, before any dialog opens, when the year is closed or the logged user is
    ''' not an admin. Otherwise it seeds a new event whose start and stop are both the current time,
    ''' with the logged user as creator and assignee.
    ''' </summary>
    Public Sub AddApointment()

        If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        If G_Korisnik_Logged.IsAdmin = False Then
            MessageBox.Show("Korisnik nema pravo administriranja raspravne satnice!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim oEv As New CRM_KalendarEvent
        oEv.DATUM_START = Now
        oEv.DATUM_STOP = Now
        oEv.KOR_ID = G_Korisnik_Logged.ID
        oEv.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
        oEv.KORISNIK_DODJELJEN = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

        Dim o As New frm_CRM_KalendarEvent(oEv, CRM_KalendarEvent.ACTION.ADD)
        If o.ShowDialog = DialogResult.OK Then


            ' On OK the calendar gets a copy of what the dialog returned in m_Appointment. The
            ' DataKey carries TIP_KALENDAR_EVENT.TABLE_ID and the event's ID, so a later
            ' double-click on this appointment opens the event editor in EditAppointment.
            Dim app As New Appointment(o.m_Appointment.DATUM_START, o.m_Appointment.DATUM_STOP)
            app.Subject = o.m_Appointment.NASLOV
            app.Location = o.m_Appointment.LOKACIJA
            app.Description = o.m_Appointment.OPIS
            app.AllDayEvent = o.m_Appointment.IS_ALL_DAY_EVENT
            app.DataKey = New KalendarInfo(TIP_KALENDAR_EVENT.TABLE_ID, o.m_Appointment.ID, Nothing)
            app.Locked = True
            Me.UltraCalendarInfo1.Appointments.Add(app)

            ' Selecting the new appointment raises AfterSelectedAppointmentsChange, which
            ' refreshes the button states through EnableButtonStates.
            app.Selected = True

            
        End If
        ' The dialog is disposed on both OK and cancel, after its m_Appointment has been read.
        o.Dispose()
    End Sub
    ''' <summary>
    ''' Edits only when exactly one appointment is selected and hands it to the EditAppointment
    ''' overload that takes an Appointment. A count of zero or more than one shows a message
    ''' instead.
    ''' </summary>
    Private Sub EditAppointment()
        With Me.UltraCalendarInfo1
            Dim count As Integer = .SelectedAppointments.Count
            If count > 1 Then
                MsgBox("Označite samo jedan događaj koji želite izmjeniti.", MsgBoxStyle.OkOnly, "Greška!")
            ElseIf count = 0 Then
                MsgBox("Morate označiti događaj koji želite izmjeniti.", MsgBoxStyle.OkOnly, "Greška!")
            Else
                EditAppointment(.SelectedAppointments(0))
            End If
        End With
    End Sub
    Private Sub DeleteAppointments()
        With Me.UltraCalendarInfo1
            ' Asks once for the whole selection, showing its count, and returns at once if the
            ' user answers No.
            If MsgBox("Označili ste " & .SelectedAppointments.Count & " događaja. Jeste li sigurni da ih sve želite izbrisati?", MsgBoxStyle.YesNo, "Potvrda?") = MsgBoxResult.No Then Exit Sub
            Dim o As Object, oAppointment As Appointment
            ' Each selected appointment is removed from UltraCalendarInfo1's Appointments
            ' collection.
            For Each o In .SelectedAppointments.All
                oAppointment = o
                .Appointments.Remove(oAppointment)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Matches the controls to the selection size. Zero disables everything. One enables detail,
    ''' edit and delete. Two or more keep only delete enabled, because editing works on a single
    ''' appointment (see EditAppointment()).
    ''' </summary>
    Private Sub EnableButtonStates()
        With Me.UltraCalendarInfo1
            Dim count As Integer = .SelectedAppointments.Count
            If count = 0 Then
                Me.btnDetail.Enabled = False
                Me.EditAppointmentMenu.Enabled = False
                Me.btnDelete.Enabled = False
                Me.DeleteAppointmentMenu.Enabled = False
            ElseIf count = 1 Then
                Me.btnDetail.Enabled = True
                Me.EditAppointmentMenu.Enabled = True
                Me.btnDelete.Enabled = True
                Me.DeleteAppointmentMenu.Enabled = True
            ElseIf count > 1 Then
                Me.btnDetail.Enabled = False
                Me.EditAppointmentMenu.Enabled = False
                Me.btnDelete.Enabled = True
                Me.DeleteAppointmentMenu.Enabled = True
            End If
        End With
    End Sub

    Private Sub UltraCalendarInfo1_AfterSelectedAppointmentsChange(ByVal sender As Object, _
                  ByVal e As System.EventArgs) Handles UltraCalendarInfo1.AfterSelectedAppointmentsChange

        ' Runs after every selection change, including changes made from code such as app.Selected
        ' = True.
        EnableButtonStates()

    End Sub

    ''' <summary>
    ''' A right-click in the multi-month view makes the clicked day active. Other date ranges are
    ''' cleared only if that day was not already selected, so right-clicking inside an existing
    ''' multi-day selection keeps it.
    ''' </summary>
    Private Sub UltraMonthViewMulti1_MouseDown(ByVal sender As Object, _
                   ByVal e As System.Windows.Forms.MouseEventArgs) _
                   Handles UltraMonthViewMulti1.MouseDown

        If e.Button = MouseButtons.Right Then
            Dim d As Day = Me.UltraMonthViewMulti1.GetDayFromPoint(e.X, e.Y)
            If Not d Is Nothing Then
                Me.UltraCalendarInfo1.ActiveDay = d
                If Not d.Selected Then
                    Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                    d.Selected = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Here the left button is handled. After syncing the day, the appointment under the pointer
    ''' replaces any earlier appointment selection. EnableButtonStates is called explicitly, only
    ''' when the selection actually changed.
    ''' </summary>
    Private Sub UltraMonthViewSingle1_MouseDown(ByVal sender As Object, _
                   ByVal e As System.Windows.Forms.MouseEventArgs) _
                   Handles UltraMonthViewSingle1.MouseDown

        If e.Button = MouseButtons.Left Then
            Dim d As Day = Me.UltraMonthViewSingle1.GetDayFromPoint(e.X, e.Y)
            If Not d Is Nothing Then
                Me.UltraCalendarInfo1.ActiveDay = d
                If Not d.Selected Then
                    Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                    d.Selected = True
                End If
            End If

            Dim app As Appointment
            app = Me.UltraMonthViewSingle1.GetAppointmentFromPoint(e.X, e.Y)
            If Not app Is Nothing Then
                If Not app.Selected Then
                    Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                    app.Selected = True

                    EnableButtonStates()
                End If
            End If

        End If


    End Sub



    ''' <summary>
    ''' A double-click on an appointment opens it through EditAppointment. A double-click on an
    ''' empty day starts a new one for that day through NewAppointment. Exceptions are written to
    ''' the error file instead of being shown.
    ''' </summary>
    Private Sub UltraWeekView1_MouseDoubleClick(ByVal sender As Object, _
               ByVal e As System.Windows.Forms.MouseEventArgs) _
               Handles UltraWeekView1.MouseDoubleClick
        Try
            Dim pt As New Point(e.X, e.Y)
            Dim app As Appointment = Me.UltraWeekView1.GetAppointmentFromPoint(pt)
            If app IsNot Nothing Then
                'Appointment double-clicked on. Open it up for an edit.
                EditAppointment(app)
            Else
                Dim dayNew As Day = Me.UltraWeekView1.GetDayFromPoint(pt)
                If Not dayNew Is Nothing Then
                    NewAppointment(dayNew)
                End If
            End If
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    Private Sub UltraWeekView1_MouseDown(ByVal sender As Object, _
               ByVal e As System.Windows.Forms.MouseEventArgs) _
               Handles UltraWeekView1.MouseDown

        ' Same day-then-appointment selection logic as the other views, on right-click. A
        ' right-click on an already selected appointment leaves a multi-selection as it is.
        If e.Button = MouseButtons.Right Then
            Dim d As Day = Me.UltraWeekView1.GetDayFromPoint(e.X, e.Y)
            If Not d Is Nothing Then
                Me.UltraCalendarInfo1.ActiveDay = d
                If Not d.Selected Then
                    Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                    d.Selected = True
                End If
            End If

            Dim app As Appointment
            app = Me.UltraWeekView1.GetAppointmentFromPoint(e.X, e.Y)
            If Not app Is Nothing Then
                If Not app.Selected Then
                    Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                    app.Selected = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Maps Appointment properties to member names of a bound data source; those names must exist
    ''' on the source. The form itself is the binding context, and DataKeyMember carries the key
    ''' that EditAppointment later casts to KalendarInfo.
    ''' </summary>
    Private Sub SetAppointmentBindings()
        Me.UltraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me

        Me.UltraCalendarInfo1.DataBindingsForAppointments.SubjectMember = "Subject"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.DescriptionMember = "Description"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.StartDateTimeMember = "StartDateTime"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.EndDateTimeMember = "EndDateTime"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.AllDayEventMember = "AllDayEvent"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.ReminderEnabledMember = "ReminderEnabled"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.ReminderIntervalMember = "ReminderInterval"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.ReminderUnitsMember = "ReminderUnits"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.OwnerKeyMember = "OwnerKey"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.RecurrenceIdMember = "RecurrenceId"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.RecurrenceMember = "Recurrence"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.OriginalStartDateTimeMember = "OriginalStartDateTime"
        Me.UltraCalendarInfo1.DataBindingsForAppointments.AllPropertiesMember = "AllProperties"

        Me.UltraCalendarInfo1.DataBindingsForAppointments.DataKeyMember = "DataKey"
    End Sub

    Private Sub ClearAllAppointments()
        Me.UltraCalendarInfo1.Appointments.Clear()
    End Sub
    Private Function GetAppPath() As String
        ' DirectoryInfo is built over the executable's file path, so Parent gives the folder that
        ' holds the executable, for example C:\App\prog.exe gives C:\App.
        Dim di As New DirectoryInfo(Application.ExecutablePath)
        Return di.Parent.FullName
    End Function
    ''' <summary>
    ''' The setter calls ChangeView every time, even when the value does not change, so assigning
    ''' the current style re-applies its visibility and day selection.
    ''' </summary>
    Private Property ViewStyle() As ViewStyleEnum
        Get
            Return mvarViewStyle
        End Get
        Set(ByVal Value As ViewStyleEnum)
            mvarViewStyle = Value
            ChangeView(mvarViewStyle)
        End Set
    End Property

    ''' <summary>
    ''' Each case sets the visibility of all four schedule controls and the grid, then adjusts the
    ''' selected days that the visible view shows. Day, WorkWeek and Week depend on
    ''' UltraCalendarInfo1.ActiveDay being set.
    ''' </summary>
    Private Sub ChangeView(ByVal NewView As ViewStyleEnum)
        Dim iCount As Integer
        Dim dayTemp As Day
        Dim dDate As Date
        Dim dCalendar As Date
        Select Case NewView
            Case ViewStyleEnum.Day
                Me.UltraDayView1.Visible = True
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True
                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                ' Day view: only the active day stays selected, so UltraDayView1 shows a single
                ' column.
                Me.UltraCalendarInfo1.ActiveDay.Selected = True
            Case ViewStyleEnum.WorkWeek
                Me.UltraDayView1.Visible = True
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True
                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                ' WorkWeek walks the seven dates from the active day's week start and selects only
                ' the days whose DayOfWeek is flagged as a work day. With Monday to Friday
                ' flagged, the day view shows five columns. GetDay(..., True) creates Day objects
                ' that don't exist yet, so dayTemp is never missing.
                dCalendar = UltraCalendarInfo1.ActiveDay.Week.FirstDate
                For iCount = 0 To 6
                    dDate = dCalendar.AddDays(iCount)
                    dayTemp = Me.UltraCalendarInfo1.GetDay(dDate, True)
                    If dayTemp.DayOfWeek.IsWorkDay Then
                        dayTemp.Selected = True
                    Else
                        dayTemp.Selected = False
                    End If
                Next
            Case ViewStyleEnum.Week
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = True
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True
                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                ' Week view selects all seven days of the active week, then scrolls the week view
                ' to the active date.
                dCalendar = UltraCalendarInfo1.ActiveDay.Week.FirstDate
                For iCount = 0 To 6
                    dDate = dCalendar.AddDays(iCount)
                    dayTemp = Me.UltraCalendarInfo1.GetDay(dDate, True)
                    dayTemp.Selected = True
                Next
                UltraWeekView1.ScrollDayIntoView(UltraCalendarInfo1.ActiveDay.Date)
            Case ViewStyleEnum.Month
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = True
                Me.UltraMonthViewMulti1.Visible = True
                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                ' The month view leaves the current date selection unchanged and only scrolls to
                ' the active day.
                UltraMonthViewSingle1.ScrollDayIntoView(UltraCalendarInfo1.ActiveDay.Date)
            ' The grid view hides every calendar control and collapses Panel2 of SplitContainer3,
            ' leaving grdItems alone.
            Case ViewStyleEnum.GRID
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = False
                Me.grdItems.Visible = True
                Me.SplitContainer3.Panel2Collapsed = True

        End Select
    End Sub

    ''' <summary>
    ''' UltraDayView1 reports a VisibleDay, so its date is turned into a Day through GetDay(vd.Date,
    ''' True) before it is made active. The rest follows the week-view right-click logic.
    ''' </summary>
    Private Sub UltraDayView1_MouseDown(ByVal sender As Object, _
               ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = MouseButtons.Right Then

            Dim vd As VisibleDay = Me.UltraDayView1.GetVisibleDayFromPoint(e.X, e.Y)
            If Not vd Is Nothing Then
                Dim d As Day = Me.UltraCalendarInfo1.GetDay(vd.Date, True)
                Me.UltraCalendarInfo1.ActiveDay = d
                If Not d.Selected Then
                    'Deselect all
                    Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                    d.Selected = True
                End If
            End If

            Dim app As Appointment
            app = Me.UltraDayView1.GetAppointmentFromPoint(e.X, e.Y)
            If Not app Is Nothing Then
                If Not app.Selected Then
                    Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                    app.Selected = True
                End If
            End If

        End If


    End Sub
    Private Function SetupAppointment(ByVal sSubject As String, ByVal sDescription As String, ByVal dDate As Date) As Appointment
        ' Start is dDate plus one hour and end is dDate plus 95 minutes, a 35-minute slot. For
        ' dDate at midnight that is 01:00 to 01:35.
        Dim app As New Appointment(dDate.AddHours(1), dDate.AddMinutes(95))
        app.Subject = sSubject
        app.Location = ""
        app.Description = sDescription
        ' Sets a 120-minute reminder. The appointment is added to the calendar before the Day
        ' check, because app.Day is read only after Add, and it is selected only when its day is
        ' already selected.
        SetReminder(app, 2 * 60)
        app.AllDayEvent = False
        app.BarColor = Color.Red
        app.Tag = Me.ParentForm
        Me.UltraCalendarInfo1.Appointments.Add(app)
        If app.Day.Selected Then
            app.Selected = True
        End If
        Return app
    End Function
    ''' <summary>
    ''' Returns without a change for a missing or disposed appointment or a negative interval; zero
    ''' minutes is accepted. The reminder is switched on only after it is fully set up and attached.
    ''' </summary>
    Private Sub SetReminder(ByVal appointment As Appointment, ByVal minutes As Integer)
        If (appointment Is Nothing OrElse appointment.Disposed) Then
            Return
        End If
        If minutes < 0 Then
            Return
        End If
        Dim reminder As New Reminder()
        reminder.Enabled = False
        reminder.DisplayIntervalUnits = DisplayIntervalUnits.Minutes
        reminder.DisplayInterval = minutes
        reminder.DialogText = "My Reminder"
        'We can stuff references to our task in there 
        reminder.Tag = Me.ParentForm
        appointment.Reminder = reminder
        reminder.Enabled = True
    End Sub

    ''' <summary>
    ''' The button handler goes straight to AddApointment, including its year-closed and admin
    ''' checks.
    ''' </summary>
    Private Sub AddAppointment_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddApointment()
    End Sub
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        EditAppointment()
    End Sub


    ''' <summary>
    ''' Rebuilds the whole appointment collection from m_dtKalendar (events) and then m_dtReminders
    ''' (reminders). Each row has its own Try, so a row with bad dates or values is logged and
    ''' skipped while the others still load.
    ''' </summary>
    Public Sub LoadAppointments()

        Try
            Dim i As Integer

            Me.ClearAllAppointments()
            UltraCalendarInfo1.Appointments.Clear()
            Dim app As Appointment
            For i = 0 To m_dtKalendar.Rows.Count - 1
                Try
                    ' CDate and CBool conversion failures fall into the per-row Catch, so such a
                    ' row never reaches the calendar.
                    app = New Appointment(CDate(GetValue(m_dtKalendar.Rows(i), "KAL_DATUM_START")), CDate(GetValue(m_dtKalendar.Rows(i), "KAL_DATUM_STOP")))
                    ' The subject shown is the title followed by " - " and the user, for example
                    ' "Meeting - Ana Horvat".
                    app.Subject = GetValue(m_dtKalendar.Rows(i), "KAL_NASLOV") + " - " + GetValue(m_dtKalendar.Rows(i), "Korisnik")
                    app.Location = GetValue(m_dtKalendar.Rows(i), "KAL_LOKACIJA")
                    app.Description = GetValue(m_dtKalendar.Rows(i), "KAL_OPIS")
                    app.AllDayEvent = CBool(GetValue(m_dtKalendar.Rows(i), "KAL_IS_ALL_DAY_EVENT"))
                    app.DataKey = New KalendarInfo(TIP_KALENDAR_EVENT.TABLE_ID, CInt(GetValue(m_dtKalendar.Rows(i), "KAL_ID")), Nothing)
                    app.Locked = True

                    ' A KT_HEADER_COLOR of -1 leaves the default appearance. Any other value goes
                    ' to SetColor as a packed ARGB integer.
                    Dim iColor As Int32 = CInt(GetValue(m_dtKalendar.Rows(i), "KT_HEADER_COLOR"))
                    If Not iColor = -1 Then
                        SetColor(app, iColor)
                    End If

                    UltraCalendarInfo1.Appointments.Add(app)
                Catch ex As Exception
                    ErrorFileWrite(ex.ToString)
                End Try

            Next

            'PODSJETNICI!

            For i = 0 To m_dtReminders.Rows.Count - 1
                Try
                    Dim dtR As Date = CDate(GetValue(m_dtReminders.Rows(i), "DATE_REMINDER"))
                    ' Each reminder row becomes a 15-minute appointment starting at DATE_REMINDER.
                    app = New Appointment(dtR, dtR.AddMinutes(15))
                    app.Subject = GetValue(m_dtReminders.Rows(i), "SUBJECT") + " - " + GetValue(m_dtReminders.Rows(i), "Korisnik")
                    app.Location = ""
                    app.Description = GetValue(m_dtReminders.Rows(i), "OPIS")
                    app.AllDayEvent = CBool(GetValue(m_dtReminders.Rows(i), "KAL_IS_ALL_DAY_EVENT"))
                    ' The type id comes from the row's TIP column, and the ID and ID_G columns
                    ' supply the integer and GUID keys. The TIP value decides which branch of
                    ' EditAppointment opens the row.
                    app.DataKey = New KalendarInfo(CInt(GetValue(m_dtReminders.Rows(i), "TIP")), CInt(GetValue(m_dtReminders.Rows(i), "ID")), GetValue(m_dtReminders.Rows(i), "ID_G"))

                    app.Locked = True
                    ' A WhiteSmoke background and the Alarm image set reminders apart from
                    ' ordinary events.
                    app.Appearance.BackColor = Color.WhiteSmoke
                    app.Appearance.Image = My.Resources.Alarm

                    UltraCalendarInfo1.Appointments.Add(app)
                Catch ex As Exception
                    ErrorFileWrite(ex.ToString)
                End Try
            Next

        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try


    End Sub

    Public Sub SetColor(ByVal oAP As Appointment, ByVal iColor As Int32)
        Try
            ' Color.FromArgb(Int32) reads the value as 0xAARRGGBB, so -65536 (0xFFFF0000) gives
            ' opaque red. Any exception is caught and ignored, and the previous color stays.
            oAP.Appearance.BackColor = Color.FromArgb(iColor)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as the week view: a double-click on an appointment edits it, and one on an
    ''' empty day creates an event for that day.
    ''' </summary>
    Private Sub UltraMonthViewSingle1_MouseDoubleClick(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles UltraMonthViewSingle1.MouseDoubleClick
        Try
            Dim pt As New Point(e.X, e.Y)
            Dim app As Appointment = Me.UltraMonthViewSingle1.GetAppointmentFromPoint(pt)
            If app IsNot Nothing Then
                EditAppointment(app)
            Else
                Dim d As Day = Me.UltraMonthViewSingle1.GetDayFromPoint(pt)
                If Not d Is Nothing Then
                    NewAppointment(d)
                End If
            End If
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub


    Public Sub EditAppointment(ByVal myAppointment As Appointment)
        Try
            ' The DataKey must be a KalendarInfo. If the cast fails, the outer Catch logs it and
            ' nothing opens. TIP_ID picks the editor, and a type not listed does nothing.
            Dim ki As KalendarInfo = CType(myAppointment.DataKey, KalendarInfo)
            Select Case ki.TIP_ID
                'KALENDAR!
                Case TIP_KALENDAR_EVENT.TABLE_ID
                    ' The selection is narrowed to just this appointment, which also refreshes the
                    ' button states.
                    Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                    myAppointment.Selected = True

                    ' The event is loaded again by its integer ID, so the dialog starts from the
                    ' stored values and not from the appointment's display text.
                    Dim oKA As New CRM_KalendarEvent(ki.ID_INT)
                    oKA.DATUM_IZMJENJEN = Now

                    Dim onewKA As New frm_CRM_KalendarEvent(oKA, CRM_KalendarEvent.ACTION.EDIT)
                    If onewKA.ShowDialog = DialogResult.OK Then

                        ' On OK the existing appointment is updated in place, with no re-add, so
                        ' its selection and DataKey are kept.
                        myAppointment.StartDateTime = onewKA.m_Appointment.DATUM_START
                        myAppointment.EndDateTime = onewKA.m_Appointment.DATUM_STOP
                        myAppointment.Subject = onewKA.m_Appointment.NASLOV
                        myAppointment.Location = onewKA.m_Appointment.LOKACIJA
                        myAppointment.Description = onewKA.m_Appointment.OPIS
                        myAppointment.AllDayEvent = onewKA.m_Appointment.IS_ALL_DAY_EVENT
                        ' The color is applied only when KALENDAR_TIP_ID is positive; otherwise
                        ' the current color stays.
                        If onewKA.m_Appointment.KALENDAR_TIP_ID > 0 Then
                            SetColor(myAppointment, onewKA.m_Appointment.KALENDAR_TIP_ID)
                        End If

                        myAppointment.Locked = True
                    End If
                    onewKA.Dispose()
                    Return
                ' Reminders open the same event dialog by ID_INT. If the reminder date is Nothing
                ' after OK, the appointment is removed from the calendar.
                Case TIP_KALENDAR.REMINDER
                    Dim oKA As New CRM_KalendarEvent(ki.ID_INT)
                    Dim onewKA As New frm_CRM_KalendarEvent(oKA, CRM_KalendarEvent.ACTION.EDIT)
                    If onewKA.ShowDialog = DialogResult.OK Then
                        If onewKA.m_Appointment.DATUM_PODSJETNIK.Equals(Nothing) Then
                            Me.UltraCalendarInfo1.Appointments.Remove(myAppointment)
                        End If
                    End If
                    onewKA.Dispose()
                ' Contacts and notes are opened by their GUID key, and tasks (zadaci) by their
                ' integer key, through their own detail screens. The calendar appointment is not
                ' changed afterwards.
                Case TIP_KALENDAR_CONTACT.TABLE_ID
                    ShowContactDetail(ki.ID_GUID, CUSTOMER_TYPE.KUPAC, False)
                Case TIP_KALENDAR_NOTES.TABLE_ID
                    ShowNoteDetail(ki.ID_GUID)
                Case TIP_KALENDAR_ZADACI.TABLE_ID
                    ShowZadatak_Detail(ki.ID_INT)
            End Select


        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Syncs the active and selected day the same way the mouse handlers do, then opens the event
    ''' dialog with start and stop both set to the day's date.
    ''' </summary>
    Public Sub NewAppointment(ByVal DY As Day)
        Try
            Me.UltraCalendarInfo1.ActiveDay = DY
            If Not DY.Selected Then
                'Deselect all
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                DY.Selected = True
            End If

            Dim oKA As New CRM_KalendarEvent

            oKA.DATUM_START = DY.Date
            oKA.DATUM_STOP = DY.Date
            oKA.DATUM_KREIRAN = Now
            oKA.DATUM_IZMJENJEN = Now

            oKA.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
            oKA.KORISNIK_DODJELJEN = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

            ' The dialog works in ADD mode, with creation and change times set to now and the
            ' logged user as assignee.
            Dim o As New frm_CRM_KalendarEvent(oKA, CRM_KalendarEvent.ACTION.ADD)
            If o.ShowDialog = DialogResult.OK Then


                Dim app As New Appointment(o.m_Appointment.DATUM_START, o.m_Appointment.DATUM_STOP)
                app.Subject = o.m_Appointment.NASLOV
                app.Location = o.m_Appointment.LOKACIJA
                app.Description = o.m_Appointment.OPIS
                app.AllDayEvent = o.m_Appointment.IS_ALL_DAY_EVENT
                ' The key and locking match AddApointment, so later edits of this appointment go
                ' through the TIP_KALENDAR_EVENT branch of EditAppointment.
                app.DataKey = New KalendarInfo(TIP_KALENDAR_EVENT.TABLE_ID, o.m_Appointment.ID, Nothing)
                app.Locked = True
                ' The chosen calendar type is applied as a color only when its id is positive,
                ' before the appointment is added.
                If o.m_Appointment.KALENDAR_TIP_ID > 0 Then
                    SetColor(app, o.m_Appointment.KALENDAR_TIP_ID)
                End If
                Me.UltraCalendarInfo1.Appointments.Add(app)

                app.Selected = True
            End If
            ' The dialog is disposed on both outcomes, and any exception here is logged instead of
            ' shown.
            o.Dispose()


        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try

    End Sub
End Class

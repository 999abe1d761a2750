' Manages the reservation calendar of frm_REZERVACIJE: it fills UltraCalendarInfo1 with owners and
' appointments built from the m_OWNERS and m_Reservations tables, switches which calendar view or
' grid is shown, and routes the edit and delete commands. The setting
' G_Postavke_LOCAL.REZ_INDEX_GROUP decides, in both PopulateOwners and LoadAppointments, whether
' owners are resources (0) or users (any other value). The two methods must agree, because each
' appointment's OwnerKey is matched against the ID column bound in SetBindingsOwner. Selection
' changes feed EnableButtonStates, which keeps the edit command in line with EditAppointment's
' need for exactly one selected appointment. Editing relies on the DataKey stored on each
' appointment, which carries the reservation's RR_ID back into the edit dialog.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Log
Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for the Detail button. It checks that exactly one appointment is selected before
    ''' handing it to the overload that opens the edit dialog; zero or several selected appointments
    ''' only produce a message.
    ''' </summary>
    Private Sub EditAppointment()
        Try
            With Me.UltraCalendarInfo1
                Select Case .SelectedAppointments.Count
                    Case Is > 1
                        MsgBox("Označite samo jedan događaj koji želite izmjeniti.", MsgBoxStyle.OkOnly, "Greška!")
                    Case Is = 0
                        MsgBox("Morate označiti događaj koji želite izmjeniti.", MsgBoxStyle.OkOnly, "Greška!")
                    Case Else
                        ' With exactly one appointment selected, index 0 is that appointment.
                        EditAppointment(.SelectedAppointments(0))
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, showing how many appointments are selected, then removes each
    ''' selected appointment from the calendar's Appointments collection. Answering No leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub DeleteAppointments()
        Try
            Dim iReply As MsgBoxResult

            With Me.UltraCalendarInfo1
                iReply = MsgBox("Označili ste " & .SelectedAppointments.Count & " događaja. Jeste li sigurni da ih sve želite izbrisati?", MsgBoxStyle.YesNo, "Potvrda?")
                If iReply = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' The loop runs over the array returned by All rather than over the live
                ' SelectedAppointments collection, so removing appointments does not alter the
                ' sequence being walked.
                Dim AllAppointments() As Object = .SelectedAppointments.All
                For Each apt As Infragistics.Win.UltraWinSchedule.Appointment In AllAppointments
                    .Appointments.Remove(apt)
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the toolbar buttons and menu items in step with the selection. Edit needs exactly one
    ''' appointment, matching EditAppointment, while delete works on one or more.
    ''' </summary>
    Private Sub EnableButtonStates()
        Try

            ' In grid mode this branch only ever switches the buttons on when a row is active; it
            ' never disables them.
            If Me.grdItems.Visible Then
                If Me.grdItems.ActiveRow IsNot Nothing Then
                    Me.btnDetail.Enabled = True
                    Me.EditAppointmentMenu.Enabled = True
                    Me.btnDelete.Enabled = True
                    Me.DeleteAppointmentMenu.Enabled = True
                End If
            Else
                With Me.UltraCalendarInfo1
                    ' Example: with three appointments selected, Detail and Edit are off while
                    ' Delete stays on, since DeleteAppointments handles any count.
                    Select Case .SelectedAppointments.Count
                        Case Is = 0
                            Me.btnDetail.Enabled = False
                            Me.EditAppointmentMenu.Enabled = False
                            Me.btnDelete.Enabled = False
                            Me.DeleteAppointmentMenu.Enabled = False
                        Case Is = 1
                            Me.btnDetail.Enabled = True
                            Me.EditAppointmentMenu.Enabled = True
                            Me.btnDelete.Enabled = True
                            Me.DeleteAppointmentMenu.Enabled = True
                        Case Is > 1
                            Me.btnDetail.Enabled = False
                            Me.EditAppointmentMenu.Enabled = False
                            Me.btnDelete.Enabled = True
                            Me.DeleteAppointmentMenu.Enabled = True
                    End Select
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on each selection change the calendar reports, so button states follow selections made
    ''' by clicking or by code.
    ''' </summary>
    Private Sub UltraCalendarInfo1_AfterSelectedAppointmentsChange(sender As Object, e As EventArgs) Handles UltraCalendarInfo1.AfterSelectedAppointmentsChange
        Try
            EnableButtonStates()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A right-click on a day in the multi-month navigator makes it the active day. If that day was
    ''' already selected, the existing range is kept; otherwise the selection is reduced to that
    ''' single day.
    ''' </summary>
    Private Sub UltraMonthViewMulti1_MouseDown(sender As Object, e As MouseEventArgs) Handles UltraMonthViewMulti1.MouseDown
        Try

            If e.Button = MouseButtons.Right Then

                ' GetDayFromPoint can return Nothing when the pointer is not over a day, which the
                ' next check covers.
                Dim oDay As Infragistics.Win.UltraWinSchedule.Day = UltraMonthViewMulti1.GetDayFromPoint(e.X, e.Y)

                If oDay IsNot Nothing Then
                    Me.UltraCalendarInfo1.ActiveDay = oDay

                    If Not oDay.Selected Then
                        Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                        oDay.Selected = True
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other mouse handlers, this one reacts to the left button and also selects the
    ''' appointment under the pointer, refreshing the buttons at once.
    ''' </summary>
    Private Sub UltraMonthViewSingle1_MouseDown(sender As Object, e As MouseEventArgs) Handles UltraMonthViewSingle1.MouseDown

        Try

            If e.Button = MouseButtons.Left Then

                Dim oDay As Infragistics.Win.UltraWinSchedule.Day = UltraMonthViewSingle1.GetDayFromPoint(e.X, e.Y)

                If oDay IsNot Nothing Then
                    Me.UltraCalendarInfo1.ActiveDay = oDay

                    If Not oDay.Selected Then
                        Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                        oDay.Selected = True
                    End If
                End If

                Dim oAP As Infragistics.Win.UltraWinSchedule.Appointment = UltraMonthViewSingle1.GetAppointmentFromPoint(e.X, e.Y)

                If oAP IsNot Nothing Then
                    ' An appointment that is already selected is left alone, so clicking one of
                    ' several selected appointments keeps the whole selection.
                    If Not oAP.Selected Then

                        Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                        oAP.Selected = True
                        EnableButtonStates()

                    End If

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Right-click handling for the week view. It sets the active day and selects the day and the
    ''' appointment under the pointer by the same rules as the single month view, but does not call
    ''' EnableButtonStates itself.
    ''' </summary>
    Private Sub UltraWeekView1_MouseDown(sender As Object, e As MouseEventArgs) Handles UltraWeekView1.MouseDown

        Try

            If e.Button = MouseButtons.Right Then

                Dim oDay As Infragistics.Win.UltraWinSchedule.Day = UltraWeekView1.GetDayFromPoint(e.X, e.Y)
                If oDay IsNot Nothing Then
                    Me.UltraCalendarInfo1.ActiveDay = oDay

                    If Not oDay.Selected Then
                        Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                        oDay.Selected = True
                    End If
                End If

                Dim oAP As Infragistics.Win.UltraWinSchedule.Appointment = UltraWeekView1.GetAppointmentFromPoint(e.X, e.Y)
                If oAP IsNot Nothing Then
                    If Not oAP.Selected Then

                        Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                        oAP.Selected = True


                    End If
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds m_OWNERS from scratch. With REZ_INDEX_GROUP 0 each row is a resource (TIP 0);
    ''' otherwise each row is a user (TIP 1). IS_VISIBLE decides whether the calendar shows that
    ''' owner.
    ''' </summary>
    Public Sub PopulateOwners()
        Try
            m_OWNERS.Clear()

            If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                'Popunjavanje sa proizvodnim jedinicama koje su to u samom sustavu
                For iapt = 0 To G_RESOURCES.Rows.Count - 1
                    Dim R As DataRow = Me.m_OWNERS.NewRow
                    R("TIP") = 0
                    R.Item("ID") = GetValue(G_RESOURCES.Rows(iapt), "RES_ID")
                    R.Item("NAZIV") = GetValue(G_RESOURCES.Rows(iapt), "RES_NAZIV")
                    R.Item("IS_VISIBLE") = GetValue(G_RESOURCES.Rows(iapt), "RES_ACTIVE")

                    ' When a filter checkbox is ticked, a resource whose type or company differs
                    ' from m_Filter is hidden; either mismatch alone is enough. Example: a row
                    ' with RES_ACTIVE 1 but a different RES_TIP_ID, with cbTipResursa ticked, ends
                    ' with IS_VISIBLE 0.
                    If cbTipResursa.Checked And Not m_Filter.TIP_ID = GetValue(G_RESOURCES.Rows(iapt), "RES_TIP_ID") Then
                        R.Item("IS_VISIBLE") = 0
                    End If

                    If cbPoslJed.Checked And Not m_Filter.CompanyID_Proizvodjac = GetValue(G_RESOURCES.Rows(iapt), "RES_COMPANY_ID") Then
                        R.Item("IS_VISIBLE") = 0
                    End If

                    m_OWNERS.Rows.Add(R)
                Next
            Else

                ' Users are loaded on first need, so G_AllUsers is filled before the loop reads
                ' its rows.
                If G_AllUsers Is Nothing Then
                    GetAllUsers(True)
                End If

                'Popunjavanje sa korisnicima
                For iapt = 0 To G_AllUsers.Rows.Count - 1
                    Dim R As DataRow = Me.m_OWNERS.NewRow
                    R.Item("TIP") = 1
                    R.Item("ID") = GetValue(G_AllUsers.Rows(iapt), "USR_ID")
                    R.Item("NAZIV") = GetValue(G_AllUsers.Rows(iapt), "Korisnik")

                    Dim bIsA As Boolean = GetValue(G_AllUsers.Rows(iapt), "USR_IS_ACTIVE")
                    Dim bShowInRez As Boolean = GetValue(G_AllUsers.Rows(iapt), "USR_SHOW_IN_REZERVACIJE_MODUL")

                    ' A user is shown only when both flags are true; an active user not flagged
                    ' for this module stays hidden.
                    If bIsA And bShowInRez Then
                        R.Item("IS_VISIBLE") = True
                    Else
                        R.Item("IS_VISIBLE") = False
                    End If

                    m_OWNERS.Rows.Add(R)

                Next

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the calendar's owners to m_OWNERS. NAZIV becomes the display name, ID the key that
    ''' each appointment's OwnerKey is matched against, and IS_VISIBLE the visibility flag.
    ''' </summary>
    Private Sub SetBindingsOwner()
        Try
            Me.UltraCalendarInfo1.ResetDataBindingsForOwners()

            Me.UltraCalendarInfo1.DataBindingsForOwners.SetDataBinding(m_OWNERS, "")
            Me.UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
            Me.UltraCalendarInfo1.DataBindingsForOwners.NameMember = "NAZIV"
            Me.UltraCalendarInfo1.DataBindingsForOwners.KeyMember = "ID"
            Me.UltraCalendarInfo1.DataBindingsForOwners.VisibleMember = "IS_VISIBLE"


            ' Filling comes after the binding is configured. PopulateOwners clears and refills
            ' m_OWNERS in place, so the bound table object stays the same.
            PopulateOwners()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Property AllPropertiesMember As String

    ''' <summary>
    ''' Rebuilds every calendar appointment from m_Reservations. Each row has its own Try, so a row
    ''' that fails is written to the error log and skipped while the remaining rows still load.
    ''' </summary>
    Sub LoadAppointments()
        Try
            ClearAllAppointments()
            Me.UltraCalendarInfo1.Appointments.Clear()

            Dim iRow As Integer
            Dim oAP As Infragistics.Win.UltraWinSchedule.Appointment
            For iRow = 0 To Me.m_Reservations.Rows.Count - 1
                Try

                    ' Start and end pass through CDate, which throws for a value that is not a
                    ' date; that sends the row to the inner Catch.
                    oAP = New Infragistics.Win.UltraWinSchedule.Appointment(CDate(GetValue(Me.m_Reservations.Rows(iRow), "RR_DATUM_START")), CDate(GetValue(Me.m_Reservations.Rows(iRow), "RR_DATUM_STOP")))

                    If G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then
                        oAP.Subject = GetValue(Me.m_Reservations.Rows(iRow), "PARTNER_NAME") + " -" + GetValue(Me.m_Reservations.Rows(iRow), "RRS_NAME")
                    Else
                        oAP.Subject = GetValue(Me.m_Reservations.Rows(iRow), "PARTNER_NAME") + " - " + GetValue(Me.m_Reservations.Rows(iRow), "KORISNIK_DODJELJEN")
                    End If


                    ' With PARTNER_NAME "P", KORISNIK_DODJELJEN "U" and RR_OPIS "D" the subject
                    ' becomes "P - U - D"; with an empty RR_OPIS it stays "P - U".
                    If Not GetStringValue(Me.m_Reservations.Rows(iRow), "RR_OPIS") = "" Then
                        oAP.Subject = oAP.Subject + " - " + GetValue(Me.m_Reservations.Rows(iRow), "RR_OPIS")
                    End If

                    ' Description always receives RR_OPIS, even when empty, whereas Subject only
                    ' gets it appended when it is non-empty.
                    oAP.Description = GetValue(Me.m_Reservations.Rows(iRow), "RR_OPIS")
                    oAP.AllDayEvent = GetValue(Me.m_Reservations.Rows(iRow), "RR_IS_ALL_DAY_EVENT")
                    ' DataKey stores RR_ID; EditAppointment later reads it back to load the
                    ' reservation for editing.
                    oAP.DataKey = GetValue(Me.m_Reservations.Rows(iRow), "RR_ID")

                    ' When drop and resize are not allowed, appointments are locked against
                    ' changes made directly in the calendar views.
                    If G_Postavke_LOCAL.REZ_ALLOW_DROP_RESIZE Then
                        oAP.Locked = False
                    Else
                        oAP.Locked = True
                    End If

                    ' A header colour of -1 skips SetColor and keeps the default appearance. Any
                    ' other value is treated as a packed ARGB integer; for example, -65536
                    ' (0xFFFF0000) gives opaque red.
                    Dim i As Integer = GetValue(Me.m_Reservations.Rows(iRow), "RRS_HEADER_COLOR")
                    If Not i = -1 Then
                        SetColor(oAP, i)
                    End If

                    ' OwnerKey must come from the same source as the ID column PopulateOwners
                    ' writes for the current REZ_INDEX_GROUP: resource IDs for 0, assigned-user
                    ' IDs otherwise.
                    If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                        oAP.OwnerKey = GetValue(Me.m_Reservations.Rows(iRow), "RR_RES_ID")
                    Else
                        oAP.OwnerKey = GetValue(Me.m_Reservations.Rows(iRow), "RR_KOR_ID_DODJELJEN")
                    End If


                    Me.UltraCalendarInfo1.Appointments.Add(oAP)

                Catch ex As Exception
                    ErrorFileWrite(ex.ToString)
                End Try

            Next iRow
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    Private Sub ClearAllAppointments()
        Me.UltraCalendarInfo1.Appointments.Clear()
    End Sub

    ''' <summary>
    ''' Setting ViewStyle stores the value and immediately calls ChangeView, so assigning the
    ''' property is how the visible view switches. Assigning the current value again re-applies the
    ''' layout and selection.
    ''' </summary>
    Private Property ViewStyle() As ViewStyleEnum
        Get
            ViewStyle = mvarViewStyle
        End Get
        Set(ByVal Value As ViewStyleEnum)
            mvarViewStyle = Value
            ChangeView(mvarViewStyle)
        End Set
    End Property
    ''' <summary>
    ''' Shows one main view, or the grid, and sets the day selection that view expects. Every
    ''' calendar case keeps the multi-month navigator visible and the second panel of
    ''' SplitContainer3 expanded. GRID hides all calendars and collapses that panel.
    ''' </summary>
    Private Sub ChangeView(ByVal NewView As ViewStyleEnum)
        Dim i As Integer
        Dim dtmDate As Date
        Dim startDate As Date
        Dim nextDay As Infragistics.Win.UltraWinSchedule.Day
        ' Change the ViewStyle of the Schedule based on the ViewStyleEnum
        ' passed in.
        Select Case NewView
            Case ViewStyleEnum.TIME_LINE
                Me.ultraTimelineView1.Visible = True
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True

                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                'Select the only the active day
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                ' The selection becomes just the current ActiveDay.
                Me.UltraCalendarInfo1.ActiveDay.Selected = True


            Case ViewStyleEnum.Day
                Me.ultraTimelineView1.Visible = False
                Me.UltraDayView1.Visible = True
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True

                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                'Select the only the active day
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                Me.UltraCalendarInfo1.ActiveDay.Selected = True

            Case ViewStyleEnum.WorkWeek
                Me.ultraTimelineView1.Visible = False
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = True
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True

                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                'Select the active Work Week
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                ' Walks the seven days from the first date of the active day's week and selects
                ' only those whose weekday is marked as a work day. For example, with Saturday and
                ' Sunday not marked as work days, five days end up selected.
                startDate = Me.UltraCalendarInfo1.ActiveDay.Week.FirstDate
                For i = 0 To 6
                    dtmDate = startDate.AddDays(i)
                    nextDay = Me.UltraCalendarInfo1.GetDay(dtmDate, True)
                    If nextDay.DayOfWeek.IsWorkDay = True Then
                        nextDay.Selected = True
                    Else
                        nextDay.Selected = False
                    End If
                Next
            Case ViewStyleEnum.Week
                Me.ultraTimelineView1.Visible = False
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = True
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = True

                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                'Select the active week
                Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                ' Same seven-day walk as the work week, but every day is selected; the week view
                ' then scrolls so the active day is visible.
                startDate = Me.UltraCalendarInfo1.ActiveDay.Week.FirstDate
                For i = 0 To 6
                    dtmDate = startDate.AddDays(i)
                    nextDay = Me.UltraCalendarInfo1.GetDay(dtmDate, True)
                    nextDay.Selected = True
                Next
                Me.UltraWeekView1.ScrollDayIntoView(Me.UltraCalendarInfo1.ActiveDay.Date)

            Case ViewStyleEnum.Month
                Me.ultraTimelineView1.Visible = False
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = True
                Me.UltraMonthViewMulti1.Visible = True
                Me.SplitContainer3.Panel2Collapsed = False
                Me.grdItems.Visible = False
                ' The month case leaves the existing day selection as it is and only scrolls to
                ' the active day.
                Me.UltraMonthViewSingle1.ScrollDayIntoView(Me.UltraCalendarInfo1.ActiveDay.Date)


            Case ViewStyleEnum.GRID
                Me.ultraTimelineView1.Visible = False
                Me.UltraDayView1.Visible = False
                Me.UltraWeekView1.Visible = False
                Me.UltraMonthViewSingle1.Visible = False
                Me.UltraMonthViewMulti1.Visible = False
                Me.grdItems.Visible = True
                Me.SplitContainer3.Panel2Collapsed = True

        End Select

    End Sub

    Private Sub AddAppointment_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddApointment()
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        EditAppointment()
    End Sub

    ''' <summary>
    ''' Applies the integer as an ARGB colour to the appointment background. Any exception is caught
    ''' and ignored, so a colour problem never interrupts LoadAppointments.
    ''' </summary>
    Public Sub SetColor(ByVal oAP As Infragistics.Win.UltraWinSchedule.Appointment, ByVal iColor As Integer)
        Try
            oAP.Appearance.BackColor = Drawing.Color.FromArgb(iColor)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects only the given appointment and loads its reservation by the RR_ID kept in DataKey.
    ''' It then opens the edit dialog modally and calls btnFind_Click to reload when the dialog
    ''' reports a change.
    ''' </summary>
    Public Sub EditAppointment(ByVal myAppointment As Infragistics.Win.UltraWinSchedule.Appointment)
        Try

            Me.UltraCalendarInfo1.SelectedAppointments.Clear()
            myAppointment.Selected = True


            ' DataKey was set from RR_ID in LoadAppointments; assigning it to an Integer converts
            ' it implicitly.
            Dim ID As Integer = myAppointment.DataKey
            Dim mREZ As New REZ_ResoutceRezervacija(ID)



            ' The modification time is stamped before the dialog opens, so it records when editing
            ' began rather than when changes were saved.
            mREZ.DATUM_IZMJENJEN = Now

            Dim result As DialogResult

            ' With REZ_USE_REZERVACIJA_ARTIKALS, the item-based dialog is used and a refresh also
            ' happens when it closes without OK but ISChanged is true. The other dialog refreshes
            ' only on OK.
            If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then
                Dim frm As New frm_REZ_RezervacijaItem2(mREZ, 2)
                result = frm.ShowDialog()
                If result = System.Windows.Forms.DialogResult.OK Or frm.ISChanged Then btnFind_Click(Nothing, Nothing)
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here once its result has been read.
                frm.Dispose()
            Else
                Dim frm As New frm_REZ_RezervacijaItem(mREZ, 2)
                result = frm.ShowDialog()
                If result = System.Windows.Forms.DialogResult.OK Then btnFind_Click(Nothing, Nothing)
                frm.Dispose()

            End If


        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

End Class

' Creates, edits and deletes reservations on the scheduling form, and fills the owner table that
' the calendar groups by. AddApointment builds a new reservation (or an RS item when
' m_RER_OBJECT_TYPE is 1) from the visible view's selection and active owner. It opens a detail
' dialog and re-runs btnFind_Click only when the dialog reports a change. EditAppointment and
' DeleteAppointments act on the grid's active row or UltraCalendarInfo1's selected appointments,
' and EnableButtonStates keeps the buttons in step with that selection. SetBindingsOwner binds the
' calendar's owners to m_OWNERS and then calls PopulateOwners, where m_GroupIndex decides whether
' owners are resources (0) or users.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Starts a new item from the current calendar state: the permission check runs first, then the
    ''' item's dates, owner and defaults are filled in and the matching dialog is shown.
    ''' </summary>
    Public Sub AddApointment()
        Try
            'NOVA REZERVACIJA
            If G_Korisnik_Logged.USR_REZ_CAN_ADMINISTRATE = False Then
                MessageBox.Show("Korisnik nema ovlasti za administraciju rezervacija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            If m_RER_OBJECT_TYPE = 0 Then
                Dim X As New REZ_ResoutceRezervacija

                ' Any selected appointment blocks creation, whatever its time, so the user has to
                ' clear the selection before adding.
                If UltraCalendarInfo1.SelectedAppointments.Count > 0 Then
                    MessageBox.Show("Postoji rezervacija za odabrani preiod!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If

                ' The logged-in user is the default creator and assignee; the resource-user filter
                ' or the active owner below may replace the assignee.
                X.KOR_ID = DRATATO.mod_Global.G_Korisnik_Logged.ID
                X.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
                X.KORISNIK_DODJELJEN = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

                If UltraDayView1.Visible Then
                    ' Only the day view keeps the exact selected time slot; every other view
                    ' replaces the times with the configured default hours.
                    X.DATUM_START = UltraDayView1.SelectedTimeSlotRange.StartDateTime
                    X.DATUM_STOP = UltraDayView1.SelectedTimeSlotRange.EndDateTime

                    If m_Filter.CONTACT_ASSIGNED_ID.Equals(Guid.Empty) = False Then
                        X.CONTACT = m_Filter.CONTACT_ASSIGNED
                        X.CONTACT_ID = m_Filter.CONTACT_ASSIGNED_ID
                    End If

                    If m_Filter.NOTE_ID.Equals(Guid.Empty) = False Then
                        X.UPIT_ID = m_Filter.NOTE_ID
                        X.UPIT_LABEL = m_Filter.NOTE_LABEL
                    End If
                    ' A resource-user filter wins over the active owner and sets resource,
                    ' assigned user and RR_RADNISATI_ID together from m_REZERVATION_RESOURCE_USER.
                    If m_Filter.REZERVATION_RESOURCE_USER_ID > 0 Then
                        X.RESOURCE_ID = m_REZERVATION_RESOURCE_USER.RESOURCE_ID
                        X.RESOURCE_NAZIV = m_REZERVATION_RESOURCE_USER.RESOURCE_NAZIV
                        X.KOR_ID_DODJELJEN = m_REZERVATION_RESOURCE_USER.USER_ID
                        X.KORISNIK_DODJELJEN = m_REZERVATION_RESOURCE_USER.USER_NAZIV
                        X.RR_RADNISATI_ID = m_REZERVATION_RESOURCE_USER.ID

                    ElseIf UltraDayView1.ActiveOwner IsNot Nothing Then
                        ' With m_GroupIndex 0 the owners are resources, so the owner key becomes
                        ' RESOURCE_ID; otherwise they are users and the key becomes the assigned
                        ' user. An unassigned owner leaves the defaults above in place.
                        If m_GroupIndex = 0 Then
                            If UltraDayView1.ActiveOwner.IsUnassigned = False Then
                                X.RESOURCE_ID = UltraDayView1.ActiveOwner.Key
                                X.RESOURCE_NAZIV = UltraDayView1.ActiveOwner.Name
                            End If
                        Else
                            If UltraDayView1.ActiveOwner.IsUnassigned = False Then
                                X.KOR_ID_DODJELJEN = UltraDayView1.ActiveOwner.Key
                                X.KORISNIK_DODJELJEN = UltraDayView1.ActiveOwner.Name
                            End If
                        End If
                    End If
                ElseIf ultraTimelineView1.Visible Then
                    ' Only the dates of the timeline selection are kept. For example, with default
                    ' hours 8 and 16, a selection from the 3rd 14:30 to the 5th 10:00 becomes the
                    ' 3rd 08:00 to the 5th 16:00.
                    X.DATUM_START = New Date(ultraTimelineView1.SelectedDateTimeRange.StartDateTime.Year, ultraTimelineView1.SelectedDateTimeRange.StartDateTime.Month, ultraTimelineView1.SelectedDateTimeRange.StartDateTime.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START, 0, 0)
                    X.DATUM_STOP = New Date(ultraTimelineView1.SelectedDateTimeRange.EndDateTime.Year, ultraTimelineView1.SelectedDateTimeRange.EndDateTime.Month, ultraTimelineView1.SelectedDateTimeRange.EndDateTime.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP, 0, 0)
                    If ultraTimelineView1.ActiveOwner IsNot Nothing Then
                        If m_GroupIndex = 0 Then
                            If ultraTimelineView1.ActiveOwner.IsUnassigned = False Then
                                X.RESOURCE_ID = ultraTimelineView1.ActiveOwner.Key
                                X.RESOURCE_NAZIV = ultraTimelineView1.ActiveOwner.Name
                            End If
                        Else
                            If ultraTimelineView1.ActiveOwner.IsUnassigned = False Then
                                X.KOR_ID_DODJELJEN = ultraTimelineView1.ActiveOwner.Key
                                X.KORISNIK_DODJELJEN = ultraTimelineView1.ActiveOwner.Name
                            End If
                        End If
                    End If
                ElseIf UltraMonthViewSingle1.Visible Then

                    ' Uses only the first selected date range; with no range selected, the index
                    ' fails and the Catch shows the message instead of a dialog.
                    X.DATUM_START = New Date(UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START, 0, 0)
                    X.DATUM_STOP = New Date(UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP, 0, 0)
                    If UltraMonthViewSingle1.ActiveOwner IsNot Nothing Then
                        If m_GroupIndex = 0 Then
                            If UltraMonthViewSingle1.ActiveOwner.IsUnassigned = False Then
                                X.RESOURCE_ID = UltraMonthViewSingle1.ActiveOwner.Key
                                X.RESOURCE_NAZIV = UltraMonthViewSingle1.ActiveOwner.Name
                            End If
                        Else
                            If UltraMonthViewSingle1.ActiveOwner.IsUnassigned = False Then
                                X.KOR_ID_DODJELJEN = UltraMonthViewSingle1.ActiveOwner.Key
                                X.KORISNIK_DODJELJEN = UltraMonthViewSingle1.ActiveOwner.Name
                            End If
                        End If
                    End If
                ElseIf UltraWeekView1.Visible Then

                    X.DATUM_START = New Date(UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START, 0, 0)
                    X.DATUM_STOP = New Date(UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP, 0, 0)
                    If UltraWeekView1.ActiveOwner IsNot Nothing Then
                        If m_GroupIndex = 0 Then
                            If UltraWeekView1.ActiveOwner.IsUnassigned = False Then
                                X.RESOURCE_ID = UltraWeekView1.ActiveOwner.Key
                                X.RESOURCE_NAZIV = UltraWeekView1.ActiveOwner.Name
                            End If
                        Else
                            If UltraWeekView1.ActiveOwner.IsUnassigned = False Then
                                X.KOR_ID_DODJELJEN = UltraWeekView1.ActiveOwner.Key
                                X.KORISNIK_DODJELJEN = UltraWeekView1.ActiveOwner.Name
                            End If
                        End If
                    End If
                ElseIf grdItems.Visible Then
                    ' The grid has no date selection, so the item gets today with the default
                    ' start and stop hours.
                    X.DATUM_START = New Date(Now.Year, Now.Month, Now.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START, 0, 0)
                    X.DATUM_STOP = New Date(Now.Year, Now.Month, Now.Day, G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP, 0, 0)
                End If

                ' The status name is looked up from the default status ID so the dialog shows
                ' both.
                X.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID
                X.STATUS_NAZIV = GetRezervationStatusByID(G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID)

                ' The setting picks which detail dialog edits the new item; both receive the item
                ' and mode 3, and the list is reloaded only if the dialog reports a change.
                If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then
                    Dim frm As New frm_REZ_RezervacijaItem2(X, 3)
                    frm.ShowDialog()

                    If frm.ISChanged Then
                        btnFind_Click(Nothing, Nothing)
                    End If
                Else
                    Dim frm As New frm_REZ_RezervacijaItem(X, 3)
                    frm.ShowDialog()

                    If frm.ISChanged Then
                        btnFind_Click(Nothing, Nothing)
                    End If
                End If
            ElseIf m_RER_OBJECT_TYPE = 1 Then
                ' For RS items only the day view is handled; in other views nothing happens.
                If UltraDayView1.Visible Then
                    Dim NEW_RS As New DRATATO.RS_Item()
                    NEW_RS.TYPE_ID = 2
                    NEW_RS.DATE_START = UltraDayView1.SelectedTimeSlotRange.StartDateTime
                    NEW_RS.DATE_STOP = UltraDayView1.SelectedTimeSlotRange.EndDateTime
                    ' The dialog opens only when the day view has an active owner. In user
                    ' grouping the owner is stored as the creating user rather than an assignee.
                    If UltraDayView1.ActiveOwner IsNot Nothing Then
                        If m_GroupIndex = 0 Then
                            If UltraDayView1.ActiveOwner.IsUnassigned = False Then
                                NEW_RS.RESOURCE_ID = UltraDayView1.ActiveOwner.Key
                                NEW_RS.RESOURCE_NAZIV = UltraDayView1.ActiveOwner.Name
                            End If
                        Else
                            If UltraDayView1.ActiveOwner.IsUnassigned = False Then
                                NEW_RS.USER_ID_CREATED = UltraDayView1.ActiveOwner.Key
                                NEW_RS.USER_NAZIV_CREATED = UltraDayView1.ActiveOwner.Name
                            End If
                        End If
                        Dim FORM As New DRATATO.frm_RS_ITEM_T2(NEW_RS, 3)
                        FORM.ShowDialog()
                        If FORM.ISChanged Then
                            btnFind_Click(Nothing, Nothing)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub EditAppointment()
        Try
            ' In grid mode nothing is edited here: the active row's RR_ID (reservations) or RS_ID
            ' (RS items) goes to CHOSED_ID, and setting DialogResult closes the form when it was
            ' shown modally, so the caller can read the chosen ID.
            If ViewStyle = mod_Global_FIN.ViewStyleEnum.GRID Then
                If m_RER_OBJECT_TYPE = 0 Then
                    If grdItems.ActiveRow IsNot Nothing Then
                        CHOSED_ID = GetValue(grdItems.ActiveRow, "RR_ID")
                        Me.DialogResult = DialogResult.OK
                    End If

                Else
                    If grdItems.ActiveRow IsNot Nothing Then
                        CHOSED_ID = GetValue(grdItems.ActiveRow, "RS_ID")
                        Me.DialogResult = DialogResult.OK
                    End If
                End If
            Else
                With UltraCalendarInfo1
                    ' Exactly one selected appointment is required; the Case Else branch is
                    ' reached only for a count of 1 and hands it to the EditAppointment overload
                    ' that takes an Appointment.
                    Select Case .SelectedAppointments.Count
                        Case Is > 1
                            MsgBox("Označite samo jedan događaj koji želite izmjeniti.", vbOKOnly, "Greška!")
                        Case 0
                            MsgBox("Morate označiti događaj koji želite izmjeniti.", vbOKOnly, "Greška!")
                        Case Else
                            EditAppointment(.SelectedAppointments(0))
                    End Select
                End With
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Asks once for the whole selection, then removes each selected appointment from
    ''' UltraCalendarInfo1.Appointments; answering No leaves everything unchanged.
    ''' </summary>
    Private Sub DeleteAppointments()
        Try

            With UltraCalendarInfo1
                Dim YN As MsgBoxResult = MsgBox("Označili ste " & .SelectedAppointments.Count & " događaja. Jeste li sigurni da ih sve želite izbrisati?", vbYesNo, "Potvrda?")
                If YN = MsgBoxResult.No Then
                    Exit Sub
                End If
                Dim APPOINTMENT As Infragistics.Win.UltraWinSchedule.Appointment
                ' Loops over the All array of the selection while removing from the Appointments
                ' collection.
                For Each APPOINTMENT In .SelectedAppointments.All


                    .Appointments.Remove(APPOINTMENT)

                Next
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Matches the edit and delete buttons and menu items to what is selected. Errors are swallowed
    ''' because this runs on every selection change.
    ''' </summary>
    Private Sub EnableButtonStates()
        Try
            ' In the grid an active row enables everything; with no active row the controls keep
            ' whatever state they had before.
            If grdItems.Visible Then
                If grdItems.ActiveRow Is Nothing = False Then
                    btnDetail.Enabled = True
                    EditAppointmentMenu.Enabled = True
                    btnDelete.Enabled = True
                    DeleteAppointmentMenu.Enabled = True
                End If
            Else
                With UltraCalendarInfo1
                    ' No selection disables all four controls; one appointment enables edit and
                    ' delete; several allow only delete, since editing needs a single appointment.
                    Select Case .SelectedAppointments.Count
                        Case 0
                            btnDetail.Enabled = False
                            EditAppointmentMenu.Enabled = False
                            btnDelete.Enabled = False
                            DeleteAppointmentMenu.Enabled = False
                        Case 1
                            btnDetail.Enabled = True
                            EditAppointmentMenu.Enabled = True
                            btnDelete.Enabled = True
                            DeleteAppointmentMenu.Enabled = True
                        Case Is > 1
                            btnDetail.Enabled = False
                            EditAppointmentMenu.Enabled = False
                            btnDelete.Enabled = True
                            DeleteAppointmentMenu.Enabled = True
                    End Select
                End With
            End If

        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Keeps the button states current whenever the calendar selection changes.
    ''' </summary>
    Private Sub UltraCalendarInfo1_AfterSelectedAppointmentsChange(sender As Object, e As EventArgs) Handles UltraCalendarInfo1.AfterSelectedAppointmentsChange
        Try
            EnableButtonStates()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' On a right-click, the day under the cursor becomes the active day so the context menu acts
    ''' on it.
    ''' </summary>
    Private Sub UltraMonthViewMulti1_MouseDown(sender As Object, e As MouseEventArgs) Handles UltraMonthViewMulti1.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim AVtive_Day As Infragistics.Win.UltraWinSchedule.Day
                AVtive_Day = UltraMonthViewMulti1.GetDayFromPoint(e.X, e.Y)
                If AVtive_Day IsNot Nothing Then
                    UltraCalendarInfo1.ActiveDay = AVtive_Day
                    ' An already selected day keeps the existing multi-day selection; otherwise
                    ' the selection is replaced by that single day.
                    If AVtive_Day.Selected = False Then
                        UltraCalendarInfo1.SelectedDateRanges.Clear()
                        AVtive_Day.Selected = True
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds m_OWNERS (columns TIP, ID, NAZIV, IS_VISIBLE) from scratch, so each call replaces
    ''' the previous owners instead of appending to them.
    ''' </summary>
    Public Sub PopulateOwners()
        Try
            m_OWNERS.Clear()

            ' With a resource-user filter, the single owner is the filter's user, always visible,
            ' which matches how AddApointment uses m_REZERVATION_RESOURCE_USER in that case.
            If m_Filter.REZERVATION_RESOURCE_USER_ID > 0 Then
                Dim ROW As DataRow = m_OWNERS.NewRow
                ROW("TIP") = 0
                ROW("ID") = m_REZERVATION_RESOURCE_USER.USER_ID
                ROW("NAZIV") = m_REZERVATION_RESOURCE_USER.USER_NAZIV
                ROW("IS_VISIBLE") = 1
                m_OWNERS.Rows.Add(ROW)
            ElseIf m_GroupIndex = 0 Then
                'KADA JE TIP RESURCE 
                For i As Integer = 0 To G_RESOURCES.Rows.Count - 1
                    Dim ROW As DataRow = m_OWNERS.NewRow
                    ROW("TIP") = 0
                    ROW("ID") = GetValue(G_RESOURCES.Rows(i), "RES_ID")
                    ROW("NAZIV") = GetValue(G_RESOURCES.Rows(i), "RES_NAZIV")
                    ROW("IS_VISIBLE") = GetValue(G_RESOURCES.Rows(i), "RES_ACTIVE")
                    ' Visibility starts from RES_ACTIVE and each checked filter can only hide a
                    ' row. For example, an active resource with RES_TIP_ID 5 is hidden when
                    ' cbTipResursa is checked and the filter's TIP_ID is 3.
                    If cbTipResursa.Checked And Not (m_Filter.TIP_ID = GetValue(G_RESOURCES.Rows(i), "RES_TIP_ID")) Then
                        ROW("IS_VISIBLE") = 0
                    End If
                    If cbPoslJed.Checked And Not (m_Filter.CompanyID_Proizvodjac = GetValue(G_RESOURCES.Rows(i), "RES_COMPANY_ID")) Then
                        ROW("IS_VISIBLE") = 0
                    End If
                    m_OWNERS.Rows.Add(ROW)
                Next
            Else
                ' The user table is loaded on first use and reused after that.
                If G_AllUsers Is Nothing Then
                    Call DRATATO.mod_Functions.GetAllUsers(True)
                End If

                For i As Integer = 0 To G_AllUsers.Rows.Count - 1
                    Dim ROW As DataRow = m_OWNERS.NewRow
                    ROW("TIP") = 1
                    ROW("ID") = GetValue(G_AllUsers.Rows(i), "USR_ID")
                    ROW("NAZIV") = GetValue(G_AllUsers.Rows(i), "Korisnik")
                    Dim USR_IS_ACTIVE As Boolean = GetValue(G_AllUsers.Rows(i), "USR_IS_ACTIVE")
                    Dim USR_SHOW_IN_REZERVACIJE_MODUL As Boolean = GetValue(G_AllUsers.Rows(i), "USR_SHOW_IN_REZERVACIJE_MODUL")
                    ' A user is shown as an owner only if both flags are true; either flag false
                    ' hides the row but keeps it in the table.
                    If USR_IS_ACTIVE And USR_SHOW_IN_REZERVACIJE_MODUL Then
                        ROW("IS_VISIBLE") = True
                    Else
                        ROW("IS_VISIBLE") = False
                    End If

                    m_OWNERS.Rows.Add(ROW)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the owner bindings before the rows are filled: existing bindings are reset, m_OWNERS
    ''' becomes the data source, and NAZIV, ID and IS_VISIBLE are mapped to name, key and
    ''' visibility. The owner keys that AddApointment reads are therefore the ID column values.
    ''' </summary>
    Private Sub SetBindingsOwner()
        Try
            UltraCalendarInfo1.ResetDataBindingsForOwners()
            UltraCalendarInfo1.DataBindingsForOwners.SetDataBinding(m_OWNERS, "")
            UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
            UltraCalendarInfo1.DataBindingsForOwners.NameMember = "NAZIV"
            UltraCalendarInfo1.DataBindingsForOwners.KeyMember = "ID"
            UltraCalendarInfo1.DataBindingsForOwners.VisibleMember = "IS_VISIBLE"
            ' Fills the table after binding, so the calendar gets its owners from the rows that
            ' PopulateOwners adds.
            Call PopulateOwners()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

' Sets up the reservation form's Infragistics schedule views and supplies small helpers for them.
' LoadLocalSettings applies the saved local settings in G_Postavke_LOCAL and the current m_Filter:
' owner header orientation, time slot size, date range and working hours.
' Set_AllCalendarObjects_PROPERTIES applies fixed behaviour and header formats, and
' Set_AllCalendarObjects_COLORS copies the v_col_* colour fields onto the timeline and onto
' UltraCalendarLook1. Both LoadLocalSettings and the properties method set the owner header
' orientation and unassigned owner visibility, so whichever runs later decides them. Most methods
' report exceptions in a message box, but the Croatian name helpers let them propagate and the
' timer starter swallows them.
Imports System.Globalization
Imports Infragistics.Win.UltraWinSchedule
Imports DRATATO

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

#Region " FUNCTIONS "

    ''' <summary>
    ''' Applies the settings that can change with the machine's local configuration and the active
    ''' filter, and loads appointments when reservation rows are already present.
    ''' </summary>
    Sub LoadLocalSettings()
        ' Any exception ends the rest of this setup and is shown in a message box. A failure early on, for example in
        ' SetBindingsOwner, leaves the slot interval, working hours and date range at their
        ' previous values.
        Try
            Me.SetBindingsOwner()

            ' The nested checks keep Rows from being read on a Nothing table, and an empty table
            ' skips LoadAppointments entirely.
            If Not m_Reservations Is Nothing Then
                If Me.m_Reservations.Rows.Count > 0 Then
                    Me.LoadAppointments()

                End If
            End If

            ' Only the value 0 gives horizontal owner header text; every other value, not just 1,
            ' gives vertical text.
            If mod_Global.G_Postavke_LOCAL.REZ_INDEX_ORIJENTATION = 0 Then
                Me.ultraTimelineView1.OwnerHeaderTextOrientation = New Infragistics.Win.TextOrientationInfo(0, Infragistics.Win.TextFlowDirection.Horizontal)
            Else
                Me.ultraTimelineView1.OwnerHeaderTextOrientation = New Infragistics.Win.TextOrientationInfo(0, Infragistics.Win.TextFlowDirection.Vertical)
            End If

            ' The unassigned owner row is set here through the timeline's CalendarInfo from a
            ' saved flag, while Set_AllCalendarObjects_PROPERTIES sets it on UltraCalendarInfo1 to
            ' True unconditionally.
            Me.ultraTimelineView1.CalendarInfo.Owners.UnassignedOwner.Visible = mod_Global.G_Postavke_LOCAL.REZ_UNSSIGNED_OWNER_VISIBLE
                Me.UltraCalendarInfo1.TaskWorkingHourMode = TaskWorkingHourMode.NormalDay

                ' Setting codes 0 to 4 map to 5, 10, 15, 30 and 60 minute slots; for example code
                ' 2 gives 15 minute slots. Any other code matches no branch and leaves the current
                ' interval as it was.
                If G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 0 Then
                    Me.UltraDayView1.TimeSlotInterval = TimeSlotInterval.FiveMinutes
                ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 1 Then
                    Me.UltraDayView1.TimeSlotInterval = TimeSlotInterval.TenMinutes
                ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 2 Then
                    Me.UltraDayView1.TimeSlotInterval = TimeSlotInterval.FifteenMinutes
                ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 3 Then
                    Me.UltraDayView1.TimeSlotInterval = TimeSlotInterval.ThirtyMinutes
                ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 4 Then
                    Me.UltraDayView1.TimeSlotInterval = TimeSlotInterval.SixtyMinutes

            End If


            ' Twelve visible slots cover two hours with 10 minute slots and three hours with 15
            ' minute slots.
            Me.UltraDayView1.MinimumVisibleTimeSlots = 12
            Me.UltraDayView1.MinimumColumnWidth = 150
            Me.UltraDayView1.HideTimeSlotDescriptorArea = False

            ' A filter with a resource user ID above zero switches to that user's schedule. The
            ' calendar's date range is bounded by values that DateToMinHour and DateToMaxHour
            ' derive from the filter dates, and working hours come from the user record instead of
            ' the local settings.
            If m_Filter.REZERVATION_RESOURCE_USER_ID > 0 Then
                Me.UltraCalendarInfo1.MaxDate = DateToMaxHour(Me.m_Filter.DateTo)
                Me.UltraCalendarInfo1.MinDate = DateToMinHour(Me.m_Filter.DateFrom)

                ' Only the weekday of the active day receives the user's working hours; the other
                ' six days keep whatever hours they already had.
                Me.UltraCalendarInfo1.ActiveDay.DayOfWeek.WorkDayStartTime = m_REZERVATION_RESOURCE_USER.DATE_START
                Me.UltraCalendarInfo1.ActiveDay.DayOfWeek.WorkDayEndTime = m_REZERVATION_RESOURCE_USER.DATE_STOP

                Dim TimeSlot As TimeSlot
                ' Scrolls to the first slot whose start hour equals the user's start hour,
                ' ignoring minutes. With 30 minute slots and a start of 08:30, the 08:00 slot is
                ' matched first. If no slot matches, the first visible slot is left unchanged.
                For Each TimeSlot In Me.UltraDayView1.TimeSlots
                    If TimeSlot.StartTime.Hour = Me.m_REZERVATION_RESOURCE_USER.DATE_START.Hour Then
                        Me.UltraDayView1.FirstVisibleTimeSlot = TimeSlot
                        Exit For
                    End If
                Next

            Else

                ' Defaults of 08:00 to 20:00 are used only when both saved hours are zero. A start
                ' of 0 with a stop of 6 counts as a real setting and gives 00:00 to 06:00.
                If mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START = 0 And mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP = 0 Then
                    'postavke po defaultu

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    ' Each day's times are built as today's date plus whole hours, so only the
                    ' hour count carries the setting.
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayEndTime = System.DateTime.Today.AddHours(20)
                Else
                    ' Whole-hour settings such as 7 and 19 give every day of the week 07:00 to
                    ' 19:00.
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayStartTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayEndTime = System.DateTime.Today.AddHours(mod_Global.G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)
                End If

            End If

            ' Runs after either branch, so Sunday is always marked a work day and Saturday a
            ' non-work day. The IsWorkDay flags of Monday to Friday are not touched here.
            Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).IsWorkDay = True
            Me.UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).IsWorkDay = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sets fixed display and interaction behaviour of the timeline, day, week and month views,
    ''' independent of the local settings except the header orientation.
    ''' </summary>
    Private Sub Set_AllCalendarObjects_PROPERTIES()
        Try
            If mod_Global.G_Postavke_LOCAL.REZ_INDEX_ORIJENTATION = 0 Then
                Me.ultraTimelineView1.OwnerHeaderTextOrientation = New Infragistics.Win.TextOrientationInfo(0, Infragistics.Win.TextFlowDirection.Horizontal)
            Else
                Me.ultraTimelineView1.OwnerHeaderTextOrientation = New Infragistics.Win.TextOrientationInfo(0, Infragistics.Win.TextFlowDirection.Vertical)
            End If

            Me.ultraTimelineView1.AllowAppointmentResize = False
            ' DisplayLocation is assigned again further down in this method as False, and that
            ' later value is the one that stays.
            Me.ultraTimelineView1.AppointmentDisplaySettings.DisplaySubject = Infragistics.Win.DefaultableBoolean.True
            Me.ultraTimelineView1.AppointmentDisplaySettings.DisplayLocation = Infragistics.Win.DefaultableBoolean.True
            ' Dragging an appointment in the timeline pushes other appointments in the same owner
            ' row aside rather than overlapping them.
            Me.ultraTimelineView1.AppointmentDragMode = TimelineViewAppointmentDragMode.ToDisplaceOthersInRow

            Me.ultraTimelineView1.OwnerHeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            Me.UltraCalendarInfo1.Owners.UnassignedOwner.Visible = True

            Me.UltraMonthViewSingle1.WeekendDisplayStyle = WeekendDisplayStyleEnum.Compressed

            Me.UltraDayView1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.False

            ' Fits owners to the control's current height: a reserved 90 pixels is subtracted and
            ' each owner takes 70. For example, a height of 440 gives floor(350 / 70) = 5 owners.
            ' The value is computed only when this method runs, so a later resize does not change
            ' it here.
            Me.ultraTimelineView1.MaximumOwnersInView = CInt(System.Math.Floor((Me.ultraTimelineView1.Height - 90) / 70))
            Me.ultraTimelineView1.ActivityHeight = 62
            Me.ultraTimelineView1.AppointmentToolTipVisibility = TimelineViewActivityToolTipVisibility.Always
            Me.ultraTimelineView1.ColumnSizing = TimelineViewColumnSizing.ShowIntervalDescriptors
            Me.ultraTimelineView1.ColumnAutoSizing = TimelineViewColumnAutoSizing.FitToColumnWidth
            Me.ultraTimelineView1.OwnerSizing = TimelineViewOwnerSizing.Fixed
            Me.ultraTimelineView1.MinimumRowResizeHeight = 20
            ' Allows a contiguous selection of up to 500 days but only one extra non-contiguous
            ' selected day.
            Me.UltraCalendarInfo1.MaxAlternateSelectedDays = 1
            Me.UltraCalendarInfo1.MaxSelectedDays = 500

            ' With both flags off, clicking empty time in the timeline neither creates an
            ' appointment nor opens the built-in dialog.
            Me.ultraTimelineView1.AutoAppointmentCreate = False
            Me.ultraTimelineView1.AutoAppointmentDialog = False

            Me.ultraTimelineView1.OwnerHeadersVisible = Infragistics.Win.DefaultableBoolean.True
            Me.ultraTimelineView1.AlignActivityWithPrimaryInterval = Infragistics.Win.DefaultableBoolean.False

            Me.ultraTimelineView1.AppointmentVisibility = TimelineViewAppointmentVisibility.VisibleWhenOwnersCollapsed
            Me.ultraTimelineView1.AppointmentToolTipVisibility = TimelineViewActivityToolTipVisibility.Always
            Me.ultraTimelineView1.AppointmentDisplaySettings.BarColorIndicatorVisibility = TimelineViewBarColorIndicatorVisibility.ColorIndicatorHidden

            Me.ultraTimelineView1.AppointmentDisplaySettings.DisplaySubject = Infragistics.Win.DefaultableBoolean.True
            Me.ultraTimelineView1.AppointmentDisplaySettings.DisplayLocation = Infragistics.Win.DefaultableBoolean.False

            Me.ultraTimelineView1.HolidayVisibility = TimelineViewHolidayVisibility.Shaded
            Me.ultraTimelineView1.HolidayToolTipVisibility = TimelineViewActivityToolTipVisibility.Always

            ' Interval headers use the current culture's year-month and month-day patterns, the
            ' abbreviated day name ("ddd") and the two-digit day number ("dd").
            ' AdditionalIntervals must already hold at least three entries. Otherwise the indexer
            ' throws, the Catch shows the message and the remaining settings below are skipped.
            Dim dateFormatProvider As DateTimeFormatInfo = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Me.ultraTimelineView1.AdditionalIntervals(0).HeaderTextFormat = dateFormatProvider.YearMonthPattern
            Me.ultraTimelineView1.AdditionalIntervals(1).HeaderTextFormat = dateFormatProvider.MonthDayPattern

            Me.ultraTimelineView1.AdditionalIntervals(2).HeaderTextFormat = "ddd"
            Me.ultraTimelineView1.PrimaryInterval.HeaderTextFormat = "dd"

            Me.UltraWeekView1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.False
            Me.UltraMonthViewSingle1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.False


            Me.UltraMonthViewMulti1.WeekNumbersVisible = True
            ' The customizer comes from the schedule library's static Resources class, so the
            ' replaced tooltip text for the "more activities" indicator is not limited to this
            ' form's controls.
            Dim SC As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinSchedule.Resources.Customizer
            SC.SetCustomizedString("MoreActivityIndicator_ToolTip_Text", "Kliknite za prikaz svih rezervacija odabranog nadnevka.")

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the form's v_col_* colour fields onto the timeline's appearances and onto
    ''' UltraCalendarLook1, which the other views draw with. The fields must be set before this
    ''' runs.
    ''' </summary>
    Private Sub Set_AllCalendarObjects_COLORS()
        Try
            Me.ultraTimelineView1.ActiveOwnerHeaderAppearance.BackColor = v_col_HeaderActive_BackColor
            Me.ultraTimelineView1.ActiveOwnerHeaderAppearance.BackColor2 = v_col_HeaderActive_BackColor2
            Me.ultraTimelineView1.ActiveOwnerHeaderAppearance.ForeColor = v_col_HeaderActive_ForeColor
            Me.ultraTimelineView1.ActiveOwnerHeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

            Me.ultraTimelineView1.Appearance.BackColor = v_col_BackColor

            Me.ultraTimelineView1.WorkingHourAppearance.BackColor = v_col_Day_BackColor 'RADNO VRIJEME
            Me.ultraTimelineView1.WorkingHourAppearance.BorderColor = v_col_Day_BorderColor

            Me.ultraTimelineView1.NonWorkingHourAppearance.BackColor = v_col_DayNonWork_BackColor
            Me.ultraTimelineView1.NonWorkingHourAppearance.BorderColor = v_col_DayNonWork_BorderColor

            Me.ultraTimelineView1.SelectedDateTimeRangeAppearance.BackColor = v_col_DaySel_BackColor

            Me.ultraTimelineView1.OwnerHeaderAppearance.BackColor = v_col_Header_BackColor
            Me.ultraTimelineView1.OwnerHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            Me.ultraTimelineView1.OwnerHeaderAppearance.ForeColor = v_col_Header_ForeColor
            ' Owner headers use a horizontal gradient, while the active owner header and the
            ' look's headers use a vertical gradient.
            Me.ultraTimelineView1.OwnerHeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
            '***********************************************************
            'BOJE U MONTLY VIEJU TAKOĐER
            Me.UltraCalendarLook1.DayAppearance.BackColor = v_col_Day_BackColor
            Me.UltraCalendarLook1.DayAppearance.BorderColor = v_col_Day_BorderColor
            Me.UltraCalendarLook1.DayAppearance.ForeColor = v_col_Day_ForeColor

            Me.UltraCalendarLook1.DayHeaderAppearance.BackColor = v_col_Header_BackColor
            Me.UltraCalendarLook1.DayHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            Me.UltraCalendarLook1.DayHeaderAppearance.ForeColor = v_col_Header_ForeColor
            Me.UltraCalendarLook1.DayHeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

            Me.UltraCalendarLook1.DayOfWeekHeaderAppearance.BackColor = v_col_Header_BackColor
            Me.UltraCalendarLook1.DayOfWeekHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            Me.UltraCalendarLook1.DayOfWeekHeaderAppearance.ForeColor = v_col_Header_ForeColor
            Me.UltraCalendarLook1.DayOfWeekHeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

            Me.UltraCalendarLook1.MonthHeaderAppearance.BackColor = v_col_Header_BackColor
            Me.UltraCalendarLook1.MonthHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            Me.UltraCalendarLook1.MonthHeaderAppearance.ForeColor = v_col_Header_ForeColor
            Me.UltraCalendarLook1.MonthHeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            Me.UltraCalendarLook1.MonthHeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            Me.UltraCalendarLook1.SelectedDayAppearance.BackColor = v_col_DaySel_BackColor
            Me.UltraCalendarLook1.SelectedDayAppearance.BackColor2 = v_col_DaySel_BackColor2
            Me.UltraCalendarLook1.SelectedDayAppearance.ForeColor = v_col_DaySel_ForeColor
            Me.UltraCalendarLook1.SelectedDayAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

            Me.UltraCalendarLook1.TodayAppearance.BackColor = v_col_DayToday_BackColor
            Me.UltraCalendarLook1.TodayAppearance.ForeColor = v_col_DayToday_ForeColor

            Me.UltraCalendarLook1.TodayHeaderAppearance.BackColor = v_col_HeaderToday_BackColor
            Me.UltraCalendarLook1.TodayHeaderAppearance.BackColor2 = v_col_HeaderToday_BackColor2
            Me.UltraCalendarLook1.TodayHeaderAppearance.ForeColor = v_col_HeaderToday_ForeColor
            Me.UltraCalendarLook1.TodayHeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

            Me.UltraCalendarLook1.TrailingDayAppearance.BackColor = v_col_DayTrailing_BackColor

            Me.UltraCalendarLook1.WeekHeaderAppearance.BackColor = v_col_Header_BackColor
            Me.UltraCalendarLook1.WeekHeaderAppearance.ForeColor = v_col_Header_ForeColor

            '*****************************
            Me.UltraCalendarLook1.ScrollBarLook.Appearance.BackColor = mod_Global.Var_Color_TitleBackground

            ' Appointments are drawn without a gradient whether selected or not, and show a hand
            ' cursor on hover.
            Me.UltraCalendarLook1.AppointmentAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            Me.UltraCalendarLook1.AppointmentAppearance.Cursor = System.Windows.Forms.Cursors.Hand
            Me.UltraCalendarLook1.SelectedAppointmentAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub LoadStaticStrings()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses Sunday as the first day, so Weekday returns 1 for Sunday through 7 for Saturday,
    ''' matching the vb day constants; for example, a Saturday gives 7 and so False. This ignores
    ''' the IsWorkDay flags, so Sunday is False here even though LoadLocalSettings marks it as a
    ''' work day.
    ''' </summary>
    Function IsWeekday(ByVal SomeDate As DateTime) As Boolean
        'gives me FALSE if WEEKEND and TRUE if WEEKDAY
        Select Case Weekday(SomeDate, FirstDayOfWeek.Sunday)
            Case vbSunday
                Return False
            Case vbMonday
                Return True
            Case vbTuesday
                Return True
            Case vbWednesday
                Return True
            Case vbThursday
                Return True
            Case vbFriday
                Return True
            Case vbSaturday
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' MonthNr is 1-based: 1 reads index 0, January in hr-HR. MonthNames has 13 entries, so 13
    ''' returns the culture's empty thirteenth name, and values below 1 or above 13 throw an
    ''' IndexOutOfRangeException to the caller. Passing False ignores user overrides of the culture
    ''' data.
    ''' </summary>
    Function GetMonthName_CROATIAN(ByVal MonthNr As Integer) As String
        Dim functionReturnValue As String = ""
        Dim ci As CultureInfo = New CultureInfo("hr-HR", False)
        Dim dateFormatProvider As DateTimeFormatInfo = ci.DateTimeFormat
        Dim v_Array As String() = dateFormatProvider.MonthNames
        functionReturnValue = v_Array(MonthNr - 1).ToString
        Return functionReturnValue
    End Function

    ''' <summary>
    ''' DayNr is 0-based in the DayOfWeek order, so 0 is Sunday and 6 is Saturday. Values outside 0
    ''' to 6 throw to the caller.
    ''' </summary>
    Function GetDayNameShort_CROATIAN(ByVal DayNr As Integer) As String
        Dim functionReturnValue As String = ""
        Dim ci As CultureInfo = New CultureInfo("hr-HR", False)
        Dim dateFormatProvider As DateTimeFormatInfo = ci.DateTimeFormat
        Dim v_Array As String() = dateFormatProvider.ShortestDayNames
        functionReturnValue = v_Array(DayNr).ToString
        Return functionReturnValue
    End Function

    ''' <summary>
    ''' Uses the same 0-based Sunday-first index as the short name helper, but returns the full day
    ''' name.
    ''' </summary>
    Function GetDayNameLong_CROATIAN(ByVal DayNr As Integer) As String
        Dim functionReturnValue As String = ""
        Dim ci As CultureInfo = New CultureInfo("hr-HR", False)
        Dim dateFormatProvider As DateTimeFormatInfo = ci.DateTimeFormat
        Dim v_Array As String() = dateFormatProvider.DayNames
        functionReturnValue = v_Array(DayNr).ToString
        Return functionReturnValue
    End Function

    Sub ClearControls()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces m_OWNERS with a new empty table, discarding any previous rows. Owner rows added
    ''' later must fit these four columns.
    ''' </summary>
    Sub Create_OWNER_DataTable()
        Me.m_OWNERS = New DataTable
        Me.m_OWNERS.Columns.Add("ID", GetType(Integer))
        Me.m_OWNERS.Columns.Add("TIP", GetType(Integer))
        Me.m_OWNERS.Columns.Add("NAZIV", GetType(String))
        Me.m_OWNERS.Columns.Add("IS_VISIBLE", GetType(Boolean))
    End Sub

    ''' <summary>
    ''' Expects bwAutoRefresh to already hold a worker; if it is Nothing, reading IsBusy throws and
    ''' the exception is reported instead of starting.
    ''' </summary>
    Sub StartAutoRefreshThread()
        Try

                ' Setting the field to Nothing does not cancel a running worker. The old worker
                ' finishes on its own, and the new one below is started independently.
                If Me.bwAutoRefresh.IsBusy Then
                    bwAutoRefresh = Nothing
                End If

                Me.bwAutoRefresh = New System.ComponentModel.BackgroundWorker()

                Me.bwAutoRefresh.WorkerReportsProgress = True 'Enable progress report for background worker.

                Me.bwAutoRefresh.RunWorkerAsync() 'Start background worker.


        Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
    End Sub

    Public Sub StartAutoRefreshTimer()
        Try
            ' The setting is in minutes and is converted to milliseconds: 5 minutes gives 300000.
            ' The empty Catch hides any failure, for example an interval the timer rejects, and
            ' leaves the timer as it was.
            Me.Timer1.Interval = (mod_Global.G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN * 60000)
            Me.Timer1.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try


            ' The company detail opens only for a positive company ID; zero or negative IDs make
            ' the click do nothing.
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(Me.m_Filter.CompanyID)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblContact_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim vTemp_CONTACT_ID As Guid = Me.m_Filter.ContactID
            ' Guid.Empty means no contact is set in the filter, and the click then does nothing.
            If vTemp_CONTACT_ID.Equals(Guid.Empty) = False Then
                ShowContactDetail(CType(Me.m_Filter.ContactID, System.Guid), 2, False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


#Region " CONTROL EVENTS "


#End Region


End Class

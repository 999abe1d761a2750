' Configures the reservation calendar form's schedule controls and offers small helpers around
' them. LoadLocalSettings reads the user's values from G_Postavke_LOCAL to choose owner grouping,
' header text orientation, the active view, the day-view slot size and per-day working hours, and
' loads appointments through SetBindingsOwner and LoadAppointments.
' Set_AllCalendarObjects_PROPERTIES and Set_AllCalendarObjects_COLORS apply fixed behavior, header
' formats and the v_col_* colors. Further members return Croatian month and day names, rebuild the
' m_OWNERS table, start the auto-refresh timer and worker, and open company or contact details
' from m_Filter. Most members wrap their work in Try, so an exception ends only that member, and
' most of those show it with MessageBox.
Imports DRATATO
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports System.Windows.Forms
Imports System.Globalization
Imports Infragistics.Shared

Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

#Region "Deklaracije"

#End Region

#Region "Subs"
    ''' <summary>
    ''' Applies the local settings to all views. A failure stops the remaining steps and is shown in
    ''' a message box, and the settings after that point keep their previous values.
    ''' </summary>
    Sub LoadLocalSettings()


        Try
            ' One flag switches all four views together. Month and week get Separate or Merged
            ' owner display, while the day and timeline views take numeric enum values that are
            ' swapped between the branches: 2 and 0 when grouping, 0 and 2 otherwise.
            If G_Postavke_LOCAL.REZ_GROUP_RESOURCE = True Then
                UltraMonthViewSingle1.OwnerDisplayStyle = OwnerDisplayStyle.Separate
                UltraWeekView1.OwnerDisplayStyle = OwnerDisplayStyle.Separate
                UltraDayView1.GroupingStyle = CType(2, DayViewGroupingStyle)
                ultraTimelineView1.OwnerGroupingStyle = CType(0, TimelineViewOwnerGroupingStyle)
            Else
                UltraMonthViewSingle1.OwnerDisplayStyle = OwnerDisplayStyle.Merged
                UltraWeekView1.OwnerDisplayStyle = OwnerDisplayStyle.Merged
                UltraDayView1.GroupingStyle = CType(0, DayViewGroupingStyle)
                ultraTimelineView1.OwnerGroupingStyle = CType(2, TimelineViewOwnerGroupingStyle)
            End If

            ' SetBindingsOwner runs before LoadAppointments on every call. Loading happens only
            ' when m_Reservations exists and has at least one row, so a Nothing or empty table
            ' leaves LoadAppointments uncalled.
            SetBindingsOwner()

            If Not m_Reservations Is Nothing Then
                If m_Reservations.Rows.Count > 0 Then
                    LoadAppointments()
                End If
            End If

            ' Zero gives the owner header text TextOrientationInfo(0, 0), and any other value
            ' gives (0, 1). Set_AllCalendarObjects_PROPERTIES applies the same rule, so the two
            ' methods agree whichever runs last.
            If G_Postavke_LOCAL.REZ_INDEX_ORIJENTATION = 0 Then
                ultraTimelineView1.OwnerHeaderTextOrientation = New TextOrientationInfo(0, 0)
            Else
                ultraTimelineView1.OwnerHeaderTextOrientation = New TextOrientationInfo(0, 1)
            End If

            ultraTimelineView1.CalendarInfo.Owners.UnassignedOwner.Visible = G_Postavke_LOCAL.REZ_UNSSIGNED_OWNER_VISIBLE

            ' Values 0 to 3 pick Day, Week, Month or TIME_LINE; any other value leaves
            ' Me.ViewStyle as it was.
            If G_Postavke_LOCAL.REZ_INDEX_VIEW = 0 Then
                Me.ViewStyle = ViewStyleEnum.Day

            ElseIf G_Postavke_LOCAL.REZ_INDEX_VIEW = 1 Then
                Me.ViewStyle = ViewStyleEnum.Week

            ElseIf G_Postavke_LOCAL.REZ_INDEX_VIEW = 2 Then
                Me.ViewStyle = ViewStyleEnum.Month

            ElseIf G_Postavke_LOCAL.REZ_INDEX_VIEW = 3 Then
                Me.ViewStyle = ViewStyleEnum.TIME_LINE

            End If


            UltraCalendarInfo1.TaskWorkingHourMode = CType(0, TaskWorkingHourMode)



            'timeslot interval (povecanjem se u isto prirodo se povecava i celija)
            If G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 0 Then
                'u minutama
                UltraDayView1.TimeSlotInterval = TimeSlotInterval.FiveMinutes
            ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 1 Then
                ' Setting codes 0 to 4 map to 5, 10, 15, 30 and 60 minutes, and a code outside
                ' that range keeps the day view's current interval.
                UltraDayView1.TimeSlotInterval = TimeSlotInterval.TenMinutes
            ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 2 Then
                UltraDayView1.TimeSlotInterval = TimeSlotInterval.FifteenMinutes
            ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 3 Then
                UltraDayView1.TimeSlotInterval = TimeSlotInterval.ThirtyMinutes
            ElseIf G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = 4 Then
                'u satima
                UltraDayView1.TimeSlotInterval = TimeSlotInterval.SixtyMinutes
            End If

            ' These two limits are fixed and ignore the settings. With a 30-minute interval, 12
            ' visible slots cover at least 12 × 30 = 360 minutes, six hours of the day.
            UltraDayView1.MinimumVisibleTimeSlots = 12
            UltraDayView1.MinimumColumnWidth = 150

            UltraDayView1.HideTimeSlotDescriptorArea = False


            ' Both hours at 0 are read as unset and give an 8:00 to 20:00 day. If only one is 0,
            ' the settings are used as they are, so START 0 with STOP 16 gives 0:00 to 16:00. Each
            ' time is built as today's date plus the hours, and all seven days get the same pair.
            If G_Postavke_LOCAL.REZ_DAYLY_HOUR_START = 0 And G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP = 0 Then
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayEndTime = System.DateTime.Today.AddHours(20)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayStartTime = System.DateTime.Today.AddHours(8)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayEndTime = System.DateTime.Today.AddHours(20)
            Else

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)

                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayStartTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).WorkDayEndTime = System.DateTime.Today.AddHours(G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP)
            End If
            ' After the hours are set, Saturday and Sunday are marked as work days; the work-day
            ' state of Monday to Friday is not touched here.
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Sunday).IsWorkDay = True
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Saturday).IsWorkDay = True
        Catch ex As Exception
            ' The caption comes from SetControlStatic with a default text and a key, the same
            ' pattern as the other message boxes in this file; only ex.Message is shown as the
            ' body.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    ''' <summary>
    ''' Applies fixed timeline, month, day and week behavior plus header text formats. Unlike
    ''' LoadLocalSettings it reads only the orientation setting from G_Postavke_LOCAL, and a failure
    ''' skips every later assignment in the method.
    ''' </summary>
    Private Sub Set_AllCalendarObjects_PROPERTIES()
        Try

            If G_Postavke_LOCAL.REZ_INDEX_ORIJENTATION = 0 Then
                ultraTimelineView1.OwnerHeaderTextOrientation = New TextOrientationInfo(0, 0)
            Else
                ultraTimelineView1.OwnerHeaderTextOrientation = New TextOrientationInfo(0, 1)
            End If

            ultraTimelineView1.AllowAppointmentResize = False
            ultraTimelineView1.AppointmentDisplaySettings.DisplaySubject = Infragistics.Win.DefaultableBoolean.True
            ultraTimelineView1.AppointmentDisplaySettings.DisplayLocation = Infragistics.Win.DefaultableBoolean.True
            ultraTimelineView1.AppointmentDragMode = CType(3, Infragistics.Win.UltraWinSchedule.TimelineViewAppointmentDragMode)
            ultraTimelineView1.OwnerHeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraCalendarInfo1.Owners.UnassignedOwner.Visible = True
            UltraMonthViewSingle1.WeekendDisplayStyle = CType(1, Infragistics.Win.UltraWinSchedule.WeekendDisplayStyleEnum)
            UltraDayView1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.False
            ' The owner count is derived from the view's height at the moment this runs. For
            ' example, 650 pixels gives Floor((650 - 90) / 70) = 8 rows, and any height below 160
            ' pixels gives a value under 1.
            ultraTimelineView1.MaximumOwnersInView = Math.Floor((ultraTimelineView1.Height - 90) / 70)
            ultraTimelineView1.ActivityHeight = 62
            ultraTimelineView1.AppointmentToolTipVisibility = CType(3, Infragistics.Win.UltraWinSchedule.TimelineViewActivityToolTipVisibility)
            ultraTimelineView1.ColumnSizing = CType(3, Infragistics.Win.UltraWinSchedule.TimelineViewColumnSizing)
            ultraTimelineView1.ColumnAutoSizing = CType(2, Infragistics.Win.UltraWinSchedule.TimelineViewColumnAutoSizing)
            ultraTimelineView1.OwnerSizing = CType(1, Infragistics.Win.UltraWinSchedule.TimelineViewOwnerSizing)

            ultraTimelineView1.MinimumRowResizeHeight = 20
            UltraCalendarInfo1.MaxAlternateSelectedDays = 1
            UltraCalendarInfo1.MaxSelectedDays = 500
            ultraTimelineView1.AutoAppointmentCreate = False
            ultraTimelineView1.AutoAppointmentDialog = False
            ultraTimelineView1.OwnerHeadersVisible = Infragistics.Win.DefaultableBoolean.True
            ultraTimelineView1.AlignActivityWithPrimaryInterval = Infragistics.Win.DefaultableBoolean.False
            ultraTimelineView1.AppointmentVisibility = CType(3, Infragistics.Win.UltraWinSchedule.TimelineViewAppointmentVisibility)


            'Set efficient view of the cell
            ultraTimelineView1.AppointmentToolTipVisibility = CType(3, Infragistics.Win.UltraWinSchedule.TimelineViewActivityToolTipVisibility)
            ultraTimelineView1.AppointmentDisplaySettings.BarColorIndicatorVisibility = CType(0, Infragistics.Win.UltraWinSchedule.TimelineViewBarColorIndicatorVisibility)
            ultraTimelineView1.AppointmentDisplaySettings.DisplaySubject = Infragistics.Win.DefaultableBoolean.True
            ' DisplayLocation was set to True above; this later False is the value that remains,
            ' while DisplaySubject stays True.
            ultraTimelineView1.AppointmentDisplaySettings.DisplayLocation = Infragistics.Win.DefaultableBoolean.False
            ultraTimelineView1.HolidayVisibility = CType(2, Infragistics.Win.UltraWinSchedule.TimelineViewHolidayVisibility)
            ultraTimelineView1.HolidayToolTipVisibility = CType(3, Infragistics.Win.UltraWinSchedule.TimelineViewActivityToolTipVisibility)

            Dim dateFormat As System.Globalization.DateTimeFormatInfo = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            ' The three additional intervals take the current culture's year-month and month-day
            ' patterns plus "ddd", and the primary interval shows the two-digit day.
            ' AdditionalIntervals must already hold at least three entries; otherwise the indexing
            ' throws and the rest of the method is skipped.
            ultraTimelineView1.AdditionalIntervals(0).HeaderTextFormat = dateFormat.YearMonthPattern
            ultraTimelineView1.AdditionalIntervals(1).HeaderTextFormat = dateFormat.MonthDayPattern
            ultraTimelineView1.AdditionalIntervals(2).HeaderTextFormat = "ddd"
            ultraTimelineView1.PrimaryInterval.HeaderTextFormat = "dd"

            UltraWeekView1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.False
            UltraMonthViewSingle1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.False
            UltraMonthViewMulti1.WeekNumbersVisible = True

            ' The tooltip text is replaced by its resource key through the library's
            ' Resources.Customizer rather than on one control, so it applies wherever the library
            ' shows that string.
            Dim strings As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinSchedule.Resources.Customizer
            strings.SetCustomizedString("MoreActivityIndicator_ToolTip_Text", "Kliknite za prikaz svih rezervacija odabranog nadnevka.")


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Set_AllCalendarObjects_COLORS()
        Try


            ' The timeline view is colored through its own appearance objects, while the look in
            ' UltraCalendarLook1 is set below. Every color is read from the v_col_* fields, so
            ' their values at call time decide the result.
            ultraTimelineView1.ActiveOwnerHeaderAppearance.BackColor = v_col_HeaderActive_BackColor
            ultraTimelineView1.ActiveOwnerHeaderAppearance.BackColor2 = v_col_HeaderActive_BackColor2
            ultraTimelineView1.ActiveOwnerHeaderAppearance.ForeColor = v_col_HeaderActive_ForeColor
            ultraTimelineView1.ActiveOwnerHeaderAppearance.BackGradientStyle = GradientStyle.Vertical
            ultraTimelineView1.Appearance.BackColor = v_col_BackColor
            ultraTimelineView1.WorkingHourAppearance.BackColor = v_col_Day_BackColor
            ultraTimelineView1.WorkingHourAppearance.BorderColor = v_col_Day_BorderColor

            ultraTimelineView1.NonWorkingHourAppearance.BackColor = v_col_DayNonWork_BackColor
            ultraTimelineView1.NonWorkingHourAppearance.BorderColor = v_col_DayNonWork_BorderColor
            ultraTimelineView1.SelectedDateTimeRangeAppearance.BackColor = v_col_DaySel_BackColor
            ultraTimelineView1.OwnerHeaderAppearance.BackColor = v_col_Header_BackColor
            ultraTimelineView1.OwnerHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            ultraTimelineView1.OwnerHeaderAppearance.ForeColor = v_col_Header_ForeColor
            ultraTimelineView1.OwnerHeaderAppearance.BackGradientStyle = GradientStyle.Horizontal


            ' Day, day-of-week, month, selected-day and today headers use a vertical gradient from
            ' each BackColor and BackColor2 pair. Week headers get only a single BackColor, and
            ' appointments have their gradient switched off.
            UltraCalendarLook1.DayAppearance.BackColor = v_col_Day_BackColor
            UltraCalendarLook1.DayAppearance.BorderColor = v_col_Day_BorderColor
            UltraCalendarLook1.DayAppearance.ForeColor = v_col_Day_ForeColor
            UltraCalendarLook1.DayHeaderAppearance.BackColor = v_col_Header_BackColor
            UltraCalendarLook1.DayHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            UltraCalendarLook1.DayHeaderAppearance.ForeColor = v_col_Header_ForeColor
            UltraCalendarLook1.DayHeaderAppearance.BackGradientStyle = GradientStyle.Vertical
            UltraCalendarLook1.DayOfWeekHeaderAppearance.BackColor = v_col_Header_BackColor
            UltraCalendarLook1.DayOfWeekHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            UltraCalendarLook1.DayOfWeekHeaderAppearance.ForeColor = v_col_Header_ForeColor
            UltraCalendarLook1.DayOfWeekHeaderAppearance.BackGradientStyle = GradientStyle.Vertical
            UltraCalendarLook1.MonthHeaderAppearance.BackColor = v_col_Header_BackColor
            UltraCalendarLook1.MonthHeaderAppearance.BackColor2 = v_col_Header_BackColor2
            UltraCalendarLook1.MonthHeaderAppearance.ForeColor = v_col_Header_ForeColor
            UltraCalendarLook1.MonthHeaderAppearance.BackGradientStyle = GradientStyle.Vertical
            UltraCalendarLook1.MonthHeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            UltraCalendarLook1.SelectedDayAppearance.BackColor = v_col_DaySel_BackColor
            UltraCalendarLook1.SelectedDayAppearance.BackColor2 = v_col_DaySel_BackColor2
            UltraCalendarLook1.SelectedDayAppearance.ForeColor = v_col_DaySel_ForeColor
            UltraCalendarLook1.SelectedDayAppearance.BackGradientStyle = GradientStyle.Vertical
            UltraCalendarLook1.TodayAppearance.BackColor = v_col_DayToday_BackColor
            UltraCalendarLook1.TodayAppearance.ForeColor = v_col_DayToday_ForeColor
            UltraCalendarLook1.TodayHeaderAppearance.BackColor = v_col_HeaderToday_BackColor
            UltraCalendarLook1.TodayHeaderAppearance.BackColor2 = v_col_HeaderToday_BackColor2
            UltraCalendarLook1.TodayHeaderAppearance.ForeColor = v_col_HeaderToday_ForeColor
            UltraCalendarLook1.TodayHeaderAppearance.BackGradientStyle = GradientStyle.Vertical
            UltraCalendarLook1.TrailingDayAppearance.BackColor = v_col_DayTrailing_BackColor
            UltraCalendarLook1.WeekHeaderAppearance.BackColor = v_col_Header_BackColor
            UltraCalendarLook1.WeekHeaderAppearance.ForeColor = v_col_Header_ForeColor
            UltraCalendarLook1.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground
            UltraCalendarLook1.AppointmentAppearance.BackGradientStyle = GradientStyle.None
            UltraCalendarLook1.AppointmentAppearance.Cursor = Cursors.Hand
            UltraCalendarLook1.SelectedAppointmentAppearance.BackGradientStyle = GradientStyle.None

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Functions"
    Function IsWeekday(ByVal SomeDate As Date) As Boolean
        ' Weekday with FirstDayOfWeek.Sunday numbers days from 1 (Sunday) to 7 (Saturday), the
        ' same numbering as the vb day constants. As a result, Saturday and Sunday return False
        ' and Monday to Friday return True.
        Select Case Weekday(SomeDate, FirstDayOfWeek.Sunday)
            Case vbSunday : Return False
            Case vbMonday : Return True
            Case vbTuesday : Return True
            Case vbWednesday : Return True
            Case vbThursday : Return True
            Case vbFriday : Return True
            Case vbSaturday : Return False
            Case Else : Return True
        End Select
    End Function 'IsWeekday

    Public Function GetMonthName_CROATIAN(ByVal MonthNr As Integer) As String
        Dim vRez As String = ""

        Dim F As Boolean = False
        ' Passing False as the second argument makes the culture ignore the user's regional
        ' overrides, so the names come from the stock hr-HR data whatever the machine settings
        ' are. Each call builds a new CultureInfo.
        Dim vDateInfo As DateTimeFormatInfo = (New CultureInfo("hr-HR", F)).DateTimeFormat
        Dim Months As String() = vDateInfo.MonthNames
        ' MonthNr is 1-based: 1 reads index 0, the first month, and 12 reads index 11. A value of
        ' 0 or below throws IndexOutOfRangeException, which this function does not catch.
        vRez = Months(MonthNr - 1).ToString

        Return vRez
    End Function

    Public Function GetDayNameShort_CROATIAN(ByVal DayNr As Integer) As String
        Dim vDayName As String() = Nothing
        Dim vRez As String = ""

        Dim F As Boolean = False
        Dim vDateInfo As DateTimeFormatInfo = (New CultureInfo("hr-HR", F)).DateTimeFormat
        vDayName = vDateInfo.ShortestDayNames
        ' DayNr is 0-based in DayOfWeek order, so 0 gives Sunday's shortest name and 6 gives
        ' Saturday's. A value of 7 or more throws, uncaught; the array is ShortestDayNames, not
        ' AbbreviatedDayNames.
        vRez = vDayName(DayNr).ToString

        Return vRez
    End Function

    Public Function GetDayNameLong_CROATIAN(ByVal DayNr As Integer) As String
        Dim vDayName As String() = Nothing
        Dim vRez As String = ""

        Dim F As Boolean = False
        Dim vDateInfo As DateTimeFormatInfo = (New CultureInfo("hr-HR", F)).DateTimeFormat
        vDayName = vDateInfo.DayNames
        ' Uses the same 0-based index as GetDayNameShort_CROATIAN, so a DayOfWeek value cast to
        ' Integer, such as 1 for Monday, returns that day's full name. Values outside 0 to 6
        ' throw.
        vRez = vDayName(DayNr).ToString

        Return vRez
    End Function
#End Region

#Region "Clear Controls"
    Sub ClearControls()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Public Sub Create_OWNER_DataTable()
        ' Each call replaces m_OWNERS with a new empty table. Rows added before are dropped, and a
        ' reference still held to the old table no longer follows m_OWNERS.
        m_OWNERS = New DataTable
        m_OWNERS.Columns.Add("ID", GetType(Integer))
        m_OWNERS.Columns.Add("TIP", GetType(Integer))
        m_OWNERS.Columns.Add("NAZIV", GetType(String))
        m_OWNERS.Columns.Add("IS_VISIBLE", GetType(Boolean))
    End Sub

    'START AUTOREFRESH BACKROUND WORKER - BRIGA O LOADINGU U SVAKOM INTEVALU
    Public Sub StartAutoRefreshThread()
        Try

            ' The busy check reads the current worker, so bwAutoRefresh must already hold an
            ' instance. If it is Nothing, the check throws and SHOW_EXCEPTION_MESSAGE reports it
            ' without starting a worker. Busy or not, the field ends up holding a new worker.
            If Me.bwAutoRefresh.IsBusy Then
                bwAutoRefresh = Nothing
            End If

            bwAutoRefresh = New System.ComponentModel.BackgroundWorker
            ' Progress reporting is switched on before the worker starts, because
            ' BackgroundWorker.ReportProgress throws InvalidOperationException when
            ' WorkerReportsProgress is False.
            bwAutoRefresh.WorkerReportsProgress = True

            'PokrenuBackroundWorker
            Me.bwAutoRefresh.RunWorkerAsync(Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    'START AUTOREFRESH TIMER - LOADING AUTOREFRESH THREADA U SVAKOM INTERVALU
    Public Sub StartAutoRefreshTimer()
        Try
            'START TIMERA
            Timer1.Interval = G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN * 60000
            Timer1.Enabled = True

        Catch ex As Exception

        End Try
    End Sub
#Region "Events"

    '***************************************************************************
    'Click na labelu
    '***************************************************************************
    Private Sub lblCompany_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Only a positive CompanyID opens the detail; 0 or a negative value makes the click do
            ' nothing.
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblContact_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim x As Guid = m_Filter.ContactID
            ' An empty Guid is skipped, so ShowContactDetail opens only when m_Filter holds a
            ' non-empty ContactID.
            If Not x.Equals(Guid.Empty) Then
                ShowContactDetail(m_Filter.ContactID, 2, False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

End Class 'frm_REZERVACIJE

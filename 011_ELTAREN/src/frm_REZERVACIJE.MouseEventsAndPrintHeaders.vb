' Handles mouse and menu actions on the form's day, week, month and timeline schedule views by
' opening, adding or deleting appointments, and prints a reservation list covering the dtStart to
' dtEnd period. PrintDocument1_PrintPage drives the printing. On page 1 it sets up fonts, layout
' rectangles and the owner column width. On every page it then draws the month, day-name and
' day-number header rows, followed by one row per owner. Form fields carry state between calls:
' PageNumber and MainPrintCounter hold the page and the next owner index, Cur_Position_Y is the
' vertical cursor that each routine reads and the caller advances, and Cur_Font_Heigth is set by
' each header routine to the height of the row it just drew. G_Postavke_LOCAL.REZ_INDEX_GROUP
' picks the owners: 0 takes them from G_RESOURCES and 1 from G_AllUsers.
Imports DRATATO

Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all four views, so sender decides which control's hit test runs. A
    ''' double-click on an appointment opens it for editing, and a double-click on empty space
    ''' starts a new appointment. The outer Catch is empty, so errors from the week, month and
    ''' timeline branches are dropped without any message.
    ''' </summary>
    Private Sub UltraDayView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraWeekView1.MouseDoubleClick, UltraMonthViewSingle1.MouseDoubleClick, UltraDayView1.MouseDoubleClick, ultraTimelineView1.MouseDoubleClick
        Try

            Dim sectionAtPoint As Infragistics.Win.UltraWinSchedule.Appointment

            Dim pt As New Point(e.X, e.Y)

            If sender.Equals(UltraDayView1) Then
                ' Only the day view branch has its own Try, which hands the exception text to
                ' ErrorFileWrite.
                Try

                    sectionAtPoint = UltraDayView1.GetAppointmentFromPoint(pt)

                    If Not sectionAtPoint Is Nothing Then

                        Call EditAppointment(sectionAtPoint)

                    Else


                        Call AddApointment()

                    End If
                Catch ex As Exception

                    Call ErrorFileWrite(ex.ToString)

                End Try

            ElseIf sender.Equals(ultraTimelineView1) Then
                ' DateTimeFromPoint returns a nullable value, and it has no value when the point
                ' is not over the time area of the timeline.
                Dim abs = ultraTimelineView1.DateTimeFromPoint(pt)

                If abs.HasValue = False Then

                    ' When there is no time under the cursor, the owner detail opens only if an
                    ' owner is active and owners are resources (REZ_INDEX_GROUP = 0). With users
                    ' as owners, the double-click does nothing.
                    If Not ultraTimelineView1.ActiveOwner Is Nothing Then

                        If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                            Call ShowResourseDetail(ultraTimelineView1.ActiveOwner.Key)

                        End If


                    End If
                Else

                    sectionAtPoint = ultraTimelineView1.AppointmentFromPoint(pt)

                    If Not sectionAtPoint Is Nothing Then

                        Call EditAppointment(sectionAtPoint)

                    Else


                        Call AddApointment()

                    End If
                End If


            ElseIf sender.Equals(UltraWeekView1) Then
                sectionAtPoint = UltraWeekView1.GetAppointmentFromPoint(pt)

                If Not sectionAtPoint Is Nothing Then

                    Call EditAppointment(sectionAtPoint)

                Else


                    Call AddApointment()

                End If

            ElseIf sender.Equals(UltraMonthViewSingle1) Then


                sectionAtPoint = UltraMonthViewSingle1.GetAppointmentFromPoint(pt)

                If Not sectionAtPoint Is Nothing Then

                    Call EditAppointment(sectionAtPoint)

                Else


                    Call AddApointment()

                End If

            End If

        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' A right-click moves the calendar's active day and selection to the item under the cursor
    ''' before any context menu is shown, so the menu commands act on what was clicked.
    ''' </summary>
    Private Sub UltraDayView1_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraDayView1.MouseDown

        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                Dim clickedItem As Infragistics.Win.UltraWinSchedule.Day
                ' GetVisibleDayFromPoint gives Nothing when no visible day is under the point, and
                ' reading .Day then throws. The Catch treats that as a click outside the days and
                ' leaves.
                Try
                    clickedItem = UltraDayView1.GetVisibleDayFromPoint(e.X, e.Y).Day
                Catch ex As Exception

                    Exit Sub
                End Try
                If Not clickedItem Is Nothing Then

                    UltraCalendarInfo1.ActiveDay = clickedItem

                    ' The selection is cleared only when the clicked day is not already selected,
                    ' so right-clicking inside an existing multi-day selection keeps it.
                    If Not clickedItem.Selected Then

                        UltraCalendarInfo1.SelectedDateRanges.Clear()

                        clickedItem.Selected = True

                    End If
                End If


                ' click may have occurred in the inside of a cell, not directly on the appointment
                ' in which case, GetAppointmentFromPoint would return nothing.
                Dim apt As Infragistics.Win.UltraWinSchedule.Appointment = UltraDayView1.GetAppointmentFromPoint(e.X, e.Y)
                If Not apt Is Nothing Then
                    ' This follows the same rule as days: right-clicking an appointment that is
                    ' already selected keeps the current multi-appointment selection.
                    If Not apt.Selected Then

                        UltraCalendarInfo1.SelectedAppointments.Clear()

                        apt.Selected = True
                    End If
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub AddReservarionItem2_Click(sender As Object, e As EventArgs) Handles AddReservarion.Click
        Call AddApointment()


    End Sub
    Private Sub DeleteAppointmentMenu_Click(sender As Object, e As EventArgs) Handles DeleteAppointmentMenu.Click

        ' The delete button's handler is reused with Nothing for both arguments, so that handler
        ' must not read sender or e.
        Call btnDelete_Click(Nothing, Nothing)


    End Sub
    Private Sub EditAppointmentMenu_Click(sender As Object, e As EventArgs) Handles EditAppointmentMenu.Click
        'edit appointment
        Call EditAppointment()


    End Sub

    Private Sub ultraTimelineView1_SelectedDateTimeRangeChanging(sender As Object, e As Infragistics.Win.UltraWinSchedule.SelectedDateTimeRangeChangingEventArgs) Handles ultraTimelineView1.SelectedDateTimeRangeChanging

    End Sub

    'Ispis popisa Rezervacija 'Custom Code

    ' Width of the All Room names in the report

    ' Mjere candlice za kalendare




    Public Sub Set_ALL_CONFIG_PARAMS(e As Drawing.Printing.PrintPageEventArgs)

        ' Fills the shared print fonts, rectangles and string formats used by the drawing
        ' routines. It is called once, on the first page. Every rectangle is given Y = 0 and
        ' Height = 0, so only X and Width are fixed here and the row routines supply the vertical
        ' placement.
        Try

            '== Fontovi koji se odnose na područje HEADERA != Page_Header
            '== Oni bi se ovdje morali poštivati - previše detaljna razrada


            v_Font_Small = New Font("Tahoma", 8, FontStyle.Regular)
            v_Font_Normal = New Font("Tahoma", 9, FontStyle.Regular)
            v_Font_Bold_1 = New Font("Tahoma", 10, FontStyle.Bold)
            v_Font_Bold_2 = New Font("Tahoma", 11, FontStyle.Bold)

            ImageAlignIndex = 1
            ImageSize_Width = 100
            ImageSize_Heigth = 100

            ' Assigning the Double quotient to an Integer rounds it. For example, a width of 730
            ' gives colWidth 73.
            Dim colWidth As Integer = e.MarginBounds.Width / 10


            v_Rect_FullLine.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            v_Rect_FullLine.Y = 0
            v_Rect_FullLine.Width = e.MarginBounds.Width
            v_Rect_FullLine.Height = 0

            v_Rect_Left.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            v_Rect_Left.Y = 0
            v_Rect_Left.Width = CInt(e.MarginBounds.Width / 2)
            v_Rect_Left.Height = 0

            ' The right half begins where the left half ends, and its width works out to
            ' MarginBounds.Width minus the left width, so any rounding in the left half is
            ' absorbed here.
            v_Rect_Right.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_Left.Width
            v_Rect_Right.Y = 0
            v_Rect_Right.Width = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + e.MarginBounds.Width - v_Rect_Right.X
            v_Rect_Right.Height = 0


            v_Rect_3Col_1.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            v_Rect_3Col_1.Y = 0
            ' The three columns split the width 5:2:rest. With width 730 and colWidth 73, that
            ' gives 365, 146 and 730 - 365 - 146 = 219.
            v_Rect_3Col_1.Width = 5 * colWidth
            v_Rect_3Col_1.Height = 0

            v_Rect_3Col_2.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_3Col_1.Width
            v_Rect_3Col_2.Y = 0
            v_Rect_3Col_2.Width = 2 * colWidth
            v_Rect_3Col_2.Height = 0

            v_Rect_3Col_3.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_3Col_1.Width + v_Rect_3Col_2.Width
            v_Rect_3Col_3.Y = 0
            v_Rect_3Col_3.Width = e.MarginBounds.Width - v_Rect_3Col_1.Width - v_Rect_3Col_2.Width
            v_Rect_3Col_3.Height = 0

            ' Unlike the other rectangles, the image X leaves out MarginBounds.Left.
            v_Rect_Image.X = _LEFT_MARGIN_DRIVER_POS
            v_Rect_Image.Y = 0
            v_Rect_Image.Width = 100
            v_Rect_Image.Height = 100


            strFormat_CENTERED.Alignment = StringAlignment.Center
            strFormat_CENTERED.Trimming = StringTrimming.Character
            strFormat_LEFT.Trimming = StringTrimming.Character

            ' With right-to-left direction, text in this format lines up against the right edge of
            ' its rectangle.
            strFormat_RIGHT.FormatFlags = StringFormatFlags.DirectionRightToLeft
            strFormat_RIGHT.Trimming = StringTrimming.Character


            ' The rectangles above were already built from the e.MarginBounds passed in, so these
            ' margin values do not change the layout computed in this call.
            Me.PrintDocument1.DefaultPageSettings.Margins.Left = 40
            Me.PrintDocument1.DefaultPageSettings.Margins.Right = 40
            Me.PrintDocument1.DefaultPageSettings.Margins.Top = 40
            Me.PrintDocument1.DefaultPageSettings.Margins.Bottom = 40
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' PrintDocument raises this once per page until HasMorePages is False. PageNumber and
    ''' MainPrintCounter are only ever increased here, so both must be zero when a print run starts.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            PageNumber += 1

            If PageNumber = 1 Then

                Call Set_ALL_CONFIG_PARAMS(e)

                If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                    ' RoomStringWidth, the width of the owner name column, is measured once on
                    ' page 1 and reused on later pages. For any REZ_INDEX_GROUP other than 0 or 1
                    ' it is left unchanged.
                    RoomStringWidth = GetMaxOwnerWidth(e, G_RESOURCES)


                ElseIf G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then


                    RoomStringWidth = GetMaxOwnerWidth(e, G_AllUsers)


                End If


            End If

            ' Each page starts its vertical cursor at the top margin. Only page 1 gets the title,
            ' the owner count and the print date.
            Cur_Position_Y = e.MarginBounds.Top

            If PageNumber = 1 Then


                Print_Bold_2_Centered(e, "LISTA REZERVACIJA ZA PERIOD: " + Me.dtStart.Value.ToString("dd.MM.yyyy") + " - " + Me.dtEnd.Value.ToString("dd.MM.yyyy"))


                If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                    Print_Normal_Centered(e, "Broj resursa u listi: " & G_RESOURCES.Rows.Count)


                ElseIf G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then

                    Print_Normal_Centered(e, "Broj korisnika u listi: " & G_AllUsers.Rows.Count)


                End If

                Print_Normal(e, "Nadnevak ispisa: " + Now.ToString("dd.MM.yyyy"))


            End If


            ' Each header routine sets Cur_Font_Heigth to the height of the row it drew, so the
            ' cursor must be advanced right after each call and before the next row.
            Print_MONTH_HEADER(e, RoomStringWidth, dtStart.Value, dtEnd.Value)
            Cur_Position_Y += Cur_Font_Heigth
            Print_DAY_HEADER_DAY_NAME(e, RoomStringWidth, dtStart.Value, dtEnd.Value)
            Cur_Position_Y += Cur_Font_Heigth
            Print_DAY_HEADER(e, RoomStringWidth, dtStart.Value, dtEnd.Value)
            Cur_Position_Y += Cur_Font_Heigth
            Cur_Position_Y += 4

            ' For a REZ_INDEX_GROUP other than 0 or 1, OwnersCount stays 0, no rows print and the
            ' page ends with HasMorePages False.
            Dim OwnersCount As Integer
            If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                OwnersCount = G_RESOURCES.Rows.Count

            ElseIf G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then

                OwnersCount = G_AllUsers.Rows.Count

            End If

            Dim i As Integer
            Dim curOWNER_ID As Integer
            Dim curOWNER_NAME As String
            Dim DV As DataView

            ' The loop resumes at MainPrintCounter, and the counter is raised before the row is
            ' drawn. After Exit Sub, the next page therefore starts with the owner after the last
            ' one printed.
            For i = MainPrintCounter To OwnersCount - 1

                MainPrintCounter += 1

                curOWNER_NAME = ""

                DV = Nothing

                If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                    curOWNER_ID = G_RESOURCES.Rows(i)("RES_ID")
                    curOWNER_NAME = G_RESOURCES.Rows(i)("RES_NAZIV")

                ElseIf G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then

                    curOWNER_ID = G_AllUsers.Rows(i)("USR_ID")
                    curOWNER_NAME = G_AllUsers.Rows(i)("Korisnik")


                End If

                If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then

                    ' The filter compares the owner column with an integer ID, so each owner's row
                    ' gets only its own reservations. Resources match on RR_RES_ID and users on
                    ' RR_KOR_ID_DODJELJEN.
                    DV = New DataView(m_Reservations)
                    DV.RowFilter = "RR_RES_ID =" + curOWNER_ID.ToString

                ElseIf G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then

                    DV = New DataView(m_Reservations)
                    DV.RowFilter = "RR_KOR_ID_DODJELJEN =" + curOWNER_ID.ToString

                End If

                Print_OWNER_DAY_ROW(e, curOWNER_NAME, RoomStringWidth, DV, dtStart.Value, dtEnd.Value)

                Cur_Position_Y += Cur_Font_Heigth
                Cur_Position_Y += 4

                ' The check runs after a row is drawn, so the row that crosses the bottom margin
                ' still prints on this page before a new page is requested.
                If Cur_Position_Y > e.MarginBounds.Top + e.MarginBounds.Height Then

                    e.HasMorePages = True
                    Cur_Position_Y = e.MarginBounds.Top
                    Exit Sub

                End If

            Next i

            e.HasMorePages = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 3", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Draws one header cell per calendar month in the period. Each cell is as wide as that month's
    ''' day count times DayWidth, so the cells line up with the day columns drawn below them.
    ''' </summary>
    Public Sub Print_MONTH_HEADER(e As Drawing.Printing.PrintPageEventArgs, OwnerWidth As Integer, DateStart As Date, DateEnd As Date)

        Try

            Dim dtStart As Date
            Dim dtEnd As Date

            dtStart = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            ' Because dtEnd is 23:59:59 of the last day, d.Days is the whole-day difference, and
            ' adding 1 counts both end days. For example, 1 to 3 May gives 2 days 23:59:59, so
            ' DaysCount is 3.
            dtEnd = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)


            Dim d As TimeSpan = dtEnd.Subtract(dtStart)

            Dim DaysCount As Integer = d.Days + 1

            ' For example, a 700 wide line with a 150 owner column and 31 days gives 550 / 31 =
            ' 17.7, floored to 17. Leftover pixels stay unused at the right edge.
            Dim DayWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysCount)

            Dim i As Integer
            Dim dtCount As Date

            Dim CurMonth As Integer
            Dim CurYear As Integer

            Dim MonthString As String

            Dim MonthDaysCounter As Integer
            MonthDaysCounter = 0
            MonthString = ""


            Dim NEW_RECT As RectangleF
            Dim myNewRectangle As cls_my_rectangle

            Dim MyPath As Drawing2D.LinearGradientBrush

            NEW_RECT = New RectangleF()

            ' Visina Slova u ovom Redu
            Cur_Font_Heigth = e.Graphics.MeasureString("00", v_Font_Normal).Height

            NEW_RECT.Y = Cur_Position_Y
            NEW_RECT.Height = Cur_Font_Heigth
            NEW_RECT.X = v_Rect_FullLine.X + OwnerWidth


            For i = 0 To DaysCount - 1

                dtCount = dtStart.AddDays(i)

                ' CurMonth starts at 0, which no month can equal, so the first day only starts the
                ' first segment.
                If CurMonth = 0 Then

                    CurMonth = dtCount.Month
                    MonthString = GetMonthName_CROATIAN(CurMonth)
                    CurYear = dtCount.Year
                    MonthDaysCounter += 1


                ElseIf CurMonth <> dtCount.Month Then
                    '== Kraj mjeseca - ispisati

                    NEW_RECT.Width = MonthDaysCounter * DayWidth

                    myNewRectangle = New cls_my_rectangle(NEW_RECT)

                    MyPath = New Drawing2D.LinearGradientBrush(NEW_RECT, Color_Header_BackColor1, Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.DrawRectangle(Color_Header_Pen, myNewRectangle.DrawRec)
                    e.Graphics.FillRectangle(MyPath, myNewRectangle.DrawRec)
                    e.Graphics.DrawString(MonthString & ", " & CurYear, v_Font_Normal, Color_Header_brush, myNewRectangle.DrawRec, strFormat_CENTERED)


                    ' The day that triggered the change is counted here as the first day of the
                    ' new segment.
                    MonthDaysCounter = 1
                    NEW_RECT.X = NEW_RECT.X + NEW_RECT.Width

                    CurMonth = dtCount.Month
                    MonthString = GetMonthName_CROATIAN(CurMonth)
                    CurYear = dtCount.Year

                Else
                    MonthDaysCounter += 1


                End If

            Next i

            ' The last month never sees a month change inside the loop, so it is drawn here.
            If MonthDaysCounter > 0 Then

                NEW_RECT.Width = MonthDaysCounter * DayWidth

                myNewRectangle = New cls_my_rectangle(NEW_RECT)

                MyPath = New Drawing2D.LinearGradientBrush(NEW_RECT, Color_Header_BackColor1, Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.DrawRectangle(Color_Header_Pen, myNewRectangle.DrawRec)
                e.Graphics.FillRectangle(MyPath, myNewRectangle.DrawRec)
                e.Graphics.DrawString(MonthString & ", " & CurYear, v_Font_Normal, Color_Header_brush, myNewRectangle.DrawRec, strFormat_CENTERED)


            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Draws one cell per day holding the short Croatian weekday name. Days for which IsWeekday is
    ''' False get the non-work gradient colours.
    ''' </summary>
    Public Sub Print_DAY_HEADER_DAY_NAME(e As Drawing.Printing.PrintPageEventArgs, OwnerWidth As Integer, DateStart As Date, DateEnd As Date)
        Try

            Dim dtStart As Date
            Dim dtEnd As Date

            dtStart = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            dtEnd = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)


            Dim d As TimeSpan = dtEnd.Subtract(dtStart)

            Dim DaysCount As Integer = d.Days + 1

            Dim DayWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysCount)

            Dim MonthDaysCounter As Integer
            MonthDaysCounter = 0

            Dim NEW_RECT As RectangleF
            Dim DrawRec As cls_my_rectangle

            Dim MyPath As Drawing2D.LinearGradientBrush

            NEW_RECT = New RectangleF()

            NEW_RECT.X = v_Rect_FullLine.X + OwnerWidth
            NEW_RECT.Y = Cur_Position_Y
            NEW_RECT.Width = DayWidth


            Dim i As Integer
            Dim dtCount As Date

            Dim CurDay As Integer
            Dim CurMonth As Integer
            Dim CurYear As Integer
            Dim CurDayString As String
            Dim CurDayNameShort As String

            Dim ThisFontUsed As Font
            dtCount = dtStart

            ThisFontUsed = v_Font_Normal

            Dim curDWN As Integer = e.Graphics.MeasureString("00", ThisFontUsed).Width
            Dim curDHN As Integer = e.Graphics.MeasureString("00", ThisFontUsed).Height

            ' The font shrinks by one point until "00" fits inside DayWidth. For example, with
            ' DayWidth 17, 9pt is tried first, then 8pt and so on. If the size reaches zero, the
            ' Font constructor throws and the Catch shows the message.
            While curDWN >= DayWidth

                Dim PrevFont As Font = ThisFontUsed
                ThisFontUsed = New Font(ThisFontUsed.Name, ThisFontUsed.Size - 1, FontStyle.Regular)
                ' Intermediate fonts created by the loop are disposed, but the shared
                ' v_Font_Normal is not.
                If PrevFont IsNot v_Font_Normal Then PrevFont.Dispose()

                curDWN = e.Graphics.MeasureString("00", ThisFontUsed).Width
                curDHN = e.Graphics.MeasureString("00", ThisFontUsed).Height

            End While


            ' Visina Slova u ovom Redu
            Cur_Font_Heigth = curDHN

            NEW_RECT.Height = curDHN

            For i = 0 To DaysCount - 1

                dtCount = dtStart.AddDays(i)

                CurDay = dtCount.Day
                CurMonth = dtCount.Month
                CurYear = dtCount.Year
                CurDayString = dtCount.DayOfWeek.ToString
                CurDayNameShort = GetDayNameShort_CROATIAN(dtCount.DayOfWeek)

                If IsWeekday(dtCount) Then

                    MyPath = New Drawing2D.LinearGradientBrush(NEW_RECT, Color_Header_BackColor1, Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                Else

                    MyPath = New Drawing2D.LinearGradientBrush(NEW_RECT, Color_Header_NonWork_BackColor1, Color_Header_NonWork_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                End If

                DrawRec = New cls_my_rectangle(NEW_RECT)

                e.Graphics.DrawRectangle(Color_Header_Pen, DrawRec.DrawRec)
                e.Graphics.FillRectangle(MyPath, DrawRec.DrawRec)
                MyPath.Dispose()

                e.Graphics.DrawString(CurDayNameShort, ThisFontUsed, Color_Header_brush, DrawRec.DrawRec, strFormat_CENTERED)


                ' PRELAZAK NA SLJEDEĆI DAN
                NEW_RECT.X = NEW_RECT.X + DayWidth


            Next i

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub


    ''' <summary>
    ''' Draws one cell per day holding the day of the month. It uses the same width calculation and
    ''' font shrinking as the day-name row, so the two rows line up column for column.
    ''' </summary>
    Public Sub Print_DAY_HEADER(e As Drawing.Printing.PrintPageEventArgs, OwnerWidth As Integer, DateStart As Date, DateEnd As Date)

        Try

            Dim dtStart As Date
            Dim dtEnd As Date

            dtStart = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            dtEnd = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)


            Dim d As TimeSpan = dtEnd.Subtract(dtStart)

            Dim DaysCount As Integer = d.Days + 1

            Dim DayWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysCount)

            Dim MonthDaysCounter As Integer
            MonthDaysCounter = 0

            Dim NEW_RECT As RectangleF
            Dim DrawRec As cls_my_rectangle

            Dim MyPath As Drawing2D.LinearGradientBrush

            NEW_RECT = New RectangleF()

            NEW_RECT.X = v_Rect_FullLine.X + OwnerWidth
            NEW_RECT.Y = Cur_Position_Y
            NEW_RECT.Width = DayWidth


            Dim i As Integer
            Dim dtCount As Date

            Dim CurDay As Integer
            Dim CurDayString As String
            Dim CurMonth As Integer
            Dim CurYear As Integer

            Dim ThisFontUsed As Font
            dtCount = dtStart

            ThisFontUsed = v_Font_Normal
            Dim curDWN As Integer = e.Graphics.MeasureString("00", ThisFontUsed).Width
            Dim curDHN As Integer = e.Graphics.MeasureString("00", ThisFontUsed).Height

            While curDWN >= DayWidth

                ThisFontUsed = New Font(ThisFontUsed.Name, ThisFontUsed.Size - 1, FontStyle.Regular)

                curDWN = e.Graphics.MeasureString("00", ThisFontUsed).Width
                curDHN = e.Graphics.MeasureString("00", ThisFontUsed).Height

            End While


            Cur_Font_Heigth = curDHN

            NEW_RECT.Height = curDHN


            ' The fitted font is stored in a form field, so it stays available after this call
            ' returns.
            Cur_Font_ForDayItem = ThisFontUsed


            For i = 0 To DaysCount - 1

                dtCount = dtStart.AddDays(i)

                CurDay = dtCount.Day
                CurDayString = dtCount.DayOfWeek.ToString
                CurMonth = dtCount.Month
                CurYear = dtCount.Year

                If IsWeekday(dtCount) Then

                    MyPath = New Drawing2D.LinearGradientBrush(NEW_RECT, Color_Header_BackColor1, Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                Else
                    MyPath = New Drawing2D.LinearGradientBrush(NEW_RECT, Color_Header_NonWork_BackColor1, Color_Header_NonWork_BackColor2, Drawing2D.LinearGradientMode.Vertical)


                End If

                DrawRec = New cls_my_rectangle(NEW_RECT)

                e.Graphics.DrawRectangle(Color_Header_Pen, DrawRec.DrawRec)
                e.Graphics.FillRectangle(MyPath, DrawRec.DrawRec)

                ' CStr(CurDay) prints the day number without padding, for example "5" rather than
                ' "05". The width test used "00" so that two-digit days also fit.
                e.Graphics.DrawString(CStr(CurDay), ThisFontUsed, Color_Header_brush, DrawRec.DrawRec, strFormat_CENTERED)

                NEW_RECT.X = NEW_RECT.X + DayWidth

            Next i

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


End Class

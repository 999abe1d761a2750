' Prints the reservation list as a day grid: one row per owner, which is a resource when
' m_GroupIndex is 0 and a user when it is 1, and one column per day from dtStart to dtEnd.
' PrintDocument1_PrintPage drives each page. It draws the title block on page one only, then the
' month, day-name and day-number header rows, then owner rows with each owner's reservations drawn
' as coloured bars. Page state lives in form fields: PageNumber and MainPrintCounter are only ever
' increased here, so they carry across the PrintPage calls of one job. Cur_Position_Y is the
' vertical cursor that every helper reads and moves. Print_DAY_HEADER must run before any
' Print_OWNER_DAY_ROW call, because it leaves the caption font in Cur_Font_ForDayItem.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports DRATATO

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    'Group Index


    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Any exception is shown in a message box and the page ends. HasMorePages is set to True
        ' only just before the page-break exit, so an error normally stops the print job.
        Try

            ' Counts pages across PrintPage calls, so the first-page-only work below runs once per
            ' job.
            PageNumber += 1

            If PageNumber = 1 Then

                ' Called only on the first page; later pages reuse whatever it sets up.
                Set_ALL_CONFIG_PARAMS(e)

                ' The owner column width is measured once and kept in RoomStringWidth, so the day
                ' columns line up on every page.
                If m_GroupIndex = 0 Then
                    RoomStringWidth = GetMaxOwnerWidth(e, mod_Global.G_RESOURCES)
                ElseIf m_GroupIndex = 1 Then
                    RoomStringWidth = GetMaxOwnerWidth(e, mod_Global.G_AllUsers)
                End If

            End If

            ' Each page starts its vertical cursor at the top margin.
            Cur_Position_Y = e.MarginBounds.Top

            'naslov
            If PageNumber = 1 Then
                ' The title, owner count and print date appear on page one only; later pages begin
                ' directly with the headers.
                Call Print_Bold_2_Centered(e, "LISTA REZERVACIJA ZA PERIOD: " & dtStart.Value.ToString("dd.MM.yyyy") & " - " & dtEnd.Value.ToString("dd.MM.yyyy"))
                If m_GroupIndex = 0 Then
                    Call Print_Normal_Centered(e, "Broj resursa u listi: " & G_RESOURCES.Rows.Count)
                ElseIf m_GroupIndex = 1 Then
                    Call Print_Normal_Centered(e, "Broj korisnika u listi: " & G_AllUsers.Rows.Count)
                End If
                Call Print_Normal(e, "Nadnevak ispisa: " & Now.ToString("dd.MM.yyyy"))
            End If


            ' The three header rows repeat on every page. Each helper sets Cur_Font_Heigth to the
            ' height it drew, and the cursor is moved by that amount after each call.
            Call Print_MONTH_HEADER(e, RoomStringWidth, dtStart.Value, dtEnd.Value)
            Cur_Position_Y += Cur_Font_Heigth

            ' This row may shrink its font to fit narrow columns, so the step after it uses the
            ' shrunk height.
            Call Print_DAY_HEADER_DAY_NAME(e, RoomStringWidth, dtStart.Value, dtEnd.Value)
            Cur_Position_Y += Cur_Font_Heigth

            ' Besides drawing day numbers, this stores the fitted font in Cur_Font_ForDayItem,
            ' which Print_OWNER_DAY_ROW uses for appointment captions.
            Call Print_DAY_HEADER(e, RoomStringWidth, dtStart.Value, dtEnd.Value)
            Cur_Position_Y += Cur_Font_Heigth

            '-------------------------------------------
            Cur_Position_Y += 4

            'And Now we print every room
            Dim OWNER_count As Integer
            ' If m_GroupIndex is neither 0 nor 1, OWNER_count stays 0 and no rows are printed.
            If m_GroupIndex = 0 Then
                OWNER_count = G_RESOURCES.Rows.Count
            ElseIf m_GroupIndex = 1 Then
                OWNER_count = G_AllUsers.Rows.Count
            End If

            ' Resumes from the first owner not yet printed. Example: 50 owners with a page break
            ' after index 19 leaves MainPrintCounter at 20, so the next page loops from 20 to 49.
            For i = MainPrintCounter To OWNER_count - 1

                ' Increased before the row is drawn, so the row printed in this pass counts as
                ' done even when a page break follows it.
                MainPrintCounter += 1
                Dim OwnerName As String = ""
                Dim OwnerID As Integer

                ' A new DataView over m_Reservations is filtered per owner, which leaves the
                ' shared table itself unfiltered.
                Dim Appointment_Dtable As DataView = Nothing

                If m_GroupIndex = 0 Then
                    'room
                    OwnerID = G_RESOURCES.Rows(i)("RES_ID")
                    OwnerName = G_RESOURCES.Rows(i)("RES_NAZIV")

                ElseIf m_GroupIndex = 1 Then

                    'person
                    OwnerID = G_AllUsers.Rows(i)("USR_ID")
                    OwnerName = G_AllUsers.Rows(i)("Korisnik")

                End If

                If m_GroupIndex = 0 Then
                    Appointment_Dtable = New DataView(m_Reservations)
                    ' The RowFilter compares the reservation's resource id with the owner id.
                    ' Because the id is an Integer, the expression is a plain number comparison.
                    Appointment_Dtable.RowFilter = "RR_RES_ID =" & OwnerID.ToString
                ElseIf m_GroupIndex = 1 Then
                    Appointment_Dtable = New DataView(m_Reservations)
                    ' In user mode, reservations are matched on the assigned user id instead.
                    Appointment_Dtable.RowFilter = "RR_KOR_ID_DODJELJEN =" & OwnerID.ToString
                End If


                ' Draws the name cell, the day backgrounds and the bars. It also resets
                ' Cur_Font_Heigth to the normal font height used for the step below.
                Call Print_OWNER_DAY_ROW(e, OwnerName, RoomStringWidth, Appointment_Dtable, dtStart.Value, dtEnd.Value)

                ' Moves the cursor down one row plus a fixed 4-unit gap.
                Cur_Position_Y += Cur_Font_Heigth

                'add additional Row
                Cur_Position_Y += 4

                'Provjera duljine stranice
                If Cur_Position_Y > e.MarginBounds.Top + e.MarginBounds.Height Then
                    ' The check runs after drawing, so the row that crosses the bottom margin
                    ' stays on this page. Returning with HasMorePages True makes the print engine
                    ' raise PrintPage again, and that call continues from MainPrintCounter.
                    e.HasMorePages = True
                    Cur_Position_Y = e.MarginBounds.Top
                    Exit Sub
                End If
            Next

            ' Reached only after every owner row has been printed, which ends the job.
            e.HasMorePages = False


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 3", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Special Functions"

    ''' <summary>
    ''' Draws one merged header cell per calendar month in the range, labelled with the Croatian
    ''' month name and year. Each cell is as wide as that month's days inside the range times the
    ''' day-column width.
    ''' </summary>
    Public Sub Print_MONTH_HEADER(ByVal e As PrintPageEventArgs, ByVal OwnerWidth As Integer, ByVal DateStart As Date, ByVal DateEnd As Date)
        Try

            'ovo nam treba zbog sirine celije
            Dim cur_DateStart As DateTime = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            ' Setting the end to 23:59:59 makes the span cover whole days. Example: 1 to 31 March
            ' gives 30 days 23:59:59, so Days is 30 and there are 31 columns.
            Dim cur_DateStop As DateTime = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)
            Dim DateINTERVAL = cur_DateStop.Subtract(cur_DateStart)
            Dim DaysInColumn As Integer = DateINTERVAL.Days + 1

            Dim ColumnCellWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysInColumn)

            Dim MonthCounter As Integer = 0 'koliko puta prolazi mjesec kroz x dana
            Dim MonthIndx As Integer
            Dim MonthNamae As String = ""
            Dim YearName As Integer = 0 'ime godine

            Dim ColumnCount As Integer
            Dim Cur_Date As Date

            'Printovanje headera 
            Dim iRectangle As RectangleF
            iRectangle = New RectangleF

            ' Sets the row height the caller uses to move the cursor after this header.
            Cur_Font_Heigth = e.Graphics.MeasureString("00", v_Font_Normal).Height

            iRectangle.Y = Cur_Position_Y
            iRectangle.Height = Cur_Font_Heigth
            iRectangle.X = v_Rect_FullLine.X + OwnerWidth

            Dim CellBorderRec As cls_my_rectangle
            Dim LinearBrush As LinearGradientBrush

            For ColumnCount = 0 To DaysInColumn - 1

                Cur_Date = cur_DateStart.AddDays(ColumnCount)

                ' Months run from 1 to 12, so a MonthIndx of 0 means no month has been started
                ' yet; the first date only opens the first cell.
                If MonthIndx = 0 Then
                    MonthIndx = Cur_Date.Month
                    MonthNamae = Me.GetMonthName_CROATIAN(MonthIndx)
                    YearName = Cur_Date.Year
                    MonthCounter += 1

                ElseIf Not MonthIndx = Cur_Date.Month Then

                    ' A month change closes the previous month's cell. Example: 28 January to 3
                    ' February draws a 4-column January cell here and a 3-column February cell
                    ' after the loop.
                    iRectangle.Width = MonthCounter * ColumnCellWidth

                    CellBorderRec = New cls_my_rectangle(iRectangle)
                    LinearBrush = New Drawing2D.LinearGradientBrush(iRectangle, Color_Header_BackColor1, Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.DrawRectangle(Color_Header_Pen, CellBorderRec.DrawRec)
                    e.Graphics.FillRectangle(LinearBrush, CellBorderRec.DrawRec)
                    e.Graphics.DrawString(MonthNamae & ", " & YearName, v_Font_Normal, Color_Header_brush, CellBorderRec.DrawRec, strFormat_CENTERED)

                    ' Starts at 1 because the current date is already the first day of the new
                    ' month.
                    MonthCounter = 1

                    ' The next month cell starts where the closed one ended.
                    iRectangle.X = iRectangle.X + iRectangle.Width

                    'nova vrijednost
                    MonthIndx = Cur_Date.Month
                    MonthNamae = Me.GetMonthName_CROATIAN(MonthIndx)
                    YearName = Cur_Date.Year

                Else
                    MonthCounter += 1
                End If

            Next

            ' Draws the last open month, which the loop never closes. The counter is above 0
            ' whenever at least one column exists.
            If MonthCounter > 0 Then

                iRectangle.Width = MonthCounter * ColumnCellWidth

                CellBorderRec = New cls_my_rectangle(iRectangle)
                LinearBrush = New Drawing2D.LinearGradientBrush(iRectangle, Color_Header_BackColor1, Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.DrawRectangle(Color_Header_Pen, CellBorderRec.DrawRec)
                e.Graphics.FillRectangle(LinearBrush, CellBorderRec.DrawRec)
                e.Graphics.DrawString(MonthNamae & ", " & YearName, v_Font_Normal, Color_Header_brush, CellBorderRec.DrawRec, strFormat_CENTERED)

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the row of short Croatian day names, one cell per day. Cells where IsWeekday is false
    ''' use the non-work header colours.
    ''' </summary>
    Public Sub Print_DAY_HEADER_DAY_NAME(ByVal e As PrintPageEventArgs, ByVal OwnerWidth As Integer, ByVal DateStart As Date, ByVal DateEnd As Date)
        Try
            'ovo nam treba zbog sirine celije
            Dim cur_DateStart As DateTime = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            Dim cur_DateStop As DateTime = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)
            Dim DateINTERVAL = cur_DateStop.Subtract(cur_DateStart)
            Dim DaysInColumn As Integer = DateINTERVAL.Days + 1

            Dim ColumnCellWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysInColumn)

            Dim ColumnCount As Integer
            Dim Cur_Date As Date

            'Printovanje headera 
            Dim iRectangle As RectangleF
            iRectangle = New RectangleF
            iRectangle.X = v_Rect_FullLine.X + OwnerWidth
            iRectangle.Y = Cur_Position_Y
            iRectangle.Width = ColumnCellWidth

            Cur_Date = cur_DateStart
            Dim CellBorderRec As cls_my_rectangle
            Dim LinearBrush As LinearGradientBrush

            Dim NewFont As Font
            NewFont = v_Font_Normal
            Dim MaxWidthFont As Integer
            Dim MaxHeightFont As Integer

            ' The font is fitted to the two-character sample "00", not to the day-name text.
            MaxWidthFont = e.Graphics.MeasureString("00", NewFont).Width
            MaxHeightFont = e.Graphics.MeasureString("00", NewFont).Height

            ' Reduces the font by one point until "00" measures narrower than a column; the
            ' measured widths are held as Integers. A very narrow column can push the size to zero
            ' or below, where the Font constructor throws and the catch below reports it.
            While Not MaxWidthFont < ColumnCellWidth
                Dim OldFont As Font = NewFont
                NewFont = New Font(NewFont.Name, NewFont.Size - 1, FontStyle.Regular)
                ' Intermediate fonts are disposed, but the shared v_Font_Normal never is.
                If OldFont IsNot v_Font_Normal Then OldFont.Dispose()
                MaxWidthFont = e.Graphics.MeasureString("00", NewFont).Width
                MaxHeightFont = e.Graphics.MeasureString("00", NewFont).Height
            End While
            ' The caller moves the cursor by the fitted font's height, so this row may be shorter
            ' than the month row.
            Cur_Font_Heigth = MaxHeightFont
            iRectangle.Height = MaxHeightFont

            Dim HeaderDayNumber As Integer
            Dim HeaderDayName As String
            Dim HeaderMonthNUMBER As Integer
            Dim HeaderYearNUMBER As Integer

            Dim FullDayName As String

            For ColumnCount = 0 To DaysInColumn - 1

                Cur_Date = cur_DateStart.AddDays(ColumnCount)

                HeaderDayNumber = Cur_Date.Day
                HeaderMonthNUMBER = Cur_Date.Month
                HeaderYearNUMBER = Cur_Date.Year
                HeaderDayName = Cur_Date.DayOfWeek.ToString

                FullDayName = GetDayNameShort_CROATIAN(Cur_Date.DayOfWeek)

                If IsWeekday(Cur_Date) Then
                    'Define linear brush for day 
                    LinearBrush = New Drawing2D.LinearGradientBrush(iRectangle, Me.Color_Header_BackColor1, Me.Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                Else
                    'Define linear brush for day 
                    LinearBrush = New Drawing2D.LinearGradientBrush(iRectangle, Me.Color_Header_NonWork_BackColor1, Me.Color_Header_NonWork_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                End If

                CellBorderRec = New cls_my_rectangle(iRectangle)
                e.Graphics.DrawRectangle(Color_Header_Pen, CellBorderRec.DrawRec)
                e.Graphics.FillRectangle(LinearBrush, CellBorderRec.DrawRec)
                e.Graphics.DrawString(FullDayName, NewFont, Color_Header_brush, CellBorderRec.DrawRec, strFormat_CENTERED)
                ' One brush is created per cell, because each brush is built from that cell's
                ' rectangle and colour pair.
                LinearBrush.Dispose()

                iRectangle.X = iRectangle.X + ColumnCellWidth

            Next
            ' Only a font created in the loop is disposed.
            If NewFont IsNot v_Font_Normal Then NewFont.Dispose()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the row of day-of-month numbers, using the same column geometry and weekday colouring
    ''' as the day-name row.
    ''' </summary>
    Public Sub Print_DAY_HEADER(ByVal e As PrintPageEventArgs, ByVal OwnerWidth As Integer, ByVal DateStart As Date, ByVal DateEnd As Date)
        Try
            'ovo nam treba zbog sirine celije
            Dim cur_DateStart As DateTime = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            Dim cur_DateStop As DateTime = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)
            Dim DateINTERVAL = cur_DateStop.Subtract(cur_DateStart)
            Dim DaysInColumn As Integer = DateINTERVAL.Days + 1

            Dim ColumnCellWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysInColumn)

            Dim ColumnCount As Integer
            Dim Cur_Date As Date

            'Printovanje headera 
            Dim iRectangle As RectangleF
            iRectangle = New RectangleF
            iRectangle.X = v_Rect_FullLine.X + OwnerWidth
            iRectangle.Y = Cur_Position_Y
            iRectangle.Width = ColumnCellWidth

            Cur_Date = cur_DateStart
            Dim CellBorderRec As cls_my_rectangle
            Dim LinearBrush As LinearGradientBrush


            Dim NewFont As Font
            NewFont = v_Font_Normal
            Dim MaxWidthFont As Integer
            Dim MaxHeightFont As Integer

            MaxWidthFont = e.Graphics.MeasureString("00", NewFont).Width
            MaxHeightFont = e.Graphics.MeasureString("00", NewFont).Height

            ' This is the same fit-to-"00" shrinking as in the day-name row. Here the fonts are
            ' not disposed, because the final one is kept for later use.
            While Not MaxWidthFont < ColumnCellWidth
                NewFont = New Font(NewFont.Name, NewFont.Size - 1, FontStyle.Regular)
                MaxWidthFont = e.Graphics.MeasureString("00", NewFont).Width
                MaxHeightFont = e.Graphics.MeasureString("00", NewFont).Height
            End While
            Cur_Font_Heigth = MaxHeightFont
            iRectangle.Height = MaxHeightFont

            ' Captions in Print_OWNER_DAY_ROW use this font. When no shrinking was needed, it is
            ' v_Font_Normal itself.
            Cur_Font_ForDayItem = NewFont

            Dim HeaderDayNumber As Integer
            Dim HeaderDayName As String
            Dim HeaderMonthNUMBER As Integer
            Dim HeaderYearNUMBER As Integer

            For ColumnCount = 0 To DaysInColumn - 1

                Cur_Date = cur_DateStart.AddDays(ColumnCount)

                HeaderDayNumber = Cur_Date.Day
                HeaderDayName = Cur_Date.DayOfWeek.ToString
                HeaderMonthNUMBER = Cur_Date.Month
                HeaderYearNUMBER = Cur_Date.Year

                If IsWeekday(Cur_Date) Then
                    'Define linear brush for day 
                    LinearBrush = New Drawing2D.LinearGradientBrush(iRectangle, Me.Color_Header_BackColor1, Me.Color_Header_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                Else
                    'Define linear brush for day 
                    LinearBrush = New Drawing2D.LinearGradientBrush(iRectangle, Me.Color_Header_NonWork_BackColor1, Me.Color_Header_NonWork_BackColor2, Drawing2D.LinearGradientMode.Vertical)

                End If

                CellBorderRec = New cls_my_rectangle(iRectangle)
                e.Graphics.DrawRectangle(Color_Header_Pen, CellBorderRec.DrawRec)
                e.Graphics.FillRectangle(LinearBrush, CellBorderRec.DrawRec)
                ' The Integer day number is converted to text implicitly by Visual Basic for
                ' DrawString.
                e.Graphics.DrawString(HeaderDayNumber, NewFont, Color_Header_brush, CellBorderRec.DrawRec, strFormat_CENTERED)

                iRectangle.X = iRectangle.X + ColumnCellWidth

            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Draws one owner row. The name goes right-aligned in the left column, then every day gets a
    ''' background cell, then each reservation in Appointment_Dtable gets a coloured bar clipped to
    ''' the printed range and captioned with its full start and end dates.
    ''' </summary>
    Public Sub Print_OWNER_DAY_ROW(ByVal e As PrintPageEventArgs, ByVal OwnerName As String, ByVal OwnerWidth As Integer, ByVal Appointment_Dtable As DataView, ByVal DateStart As Date, ByVal DateEnd As Date)
        Try
            'ovo nam treba zbog sirine celije
            Dim cur_DateStart As DateTime = New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            Dim cur_DateStop As DateTime = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)
            Dim DateINTERVAL = cur_DateStop.Subtract(cur_DateStart)
            Dim DaysInColumn As Integer = DateINTERVAL.Days + 1

            Dim ColumnCellWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / DaysInColumn)
            ' The padding is one third of a column and places bar ends inside the day cells.
            ' Example: width 19 gives padding 6.
            Dim ColumnPadding As Integer = Math.Floor(ColumnCellWidth / 3)

            Dim ColumnCount As Integer
            Dim Cur_Date As Date

            'Printovanje headera 
            Dim iRectangle As RectangleF
            iRectangle = New RectangleF
            iRectangle.X = v_Rect_FullLine.X + OwnerWidth
            iRectangle.Y = Cur_Position_Y
            iRectangle.Width = ColumnCellWidth

            Cur_Date = cur_DateStart
            Dim CellBorderRec As cls_my_rectangle
            Dim LinearBrush As LinearGradientBrush

            Dim NewFont As Font
            NewFont = v_Font_Normal
            Dim MaxWidthFont As Integer
            MaxWidthFont = e.Graphics.MeasureString("00", NewFont).Width
            ' Day cells in owner rows use the normal font height, and the caller moves the cursor
            ' by this value.
            Cur_Font_Heigth = e.Graphics.MeasureString("00", NewFont).Height

            iRectangle.Height = Cur_Font_Heigth

            'Ovdje dodajemo vrijednost sobe sa lijeve strane
            Dim Room_rect As New RectangleF With {.X = v_Rect_FullLine.X, .Y = Cur_Position_Y, .Width = OwnerWidth, .Height = Cur_Font_Heigth}
            Dim RoomBorderRec As New cls_my_rectangle(Room_rect)
            ' Right alignment puts each name against the first day column, whose left edge is the
            ' owner column width from GetMaxOwnerWidth.
            e.Graphics.DrawString(OwnerName, NewFont, Color_Rooms_Brush, RoomBorderRec.DrawRec, strFormat_RIGHT)

            'ovo prolazi jer je ovdje bilo za praznu celiju
            Dim iBrush_Empty As New LinearGradientBrush(iRectangle, Color_Day_BackColor1, Color_Day_BackColor2, Drawing2D.LinearGradientMode.Vertical)
            Dim iBrush_Closed As New LinearGradientBrush(iRectangle, Color_Day_NonWork_BackColor1, Color_Day_NonWork_BackColor2, Drawing2D.LinearGradientMode.Vertical)
            For ColumnCount = 0 To DaysInColumn - 1

                Cur_Date = cur_DateStart.AddDays(ColumnCount)

                Dim HeaderDayNumber As Integer = Cur_Date.Day
                Dim HeaderMonthNUMBER As Integer = Cur_Date.Month
                Dim HeaderYearNUMBER As Integer = Cur_Date.Year

                CellBorderRec = New cls_my_rectangle(iRectangle)
                'Print bounding rectangle of the cell
                If IsWeekday(Cur_Date) Then
                    e.Graphics.DrawRectangle(Color_Day_Pen, CellBorderRec.DrawRec)
                    e.Graphics.FillRectangle(iBrush_Empty, CellBorderRec.DrawRec)
                Else
                    e.Graphics.DrawRectangle(Color_Day_NonWork_Pen, CellBorderRec.DrawRec)
                    e.Graphics.FillRectangle(iBrush_Closed, CellBorderRec.DrawRec)
                End If

                iRectangle.X = iRectangle.X + ColumnCellWidth
            Next
            iBrush_Empty.Dispose()
            iBrush_Closed.Dispose()

            Dim RowsCount As Integer

            'Mark all appointments
            For RowsCount = 0 To Appointment_Dtable.Count - 1

                ' Each bar needs the start and stop dates, the partner caption and a colour from
                ' the reservation row.
                Dim iStartDate As Date = mod_Global.GetValue(Appointment_Dtable(RowsCount).Row, "RR_DATUM_START")
                Dim iStopDate As Date = mod_Global.GetValue(Appointment_Dtable(RowsCount).Row, "RR_DATUM_STOP")
                Dim iCaption As String = mod_Global.GetValue(Appointment_Dtable(RowsCount).Row, "PARTNER_NAME")

                ' The colour is stored as a packed ARGB integer and is rebuilt with Color.FromArgb
                ' for the bar brush.
                Dim iColors_RGBA As Integer = mod_Global.GetValue(Appointment_Dtable(RowsCount).Row, "RRS_HEADER_COLOR")

                Dim Posljednji_Dan_u_Mjesecu As Date
                Dim EndIsNextMonth As Boolean
                Dim Next_Mjesec_Prvi_Dan As Date

                'Ako je posljednji dan u mjesecu

                If iStopDate > DateEnd Then
                    'This is set to determine the LAST day of interval
                    Posljednji_Dan_u_Mjesecu = DateEnd
                    ' A reservation that runs past the range is drawn only up to DateEnd, and the
                    ' flag widens the bar to the end of that last column.
                    EndIsNextMonth = True

                Else
                    Posljednji_Dan_u_Mjesecu = iStopDate
                    EndIsNextMonth = False

                End If
                Dim TimeSpan_START = iStartDate.Subtract(cur_DateStart)
                Dim TimeSpan_END = Posljednji_Dan_u_Mjesecu.Subtract(cur_DateStart)

                ' The start offset uses Floor on fractional days, while the stop offset uses Days,
                ' which truncates. Example: a range from 1 March 00:00 and a reservation from 3
                ' March 14:00 to 5 March 10:00 give a StartDiff of 2 (2.58 floored) and a StopDiff
                ' of 4.
                Dim StartDiff As Integer = CInt(Math.Floor(TimeSpan_START.TotalDays))
                Dim StopDiff As Integer = TimeSpan_END.Days

                Dim StartIsLastMonth As Boolean

                If StartDiff < 0 Then
                    ' A reservation that began before the range is pinned to the first column, and
                    ' the flag makes the bar start at that column's left edge.
                    StartDiff = 0
                    StartIsLastMonth = True
                Else
                    StartIsLastMonth = False
                End If

                ' A stop date before the range is pinned to column 0.
                If StopDiff < 0 Then StopDiff = 0

                If StartIsLastMonth Then
                    'The starting x is set to position of the first day of interval
                    iRectangle.X = v_Rect_FullLine.X + OwnerWidth + (StartDiff * ColumnCellWidth)
                    ' The pinned start runs from the grid's left edge to one padding into the stop
                    ' day. Example: StopDiff 4, width 19 and padding 6 give width 82.
                    iRectangle.Width = ((StopDiff * ColumnCellWidth) - (StartDiff * ColumnCellWidth)) + ColumnPadding
                Else
                    ' An in-range start begins two paddings into its start day, and the bar ends
                    ' one padding into the stop day. Example: StartDiff 2, StopDiff 4, width 19
                    ' and padding 6 give X = base + 50 and width 32, ending at base + 82, inside
                    ' column 4 (76 to 95).
                    iRectangle.X = v_Rect_FullLine.X + OwnerWidth + (StartDiff * ColumnCellWidth) + (ColumnPadding * 2)
                    iRectangle.Width = ((StopDiff * ColumnCellWidth) - (StartDiff * ColumnCellWidth)) - ColumnPadding
                End If

                If EndIsNextMonth Then
                    'If End Day is over day interval the End day is moved to extend out of the End day in interval  so the border is visible 
                    iRectangle.Width = iRectangle.Width + (ColumnPadding * 2)
                End If
                ' The caption always shows the reservation's real dates, even when the bar was
                ' clipped to the range.
                Dim fullAppointmentCaption As String = iStartDate.ToString("dd.MM.yyyy") & " - " & iStopDate.ToString("dd.MM.yyyy")

                CellBorderRec = New cls_my_rectangle(iRectangle)

                ' Bars whose computed width is exactly zero are not drawn.
                If iRectangle.Width <> 0 Then

                    'define colors
                    Dim LinearBrush_Appt As New LinearGradientBrush(iRectangle, Color.FromArgb(iColors_RGBA), Color.FromArgb(iColors_RGBA), Drawing2D.LinearGradientMode.Vertical)
                    'print to screen
                    e.Graphics.DrawRectangle(Color_Appointment_Pen, CellBorderRec.DrawRec)
                    e.Graphics.FillRectangle(LinearBrush_Appt, CellBorderRec.DrawRec)
                    LinearBrush_Appt.Dispose()
                    ' Uses the font that Print_DAY_HEADER fitted to the columns, so that call must
                    ' come first on each page.
                    e.Graphics.DrawString(fullAppointmentCaption, Cur_Font_ForDayItem, Color_Appointment_Brush, CellBorderRec.DrawRec, strFormat_CENTERED)

                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the widest owner name measured in the normal font, plus 6 units. The name column is
    ''' chosen by m_GroupIndex in the same way as in PrintPage.
    ''' </summary>
    Public Function GetMaxOwnerWidth(ByVal e As PrintPageEventArgs, ByVal OwnerDTable As DataTable) As Integer

        Try
            Dim RoomWidth As Integer = 0
            Dim RowsCount As Integer
            Dim NumberOfRoom As Integer = OwnerDTable.Rows.Count
            Dim RoomName As String

            Dim RoomStringWidth As Integer = 0
            Dim MaxRoomStringWidth As Integer = 0

            For RowsCount = 0 To NumberOfRoom - 1

                RoomName = ""
                If m_GroupIndex = 0 Then
                    RoomName = OwnerDTable.Rows(RowsCount)("RES_NAZIV")
                ElseIf m_GroupIndex = 1 Then
                    RoomName = OwnerDTable.Rows(RowsCount)("Korisnik")
                End If

                ' MeasureString gives a Single; storing it in an Integer rounds to the nearest
                ' whole unit. Example: 95.2 becomes 95, so the result is 101.
                RoomStringWidth = e.Graphics.MeasureString(RoomName, v_Font_Normal).Width

                If MaxRoomStringWidth < RoomStringWidth Then
                    MaxRoomStringWidth = RoomStringWidth
                End If
            Next

            ' The 6-unit margin separates the right-aligned name from the first day column. An
            ' empty table returns just 6.
            MaxRoomStringWidth = MaxRoomStringWidth + 6

            Return MaxRoomStringWidth

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure, the column falls back to the same width an empty table would give.
            Return 6
        End Try
    End Function

    ''' <summary>
    ''' Draws an image at the current cursor, aligned by InPosition: 1 left, 2 centred, 3 right, and
    ''' any other value left. Its size comes from v_Rect_Image, which is set outside this method.
    ''' </summary>
    Public Sub PrintImage(ByVal e As PrintPageEventArgs, ByVal inImage As Image, ByVal InPosition As Integer, ByVal ImgLength_X As Integer, ByVal ImgLength_Y As Integer)

        Try

            'Real print of the image

            Select Case InPosition
                Case 1
                    v_Rect_Image.X = e.MarginBounds.Left
                Case 2
                    ' Centres the image in the margin box. Example: margin width 600 and image
                    ' width 200 put X at left + 200.
                    v_Rect_Image.X = e.MarginBounds.Left + ((e.MarginBounds.Width - ImgLength_X) / 2)
                Case 3
                    v_Rect_Image.X = e.MarginBounds.Left + e.MarginBounds.Width - ImgLength_X
                Case Else
                    v_Rect_Image.X = e.MarginBounds.Left
            End Select
            v_Rect_Image.Y = Cur_Position_Y

            'ensuring images are all equal size...(Width , Heigth )
            e.Graphics.DrawImage(inImage, v_Rect_Image)

            Dim CellBorderRec As New cls_my_rectangle(v_Rect_Image)

            ' The cursor moves by the ImgLength_Y argument, not by v_Rect_Image's height.
            Cur_Position_Y += ImgLength_Y

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 11", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Prints one line centred across v_Rect_FullLine. Only its Y and Height change, so the Width
    ''' used by the grid helpers stays intact.
    ''' </summary>
    Public Sub Print_Normal_Centered(ByVal e As PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            ' The line height comes from the measured text, so wrapped or tall text moves the
            ' cursor by its full height.
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Normal).Height
            e.Graphics.DrawString(inText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)
            Dim CellBorderRec As New cls_my_rectangle(v_Rect_FullLine)
            Cur_Position_Y += v_Rect_FullLine.Height
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 12", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prints one left-aligned line across the full width and moves the cursor by its measured
    ''' height.
    ''' </summary>
    Public Sub Print_Normal(ByVal e As PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Normal).Height
            e.Graphics.DrawString(inText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)
            Dim CellBorderRec As New cls_my_rectangle(v_Rect_FullLine)
            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prints two texts on one line, the left one in v_Rect_Left and the right one in v_Rect_Right,
    ''' and outlines the left box in blue.
    ''' </summary>
    Public Sub Print_Normal_LeftAndRight(ByVal e As PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        Try

            v_Rect_Left.Y = Cur_Position_Y
            v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Normal).Height
            e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_LEFT)
            Dim LCellBorderRec As New cls_my_rectangle(v_Rect_Left)
            e.Graphics.DrawRectangle(Pens.Blue, LCellBorderRec.DrawRec)

            v_Rect_Right.Y = Cur_Position_Y
            v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Normal).Height
            e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)
            Dim RCellBorderRec As New cls_my_rectangle(v_Rect_Right)
            ' The cursor moves by v_Rect_FullLine.Height, the height left by the last full-line
            ' print, not by either text measured here.
            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 14", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


End Class

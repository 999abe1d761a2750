' Draws a reservation overview onto a print page and handles the resource-type filter controls.
' The print helpers share form-level state. Cur_Position_Y is a vertical cursor: each text and
' image helper draws at it and then advances it, so calls must be made in the order the lines
' should appear. Shared rectangles such as v_Rect_FullLine, v_Rect_Left/Right and the three column
' rectangles get only their Y and Height here; their X and width come from elsewhere.
' GetMaxOwnerWidth measures owner labels to produce the column width that Print_OWNER_DAY_ROW
' takes as OwnerWidth, and that method splits the rest of the line into equal day cells and
' overlays one bar per appointment row. The two event handlers update m_Filter from a picker
' dialog and set m_ReloadOwners.
Imports DRATATO
Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form


#Region " Class Data (2 of 2) "

#End Region


#Region "TEST "

    ''' <summary>
    ''' Draws one owner's row at Cur_Position_Y. The name is right-aligned in the first OwnerWidth
    ''' units of v_Rect_FullLine, followed by one background cell per calendar day from DateStart to
    ''' DateEnd and a colored bar for each row of Appointment_Dtable. It does not advance
    ''' Cur_Position_Y; the row height it used is left in Cur_Font_Heigth. Any exception shows an
    ''' "Error 13" box and stops drawing the rest of the row.
    ''' </summary>
    Public Sub Print_OWNER_DAY_ROW(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                              ByVal OwnerName As String, ByVal OwnerWidth As Integer, _
                              ByVal Appointment_Dtable As DataView, ByVal DateStart As Date, ByVal DateEnd As Date)
        Try

            ' Times are stripped so the range covers whole days, from midnight to 23:59:59 of the
            ' last day. For DateStart on the 1st at 15:00 and DateEnd on the 3rd at 08:00, the
            ' span is 2 days 23:59:59, whose Days is 2, giving v_Days = 3.
            Dim v_DateStart As New Date(DateStart.Year, DateStart.Month, DateStart.Day, 0, 0, 0)
            Dim v_DateEnd As New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)
            Dim v_Days As Integer = v_DateEnd.Subtract(v_DateStart).Days + 1

            ' Each day gets an equal floored share of the width left after the owner column. For
            ' example, a 700-wide line with OwnerWidth 100 and 3 days gives 200 per day, and any
            ' remainder from flooring stays unused at the right.
            Dim v_DayWidth As Integer = Math.Floor((v_Rect_FullLine.Width - OwnerWidth) / v_Days)
            ' One third of a day cell, so 200 gives 66. Appointment bars start two of these into
            ' their first day and end one into their last day.
            Dim v_HalfD As Integer = Math.Floor(v_DayWidth / 3)

            Dim i As Integer = 0

            Dim v_dayDate As Date
            Dim v_DayNum, v_MonthNum, v_YearNum As Integer

            Dim DayRect As New RectangleF

            ' Reset to an empty rectangle before its position is filled in. DayRect is then reused
            ' as the moving day cell and later as each appointment bar.
            DayRect = Nothing
            DayRect.X = v_Rect_FullLine.X + OwnerWidth
            DayRect.Y = Cur_Position_Y
            DayRect.Width = v_DayWidth

            v_dayDate = v_DateStart

            Dim v_Font_SMALL As Font = v_Font_Normal
            Dim v_Font_SMALL_heigth As Integer = e.Graphics.MeasureString("00", v_Font_SMALL).Width
            ' Row height is the height of "00" in the normal font. It is stored in the shared
            ' Cur_Font_Heigth, which stays set after the method returns.
            Cur_Font_Heigth = e.Graphics.MeasureString("00", v_Font_SMALL).Height
            DayRect.Height = Cur_Font_Heigth

            Dim v_Rect As New cls_my_rectangle(New RectangleF With {.X = v_Rect_FullLine.X, .Y = Cur_Position_Y, .Width = OwnerWidth, .Height = Cur_Font_Heigth})

            ' Right alignment makes the owner label end next to the first day cell.
            e.Graphics.DrawString(OwnerName, v_Font_Normal, Color_Rooms_Brush, v_Rect.DrawRec, strFormat_RIGHT)


            ' Both gradient brushes are sized from the first day cell. Because the gradient is
            ' vertical and every cell has the same Y and height, the same shading repeats in each
            ' later cell.
            Dim Color_Day_BACK_Brush As New System.Drawing.Drawing2D.LinearGradientBrush(DayRect, Color_Day_BackColor1, Color_Day_BackColor2, Drawing2D.LinearGradientMode.Vertical)
            Dim Color_Day_NonWork_BACK_Brush As New System.Drawing.Drawing2D.LinearGradientBrush(DayRect, Color_Day_NonWork_BackColor1, Color_Day_NonWork_BackColor2, Drawing2D.LinearGradientMode.Vertical)


            'BACKGROUND  for all days   for one row 
            For i = 0 To v_Days - 1
                v_dayDate = v_DateStart.AddDays(i)
                v_DayNum = v_dayDate.Day
                v_MonthNum = v_dayDate.Month
                v_YearNum = v_dayDate.Year

                v_Rect = New cls_my_rectangle(DayRect)


                ' Cells for which IsWeekday returns false use the non-work pen and brush pair.
                If IsWeekday(v_dayDate) Then
                    e.Graphics.DrawRectangle(Color_Day_Pen, v_Rect.DrawRec)
                    e.Graphics.FillRectangle(Color_Day_BACK_Brush, v_Rect.DrawRec)
                Else
                    e.Graphics.DrawRectangle(Color_Day_NonWork_Pen, v_Rect.DrawRec)
                    e.Graphics.FillRectangle(Color_Day_NonWork_BACK_Brush, v_Rect.DrawRec)
                End If

                ' Step right by one day width, so cell i starts at the owner column edge plus i
                ' times v_DayWidth; the appointment bars below use the same grid.
                DayRect.X += v_DayWidth
            Next
            ' The background brushes are only needed for the cells, so they are released before
            ' the appointment pass.
            Color_Day_BACK_Brush.Dispose()
            Color_Day_NonWork_BACK_Brush.Dispose()


            Dim Start_Date As Date
            Dim Stop_Date As Date
            Dim T_Name As String
            Dim T_Color As Integer
            Dim v_End_Date As Date


            Dim v_appoint_spanStart As TimeSpan
            Dim v_appoint_spanEnd As TimeSpan
            Dim v_appoint_daystart As Integer
            Dim v_appoint_daystop As Integer


            Dim v_lastIteem_rowIndex As Integer
            ' Appointment_Dtable is a DataView, so Count and Item follow its current filter and
            ' sort. An empty view draws only the backgrounds.
            v_lastIteem_rowIndex = Appointment_Dtable.Count


            Dim v_ShowText As String

            Dim v_IsMinusJob As Boolean

            Dim v_Group_GradientBrush As Drawing2D.LinearGradientBrush

            For i = 0 To v_lastIteem_rowIndex - 1


                Start_Date = GetValue(Appointment_Dtable.Item(i).Row, "RR_DATUM_START")
                Stop_Date = GetValue(Appointment_Dtable.Item(i).Row, "RR_DATUM_STOP")
                T_Name = GetValue(Appointment_Dtable.Item(i).Row, "PARTNER_NAME")
                T_Color = GetValue(Appointment_Dtable.Item(i).Row, "RRS_HEADER_COLOR")

                ' Appointments running past DateEnd are clipped to it and flagged, so the bar is
                ' extended toward the end of the last visible day below. The comparison and the
                ' clip use the raw DateEnd, not the 23:59:59 end.
                If Stop_Date > DateEnd Then
                    v_End_Date = DateEnd
                    v_IsMinusJob = True
                Else
                    v_End_Date = Stop_Date
                    v_IsMinusJob = False
                End If

                ' Offsets are measured from midnight of the first day, so day index 0 is the first
                ' column.
                v_appoint_spanStart = Start_Date.Subtract(v_DateStart)
                v_appoint_spanEnd = v_End_Date.Subtract(v_DateStart)

                ' The start day is floored. A start 16 hours before v_DateStart gives -1, so it is
                ' flagged as starting earlier.
                v_appoint_daystart = CInt(Math.Floor(v_appoint_spanStart.TotalDays))
                ' Days truncates toward zero, so an end 2.4 days after the start midnight falls in
                ' day index 2, and an end half a day before it gives 0, not -1.
                v_appoint_daystop = v_appoint_spanEnd.Days


                Dim v_AppoinMINUS As Boolean
                ' A start before the range is pinned to day 0 and flagged, so the bar is drawn
                ' from the left edge of the first cell instead of part way into it.
                If v_appoint_daystart < 0 Then
                    v_appoint_daystart = 0
                    v_AppoinMINUS = True
                Else
                    v_AppoinMINUS = False
                End If

                ' An end before the range is pinned to day 0 as well.
                If v_appoint_daystop < 0 Then v_appoint_daystop = 0


                ' Bars that start earlier begin at the start of day 0; the others begin two thirds
                ' into their start day. Both end one third into the stop day. With v_DayWidth 200,
                ' v_HalfD 66, start 1 and stop 3, the X offset is 332 and Width is 334, ending at
                ' 666 = 3*200 + 66.
                If v_AppoinMINUS Then
                    DayRect.X = v_Rect_FullLine.X + OwnerWidth + (v_appoint_daystart * v_DayWidth)
                    DayRect.Width = (v_appoint_daystop * v_DayWidth) - (v_appoint_daystart * v_DayWidth) + v_HalfD
                Else
                    DayRect.X = v_Rect_FullLine.X + OwnerWidth + (v_appoint_daystart * v_DayWidth) + (2 * v_HalfD)
                    DayRect.Width = (v_appoint_daystop * v_DayWidth) - (v_appoint_daystart * v_DayWidth) - v_HalfD
                End If

                ' Clipped bars get two more thirds. With the numbers above, the end moves from 666
                ' to 798, near the right edge of the last day at 800.
                If v_IsMinusJob Then DayRect.Width = DayRect.Width + (2 * v_HalfD)

                ' The label shows the unclipped start and stop dates, even when the bar itself is
                ' clipped.
                v_ShowText = Start_Date.ToString("dd.MM.yyyy") + " - " + Stop_Date.ToString("dd.MM.yyyy")

                v_Rect = New cls_my_rectangle(DayRect)

                ' Only a computed width of exactly zero is skipped, and no brush is created for
                ' it.
                If DayRect.Width <> 0 Then

                    ' Both gradient stops use the row's RRS_HEADER_COLOR, so the fill is one solid
                    ' color; Color.FromArgb reads the integer as packed alpha, red, green and
                    ' blue. The brush is disposed right after each bar.
                    v_Group_GradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(DayRect, Color.FromArgb(T_Color), Color.FromArgb(T_Color), Drawing2D.LinearGradientMode.Vertical)

                    e.Graphics.DrawRectangle(Color_Appointment_Pen, v_Rect.DrawRec)
                    e.Graphics.FillRectangle(v_Group_GradientBrush, v_Rect.DrawRec)
                    ' The date text is centered in the bar with Cur_Font_ForDayItem, which is a
                    ' different font from the one that sized the row.
                    e.Graphics.DrawString(v_ShowText, Cur_Font_ForDayItem, Color_Appointment_Brush, v_Rect.DrawRec, strFormat_CENTERED)
                    v_Group_GradientBrush.Dispose()

                End If

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the widest owner label plus 6 units of padding, for use as the owner column width.
    ''' G_Postavke_LOCAL.REZ_INDEX_GROUP selects the column: 0 reads RES_NAZIV, 1 reads Korisnik,
    ''' and any other value measures an empty string. An empty table returns 6. Any exception, such
    ''' as a DBNull cell that cannot convert to String, shows a message box and also returns 6.
    ''' </summary>
    Public Function GetMaxOwnerWidth(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal OwnerDTable As DataTable) As Integer

        Try


            Dim i As Integer
            Dim v_lastIteem_rowIndex As Integer
            Dim TT_STRING As String
            Dim MaxWid As Integer = 0
            Dim txtWid As Integer = 0

            v_lastIteem_rowIndex = OwnerDTable.Rows.Count()

            For i = 0 To v_lastIteem_rowIndex - 1
                TT_STRING = ""
                If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                    TT_STRING = OwnerDTable.Rows.Item(i).Item("RES_NAZIV")
                ElseIf G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then
                    TT_STRING = OwnerDTable.Rows.Item(i).Item("Korisnik")
                End If

                ' Measured in v_Font_Normal, the same font Print_OWNER_DAY_ROW uses to draw the
                ' owner name, so the widths match.
                txtWid = e.Graphics.MeasureString(TT_STRING, v_Font_Normal).Width
                If MaxWid < txtWid Then
                    MaxWid = txtWid
                End If

            Next
            MaxWid = MaxWid + 6

            Return MaxWid

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 6
        End Try

    End Function

    ''' <summary>
    ''' Places the image at Cur_Position_Y, aligned by InPosition: 1 is the left margin, 2 is
    ''' centered, 3 is right-aligned and any other value is left. Only X and Y of v_Rect_Image are
    ''' set here; its size comes from elsewhere. ImgLength_X is used only for alignment and
    ''' ImgLength_Y only to advance the cursor. For a centered image with margin left 100, margin
    ''' width 600 and image width 200, X = 100 + 200 = 300.
    ''' </summary>
    Public Sub PrintImage(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inImage As Image, ByVal InPosition As Integer, ByVal ImgLength_X As Integer, ByVal ImgLength_Y As Integer)
        Try
            Select Case InPosition
                Case 1
                    v_Rect_Image.X = e.MarginBounds.Left
                Case 2
                    v_Rect_Image.X = e.MarginBounds.Left + ((e.MarginBounds.Width - ImgLength_X) / 2)
                Case 3
                    v_Rect_Image.X = e.MarginBounds.Left + e.MarginBounds.Width - ImgLength_X
                Case Else
                    v_Rect_Image.X = e.MarginBounds.Left
            End Select

            v_Rect_Image.Y = Cur_Position_Y
            e.Graphics.DrawImage(inImage, v_Rect_Image)

            Dim v_Rect As New cls_my_rectangle(v_Rect_Image)

            Cur_Position_Y += ImgLength_Y

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 11", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' The full-line helpers share one pattern. Each moves v_Rect_FullLine to the cursor, sets its
    ''' height to the measured text, draws, then advances the cursor by that height. The X and width
    ''' of v_Rect_FullLine must be set before any of these calls.
    ''' </summary>
    Public Sub Print_Normal_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            ' Height is measured without a width limit, so it reflects the text's own line breaks
            ' but not any wrapping inside the rectangle.
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Normal).Height

            e.Graphics.DrawString(inText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

            Dim v_Rect As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 12", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Left-aligned counterpart of Print_Normal_Centered.
    ''' </summary>
    Public Sub Print_Normal(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Normal).Height

            e.Graphics.DrawString(inText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

            Dim v_Rect As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Left text goes left-aligned into v_Rect_Left with a blue outline, and right text goes
    ''' right-aligned into v_Rect_Right, both at the same Y.
    ''' </summary>
    Public Sub Print_Normal_LeftAndRight(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        Try
            v_Rect_Left.Y = Cur_Position_Y
            v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Normal).Height

            e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_LEFT)

            Dim v_Rect As New cls_my_rectangle(v_Rect_Left)
            e.Graphics.DrawRectangle(Pens.Blue, v_Rect.DrawRec)

            v_Rect_Right.Y = Cur_Position_Y
            v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Normal).Height

            e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

            Dim v_netom_Rect As New cls_my_rectangle(v_Rect_Right)

            ' The cursor advances by v_Rect_FullLine.Height, the height left by the last full-line
            ' call, not by either height measured here. The Bold variants use the larger of their
            ' two heights instead.
            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 14", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Draws three cells on one line: the first left-aligned, the second and third right-aligned,
    ''' with blue outlines on the first two only.
    ''' </summary>
    Public Sub Print_Normal_3_COLUMNS(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        Try
            v_Rect_3Col_1.Y = Cur_Position_Y
            v_Rect_3Col_1.Height = e.Graphics.MeasureString(Col1Text, v_Font_Normal).Height

            e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_1, strFormat_LEFT)

            Dim v_Rect1 As New cls_my_rectangle(v_Rect_3Col_1)
            e.Graphics.DrawRectangle(Pens.Blue, v_Rect1.DrawRec)


            v_Rect_3Col_2.Y = Cur_Position_Y
            v_Rect_3Col_2.Height = e.Graphics.MeasureString(Col2Text, v_Font_Normal).Height

            e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_2, strFormat_RIGHT)

            Dim v_Rect2 As New cls_my_rectangle(v_Rect_3Col_2)
            e.Graphics.DrawRectangle(Pens.Blue, v_Rect2.DrawRec)


            v_Rect_3Col_3.Y = Cur_Position_Y
            v_Rect_3Col_3.Height = e.Graphics.MeasureString(Col3Text, v_Font_Normal).Height

            e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_3, strFormat_RIGHT)

            Dim v_Rect3 As New cls_my_rectangle(v_Rect_3Col_3)

            ' Only the first column's height moves the cursor; the heights of columns 2 and 3 do
            ' not affect it.
            Cur_Position_Y += v_Rect_3Col_1.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 15", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prints as much of inText as fits between Cur_Position_Y and one line above the bottom
    ''' margin, wrapped across the margin width, then advances the cursor by the height used.
    ''' Characters past NumChars are neither printed nor returned.
    ''' </summary>
    Public Sub Print_Normal_StringInMultiLine(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)

        Try
            Dim strFormat As New StringFormat
            ' The layout area runs from the current Cur_Position_Y to the bottom margin, less one
            ' line.
            Dim layoutArea As New SizeF(e.MarginBounds.Width, e.MarginBounds.Bottom - Cur_Position_Y - v_Font_Normal.GetHeight(e.Graphics))

            Dim NumChars, NumLines As Integer

            strFormat.Trimming = StringTrimming.Character

            ' MeasureString reports in NumChars how many characters fit in layoutArea with this
            ' format; only that prefix is drawn.
            Dim texSize As SizeF = e.Graphics.MeasureString(inText, v_Font_Normal, layoutArea, strFormat, NumChars, NumLines)

            Dim vLinesHere As String
            ' Empty inText gives NumChars 0 and an empty prefix. Nothing throws and shows "Error
            ' 16".
            vLinesHere = inText.Substring(0, NumChars)

            Dim vrect As New RectangleF(e.MarginBounds.Left, Cur_Position_Y, e.MarginBounds.Width, texSize.Height)

            e.Graphics.DrawString(vLinesHere, v_Font_Normal, Brushes.Black, vrect, strFormat)

            Dim v_Rect As New cls_my_rectangle(vrect)

            Cur_Position_Y += texSize.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 16", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Centered full-line helper using v_Font_Bold_1; the Bold_2 helpers below follow the same
    ''' pattern with v_Font_Bold_2.
    ''' </summary>
    Public Sub Print_Bold_1_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try

            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_1).Height

            e.Graphics.DrawString(inText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

            Dim v_Rect As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 17", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Left-aligned full-line helper in v_Font_Bold_1.
    ''' </summary>
    Public Sub Print_Bold_1(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_1).Height

            e.Graphics.DrawString(inText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

            Dim v_Rect As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 18", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub Print_Bold_1_LeftAndRight(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        Try
            v_Rect_Left.Y = Cur_Position_Y
            v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_1).Height

            e.Graphics.DrawString(LeftText, v_Font_Bold_1, Brushes.Black, v_Rect_Left, strFormat_LEFT)

            Dim v_Rect As New cls_my_rectangle(v_Rect_Left)
            e.Graphics.DrawRectangle(Pens.Blue, v_Rect.DrawRec)

            v_Rect_Right.Y = Cur_Position_Y
            v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_1).Height

            e.Graphics.DrawString(RightText, v_Font_Bold_1, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

            Dim v_Rect2 As New cls_my_rectangle(v_Rect_Right)

            ' Unlike Print_Normal_LeftAndRight, the cursor moves by the taller of the two heights
            ' measured here.
            Cur_Position_Y += Math.Max(v_Rect_Left.Height, v_Rect_Right.Height)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 19", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Print_Bold_2_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_2).Height

            e.Graphics.DrawString(inText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

            Dim v_Rect As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 20", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Left-aligned full-line helper in v_Font_Bold_2.
    ''' </summary>
    Public Sub Print_Bold_2(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try

            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_2).Height

            e.Graphics.DrawString(inText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

            Dim v_Rect As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 21", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub Print_Bold_2_LeftAndRight(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        Try
            v_Rect_Left.Y = Cur_Position_Y
            v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_2).Height

            e.Graphics.DrawString(LeftText, v_Font_Bold_2, Brushes.Black, v_Rect_Left, strFormat_LEFT)

            Dim v_Rect As New cls_my_rectangle(v_Rect_Left)
            e.Graphics.DrawRectangle(Pens.Blue, v_Rect.DrawRec)

            v_Rect_Right.Y = Cur_Position_Y
            v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Height

            e.Graphics.DrawString(RightText, v_Font_Bold_2, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

            Dim v_Rect2 As New cls_my_rectangle(v_Rect_Right)

            ' The cursor moves by the taller of the two measured heights, as in
            ' Print_Bold_1_LeftAndRight.
            Cur_Position_Y += Math.Max(v_Rect_Left.Height, v_Rect_Right.Height)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 22", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Shows the type panel while the box is checked. Outside form loading (_LOAD_ACTIV false),
    ''' checking it opens the type picker at once. Any change marks the owner list for reload;
    ''' unchecking hides the panel but leaves m_Filter's type values as they are.
    ''' </summary>
    Private Sub cbTipResursa_CheckedChanged(sender As Object, e As EventArgs) Handles cbTipResursa.CheckedChanged
        panTip.Visible = cbTipResursa.Checked
        If Not _LOAD_ACTIV And cbTipResursa.Checked = True Then btnListResurseTip_Click(Nothing, Nothing)
        m_ReloadOwners = True
    End Sub

    ''' <summary>
    ''' Opens frm_ITEM_LIST as a modal picker. Only an OK result with CHOSED_ID above 0 updates
    ''' m_Filter's TIP and TIP_ID, the label and the reload flag; cancel or a non-positive id leaves
    ''' them all unchanged. It ignores sender and e, which is why the checkbox handler can call it
    ''' with Nothing.
    ''' </summary>
    Private Sub btnListResurseTip_Click(sender As Object, e As EventArgs) Handles btnListResurseTip.Click
        Try
            Dim mdlg = New frm_ITEM_LIST(True, 60, True, 350, 2, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If mdlg.ShowDialog = DialogResult.OK Then
                If mdlg.CHOSED_ID > 0 Then
                    m_Filter.TIP = mdlg.CHOSED_NAME
                    lblTipResursa.Text = mdlg.CHOSED_NAME
                    m_Filter.TIP_ID = mdlg.CHOSED_ID
                    m_ReloadOwners = True
                End If
            End If
            ' The dialog is disposed after its CHOSED values have been read, whatever the result.
            mdlg.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

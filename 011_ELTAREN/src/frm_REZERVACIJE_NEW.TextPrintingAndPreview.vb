' Lays out printed rows and handles the reservation form's commands. The Print_* helpers share a
' vertical cursor, Cur_Position_Y. Each one draws at the cursor, then moves it down, so they must
' be called from a PrintPage handler in top-to-bottom order. The filter handlers write picker
' results into m_Filter and raise m_ReloadOwners. The print and export handlers turn filters or
' loaded data into reports or an Excel file. The calendar drag and resize handlers save the
' changed appointment through the data layer, and rerun btnFind_Click when saving fails so the
' views match the database again.
Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws three normal-font texts side by side on one row, starting at Cur_Position_Y. Each
    ''' column's X and Width come from v_Rect_3Col_1..3 as already set; only Y and Height are
    ''' overwritten here. The first column is left-aligned and the other two are right-aligned.
    ''' </summary>
    Public Sub Print_Normal_3_COLUMNS(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        Try

            v_Rect_3Col_1.Y = Cur_Position_Y
            ' The text is measured without a width limit, so the height reflects only explicit
            ' line breaks in Col1Text.
            v_Rect_3Col_1.Height = e.Graphics.MeasureString(Col1Text, v_Font_Normal).Height
            e.Graphics.DrawString(Col1Text, v_Font_Normal, System.Drawing.Brushes.Black, v_Rect_3Col_1, strFormat_LEFT)

            ' Only the first and second column rectangles get a blue outline, taken from the
            ' DrawRec of a cls_my_rectangle built from the column rectangle.
            Dim tmp_Rec As New cls_my_rectangle(v_Rect_3Col_1)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, tmp_Rec.DrawRec)

            v_Rect_3Col_2.Y = Cur_Position_Y
            v_Rect_3Col_2.Height = e.Graphics.MeasureString(Col2Text, v_Font_Normal).Height
            e.Graphics.DrawString(Col2Text, v_Font_Normal, System.Drawing.Brushes.Black, v_Rect_3Col_2, strFormat_RIGHT)

            Dim tmp_Rec_2 As New cls_my_rectangle(v_Rect_3Col_2)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, tmp_Rec_2.DrawRec)

            v_Rect_3Col_3.Y = Cur_Position_Y
            v_Rect_3Col_3.Height = e.Graphics.MeasureString(Col3Text, v_Font_Normal).Height
            e.Graphics.DrawString(Col3Text, v_Font_Normal, System.Drawing.Brushes.Black, v_Rect_3Col_3, strFormat_RIGHT)
            Dim tmp_Rec_3 As New cls_my_rectangle(v_Rect_3Col_3)

            ' The cursor advances by the first column's height only, so Col1Text alone sets the
            ' row height. For example, if column 1 measures 15 and column 3 measures 30, the next
            ' row starts 15 lower.
            Cur_Position_Y += v_Rect_3Col_1.Height

        Catch ex As Exception
            ' If drawing throws, the error is shown and the cursor is not advanced, so the next
            ' row is drawn over the failed one.
            MessageBox.Show(ex.Message, "Error 15", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Prints only as much of inText as fits the margin width and the height left from
    ''' Cur_Position_Y to the bottom margin less one normal-font line; the rest of the text is
    ''' dropped.
    ''' </summary>
    Public Sub Print_Normal_StringInMultiLine(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            Dim strFormat As New System.Drawing.StringFormat
            ' The available area is the full margin width by the space from the cursor down to the
            ' bottom margin, less one normal-font line. For example, with a bottom margin at 1069,
            ' the cursor at 900 and a line height of 15, the area is 154 high.
            Dim myClip As New System.Drawing.SizeF(e.MarginBounds.Width, e.MarginBounds.Bottom - Cur_Position_Y - v_Font_Normal.GetHeight(e.Graphics))
            Dim chars As Integer
            Dim line As Integer

            ' Character trimming cuts the text at a character boundary, not a word, when it runs
            ' past the area.
            strFormat.Trimming = System.Drawing.StringTrimming.Character
            ' This overload fills chars with the number of characters that fit and line with the
            ' number of lines used; mysize is the size of that fitted block.
            Dim mysize As System.Drawing.SizeF = e.Graphics.MeasureString(inText, v_Font_Normal, myClip, strFormat, chars, line)
            ' Only the prefix that fitted is kept. An empty inText gives chars = 0 and an empty
            ' Line1.
            Dim Line1 As String = inText.Substring(0, chars)

            ' The block sits at the left margin across the full margin width, exactly as tall as
            ' the measured fitted text.
            Dim rect As New System.Drawing.RectangleF(e.MarginBounds.Left, Cur_Position_Y, e.MarginBounds.Width, mysize.Height)
            e.Graphics.DrawString(Line1, v_Font_Normal, Brushes.Black, rect, strFormat)

            Dim tmp_Rec_3 As New cls_my_rectangle(rect)

            ' The cursor moves down by the fitted block only, so later rows follow directly under
            ' the truncated text.
            Cur_Position_Y += mysize.Height

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 16", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prints one full-width line centered in the first bold font. X and Width of v_Rect_FullLine
    ''' are used as already set; Y and Height follow the cursor and the measured text.
    ''' </summary>
    Public Sub Print_Bold_1_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_1).Height
            e.Graphics.DrawString(inText, v_Font_Bold_1, System.Drawing.Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)
            Dim tmp_Rec_3 As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 17", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same as Print_Bold_1_Centered, but left-aligned.
    ''' </summary>
    Public Sub Print_Bold_1(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_1).Height
            e.Graphics.DrawString(inText, v_Font_Bold_1, System.Drawing.Brushes.Black, v_Rect_FullLine, strFormat_LEFT)
            Dim tmp_Rec_3 As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 18", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Left and right texts share one Y. The advance below is the taller of the two texts.
    ''' </summary>
    Public Sub Print_Bold_1_LeftAndRight(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        Try
            v_Rect_Left.Y = Cur_Position_Y
            v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_1).Height
            e.Graphics.DrawString(LeftText, v_Font_Bold_1, System.Drawing.Brushes.Black, v_Rect_Left, strFormat_LEFT)
            Dim tmp_Rec As New cls_my_rectangle(v_Rect_Left)
            ' Only the left rectangle gets the blue outline; the right one is not outlined.
            e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, tmp_Rec.DrawRec)

            v_Rect_Right.Y = Cur_Position_Y
            v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_1).Height
            e.Graphics.DrawString(RightText, v_Font_Bold_1, System.Drawing.Brushes.Black, v_Rect_Right, strFormat_RIGHT)

            Dim tmp_Rec_2 As New cls_my_rectangle(v_Rect_Right)

            Cur_Position_Y += Math.Max(v_Rect_Left.Height, v_Rect_Right.Height)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 19", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Same full-line centered layout as Print_Bold_1_Centered, in the second bold font.
    ''' </summary>
    Public Sub Print_Bold_2_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_2).Height
            e.Graphics.DrawString(inText, v_Font_Bold_2, System.Drawing.Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)
            Dim tmp_Rec_3 As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 20", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same as Print_Bold_2_Centered, but left-aligned.
    ''' </summary>
    Public Sub Print_Bold_2(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal inText As String)
        Try
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString(inText, v_Font_Bold_2).Height
            e.Graphics.DrawString(inText, v_Font_Bold_2, System.Drawing.Brushes.Black, v_Rect_FullLine, strFormat_LEFT)
            Dim tmp_Rec_3 As New cls_my_rectangle(v_Rect_FullLine)

            Cur_Position_Y += v_Rect_FullLine.Height
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 21", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as Print_Bold_1_LeftAndRight in the second bold font.
    ''' </summary>
    Public Sub Print_Bold_2_LeftAndRight(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        Try
            v_Rect_Left.Y = Cur_Position_Y
            v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_2).Height
            e.Graphics.DrawString(LeftText, v_Font_Bold_2, System.Drawing.Brushes.Black, v_Rect_Left, strFormat_LEFT)
            Dim tmp_Rec As New cls_my_rectangle(v_Rect_Left)
            ' As in the first-font variant, only the left text is outlined.
            e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, tmp_Rec.DrawRec)

            v_Rect_Right.Y = Cur_Position_Y
            v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Height
            e.Graphics.DrawString(RightText, v_Font_Bold_2, System.Drawing.Brushes.Black, v_Rect_Right, strFormat_RIGHT)

            Dim tmp_Rec_2 As New cls_my_rectangle(v_Rect_Right)

            Cur_Position_Y += Math.Max(v_Rect_Left.Height, v_Rect_Right.Height)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 22", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the resource-type filter panel. The picker opens by itself only when the box is ticked
    ''' after loading is done (_LOAD_ACTIV false), so restoring the checkbox state during load opens
    ''' no dialog. Any toggle, unticking included, marks the owners for reload.
    ''' </summary>
    Private Sub cbTipResursa_CheckedChanged(sender As Object, e As EventArgs) Handles cbTipResursa.CheckedChanged
        panTip.Visible = cbTipResursa.Checked
        If (Not _LOAD_ACTIV And cbTipResursa.Checked) Then
            btnListResurseTip_Click(Nothing, Nothing)
        End If
        m_ReloadOwners = True
    End Sub

    Private Sub btnListResurseTip_Click(sender As Object, e As EventArgs) Handles btnListResurseTip.Click
        Try
            Dim tmp As New frm_ITEM_LIST(True, 60, True, 350, 2, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If tmp.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive chosen id is accepted. The name goes both into the filter and
                ' onto the label. Cancelling, or a zero id, leaves the previous filter values in
                ' place.
                If tmp.CHOSED_ID > 0 Then
                    m_Filter.TIP = tmp.CHOSED_NAME
                    lblTipResursa.Text = tmp.CHOSED_NAME
                    m_Filter.TIP_ID = tmp.CHOSED_ID
                    m_ReloadOwners = True
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so the picker is
            ' disposed after its results are read.
            tmp.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Branches on m_RER_OBJECT_TYPE. Type 0 offers three report scopes and type 1 offers one
    ''' grouped report; any other value does nothing.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try
            If (m_RER_OBJECT_TYPE = 0) Then
                Dim chSTATUS As New frm_BASE_ChoseFORM(True)
                chSTATUS.ADD_OPTION(1, "Ispis svih rezervacija po uključenom filteru", 0)
                chSTATUS.ADD_OPTION(2, "Ispis rezervacija za dan za sve djelatnike", 0)
                chSTATUS.ADD_OPTION(3, "Ispis rezervacija za dan za djelatnika", 0)
                chSTATUS.ADD_OPTION(4, "Odustani", 0)


                If chSTATUS.ShowDialog = DialogResult.OK Then
                    ' Closing the chooser without OK, or picking option 4 (Odustani), ends the
                    ' handler without a report.
                    If chSTATUS.OptionChosed <> 4 Then
                        If chSTATUS.OptionChosed = 1 Then
                            Dim tmp As New frm_BASE_DB_Get()
                            ' Option 1 loads with the current m_Filter and titles the report with
                            ' m_FilterIspis, so the printout follows whatever filter is active.
                            tmp.SetAction(302, m_Filter)


                            tmp.ShowDialog()
                            ' The report is built only when the loader reports isOK. Its result is
                            ' cast to a DataSet, and only the first table is passed on.
                            If (tmp.isOK) Then
                                Dim REZ As DataSet = CType(tmp.ResObj, DataSet)

                                Dim rpt As New frm_Report
                                With rpt
                                    ' The report form is shown and disposed only when the report
                                    ' builder returns True.
                                    If .REZ_ISPIS_PO_KORISNIKU(.rptViewer.LocalReport, REZ.Tables(0), m_FilterIspis) Then
                                        rpt.ShowDialog()
                                        rpt.Dispose()
                                    End If
                                End With
                            End If
                        ElseIf chSTATUS.OptionChosed = 2 Then
                            ' The date prompt starts at the current date and time.
                            Dim tmp_help As New frm_HELP_Date_ENTER("Odaberite datum za koji želite izlistati listu rezervacija", Now())

                            If tmp_help.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Dim tmp_NAME As String
                                ' A fresh BASE_FILTER is used, so none of m_Filter's criteria
                                ' apply. Only DateFrom and DateTo are set, both derived from the
                                ' chosen date.
                                Dim tmp_Filt As BASE_FILTER = New BASE_FILTER()
                                tmp_Filt.DateFrom = DateToMinHour(tmp_help.CHOSED_VALUE)
                                tmp_Filt.DateTo = DateToMaxHour(tmp_help.CHOSED_VALUE)
                                ' The report title is built from the chosen date formatted by
                                ' DateToString.
                                tmp_NAME = "Rezervacije za: " & DateToString(tmp_help.CHOSED_VALUE, False)

                                Dim tmp As New frm_BASE_DB_Get()
                                tmp.SetAction(302, tmp_Filt)


                                tmp.ShowDialog()
                                If (tmp.isOK) Then

                                    Dim REZ As DataSet = CType(tmp.ResObj, DataSet)

                                    Dim rpt As New frm_Report
                                    With rpt
                                        If .REZ_ISPIS_PO_KORISNIKU(.rptViewer.LocalReport, REZ.Tables(0), tmp_NAME) Then
                                            rpt.ShowDialog()
                                            rpt.Dispose()
                                        End If
                                    End With

                                End If
                            End If
                        ElseIf chSTATUS.OptionChosed = 3 Then


                            ' Option 3 repeats the date step of option 2, then narrows the filter
                            ' to one employee.
                            Dim tmp_help As New frm_HELP_Date_ENTER("Odaberite datum za koji želite izlistati listu rezervacija", Now())

                            If tmp_help.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Dim tmp_Filt As BASE_FILTER = New BASE_FILTER()
                                Dim tmp_NAME As String
                                tmp_NAME = "Rezervacije za: " & DateToString(tmp_help.CHOSED_VALUE, False)
                                tmp_Filt.DateFrom = DateToMinHour(tmp_help.CHOSED_VALUE)
                                tmp_Filt.DateTo = DateToMaxHour(tmp_help.CHOSED_VALUE)
                                ' The date dialog is disposed once its values have been copied
                                ' into the filter and title.
                                tmp_help.Dispose()

                                Dim tmp_KOR As New frm_BASE_UserList_1(True, True, False)
                                ' Cancelling the user list ends the handler without loading or
                                ' printing anything.
                                If tmp_KOR.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    tmp_Filt.KorisnikID = tmp_KOR.CHOSED_USER_ID
                                    ' The employee name goes onto a second title line below the
                                    ' date.
                                    tmp_NAME = tmp_NAME & vbNewLine & "Djelatnik: " & tmp_KOR.CHOSED_USER

                                    Dim tmp As New frm_BASE_DB_Get()
                                    tmp.SetAction(302, tmp_Filt)


                                    tmp.ShowDialog()
                                    If (tmp.isOK) Then

                                        Dim REZ As DataSet = CType(tmp.ResObj, DataSet)

                                        Dim rpt As New frm_Report
                                        With rpt
                                            If .REZ_ISPIS_PO_KORISNIKU(.rptViewer.LocalReport, REZ.Tables(0), tmp_NAME) Then
                                                rpt.ShowDialog()
                                                rpt.Dispose()
                                            End If
                                        End With
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            ElseIf (m_RER_OBJECT_TYPE = 1) Then

                Dim chSTATUS As New frm_BASE_ChoseFORM(True)
                chSTATUS.ADD_OPTION(1, "Ispis svih rezervacija grupiran za resurs", 0)
                ' Option ids here are 1 and 3; only option 1 does anything.
                chSTATUS.ADD_OPTION(3, "Odustani", 0)
                If chSTATUS.ShowDialog = DialogResult.OK Then

                    If chSTATUS.OptionChosed = 1 Then
                        Dim rpt As New frm_BASE_Report
                        With rpt
                            ' This report uses the reservations already held in m_Reservations,
                            ' with no database reload, titled by m_FilterIspis.
                            If .RadniSati_Korisnik_Resurs(.rptViewer.LocalReport, m_Reservations, m_FilterIspis) Then
                                rpt.ShowDialog()
                                rpt.Dispose()
                            End If
                        End With
                    End If

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_VisibleChanged(sender As Object, e As EventArgs) Handles grdItems.VisibleChanged
        ' Button states are recomputed whenever the grid is shown or hidden, since the view style
        ' decides which actions apply.
        EnableButtonStates()
    End Sub

    Private Sub btnListPoslJed_Click(sender As Object, e As EventArgs) Handles btnListPoslJed.Click
        Try
            ' The company picker follows the same pattern as the resource-type picker: only a
            ' positive id updates the filter and the label, and sets the owner reload.
            Dim tmp As New frm_BASE_CompanyList(1, True, False)
            If tmp.ShowDialog = Windows.Forms.DialogResult.OK Then
                If tmp.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName_Proizvodjac = tmp.CHOSED_COMPANY_NAME
                    lblPoslJed.Text = tmp.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID_Proizvodjac = tmp.CHOSED_COMPANY_ID
                    m_ReloadOwners = True
                End If
            End If
            tmp.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The company filter panel follows the same rules as the resource-type checkbox: auto-open
    ''' only after load, reload flag on every toggle.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles cbPoslJed.CheckedChanged

        panPoslJed.Visible = cbPoslJed.Checked
        If (Not _LOAD_ACTIV And cbPoslJed.Checked) Then
            btnListPoslJed_Click(Nothing, Nothing)
        End If
        m_ReloadOwners = True
    End Sub
#Region "Export to Excel"
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try
            ' Without export permission the handler returns silently, with no message.
            If Not (G_Korisnik_Logged.CanExportToExcell()) Then Exit Sub


            Dim xlsDialog As New SaveFileDialog
            With xlsDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim strNAME As String
            ' Cancelling the save dialog ends the export before anything is built.
            If xlsDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strNAME = xlsDialog.FileName
            Else
                Exit Sub
            End If

            ' The workbook is built in memory with a single sheet and is written to disk only at
            ' Save.
            Dim excelBook As New Infragistics.Documents.Excel.Workbook

            Dim excelSheet As Infragistics.Documents.Excel.Worksheet = excelBook.Worksheets.Add("Rezervacije")

            '  FILL EXCELL HERE
            excelSheet.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            ' Excel font heights are in twips, 20 per point, so 20 * 15 gives a 15-point title.
            excelSheet.Rows(0).Cells(0).CellFormat.Font.Height = 20 * 15
            ' Cell A1 holds the active filter description, so the export records which filter
            ' produced it.
            excelSheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' The grid is exported starting at row 1, column 0, directly below the title cell.
            Me.UltraGridExcelExporter1.Export(grdItems, excelSheet, 1, 0)


            excelBook.Save(strNAME)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            If (MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & strNAME & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                Dim proc As New System.Diagnostics.Process

                ' FileName is the document itself, so the shell starts whatever program is
                ' associated with it. The quoted path and a /e switch are passed to that program
                ' as arguments.
                proc.StartInfo.Arguments = "" & Chr(34) & strNAME & Chr(34) & " /e"
                proc.StartInfo.FileName = strNAME

                proc.Start()
            End If
        Catch ex As Exception
            ' On any failure the cursor is reset and the message is shown as information. A file
            ' may already have been saved if the failure came after Save.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' One handler serves all four calendar views. With m_GroupIndex 0, OwnerKey is saved as the
    ''' new resource; otherwise it is saved as the assigned user. Only the first dropped appointment
    ''' is saved.
    ''' </summary>
    Private Sub UltraDayView1_AppointmentsDragDrop(sender As Object, e As Infragistics.Win.UltraWinSchedule.AppointmentsDragDropEventArgs) Handles UltraDayView1.AppointmentsDragDrop, UltraWeekView1.AppointmentsDragDrop, UltraMonthViewSingle1.AppointmentsDragDrop, ultraTimelineView1.AppointmentsDragDrop
        Try
            If (m_GroupIndex = 0) Then
                ' A failed save triggers btnFind_Click, so the views reload from the database
                ' instead of keeping the unsaved position.
                If Not UpdateApointment_Resurce(CInt(e.Appointments(0).DataKey), CInt(e.Appointments(0).OwnerKey), e.Appointments(0).StartDateTime, e.Appointments(0).EndDateTime) Then
                    btnFind_Click(Nothing, Nothing)
                End If
            Else
                If Not UpdateApointment_UserAssigned(CInt(e.Appointments(0).DataKey), CInt(e.Appointments(0).OwnerKey), e.Appointments(0).StartDateTime, e.Appointments(0).EndDateTime) Then
                    btnFind_Click(Nothing, Nothing)
                End If
            End If
            ' The dropped appointments are deselected after the move.
            e.ClearSelectedAppointments = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same owner rule as the drag-drop handler to a single resized appointment, saving
    ''' its new start and end times.
    ''' </summary>
    Private Sub UltraDayView1_AppointmentResized(sender As Object, e As Infragistics.Win.UltraWinSchedule.AppointmentResizedEventArgs) Handles UltraDayView1.AppointmentResized, UltraWeekView1.AppointmentResized, UltraMonthViewSingle1.AppointmentResized, ultraTimelineView1.AppointmentResized
        Try
            If (m_GroupIndex = 0) Then
                If Not UpdateApointment_Resurce(CInt(e.Appointment.DataKey), CInt(e.Appointment.OwnerKey), e.Appointment.StartDateTime, e.Appointment.EndDateTime) Then
                    btnFind_Click(Nothing, Nothing)
                End If
            Else
                If Not UpdateApointment_UserAssigned(CInt(e.Appointment.DataKey), CInt(e.Appointment.OwnerKey), e.Appointment.StartDateTime, e.Appointment.EndDateTime) Then
                    btnFind_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the data-layer call completes without throwing. Any exception is
    ''' shown to the user and False is returned, which callers use to trigger a reload.
    ''' </summary>
    Public Function UpdateApointment_UserAssigned(ByVal _id As Integer, ByVal iKOR_ID_DODJELJEN As Integer, ByVal dateStart As Date, ByVal dateStop As Date) As Boolean
        Dim tmpRet As Boolean = False
        Try
            Dim dtb As New DAL_DB_REZERVACIJA(G_ConString)
            ' The inner Finally disposes the data-layer object even when the update throws; the
            ' exception then reaches the outer Catch.
            Try
                dtb.REZ_RESOURCES_UpdateUser(_id, iKOR_ID_DODJELJEN, dateStart, dateStop)
            Finally
                dtb.Dispose()
            End Try
            tmpRet = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return tmpRet
    End Function

    ''' <summary>
    ''' Same pattern as UpdateApointment_UserAssigned, but saves a resource change instead of an
    ''' assigned user.
    ''' </summary>
    Public Function UpdateApointment_Resurce(ByVal _id As Integer, ByVal iRR_RES_ID As Integer, ByVal dateStart As Date, ByVal dateStop As Date) As Boolean
        Dim tmpRet As Boolean = False
        Try
            Dim dtb As New DAL_DB_REZERVACIJA(G_ConString)
            Try
                dtb.REZ_RESOURCES_UpdateResource(_id, iRR_RES_ID, dateStart, dateStop)
            Finally
                dtb.Dispose()
            End Try
            tmpRet = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return tmpRet
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick reruns the search with the current filter, keeping the views current.
        btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' In grid view the id column depends on the object type: RR_ID for type 0, RS_ID
        ' otherwise. Setting DialogResult closes the form when it was shown modally.
        If (ViewStyle = ViewStyleEnum.GRID) Then
            If (m_RER_OBJECT_TYPE = 0) Then

                ' With no active row, nothing is chosen and the form stays open.
                If (Not grdItems.ActiveRow Is Nothing) Then
                    CHOSED_ID = CType(GetValue(grdItems.ActiveRow, "RR_ID"), Integer)
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            Else
                If (Not grdItems.ActiveRow Is Nothing) Then
                    CHOSED_ID = CType(GetValue(grdItems.ActiveRow, "RS_ID"), Integer)
                    DialogResult = Windows.Forms.DialogResult.OK
                End If

            End If
        Else
            With UltraCalendarInfo1
                ' The calendar views need exactly one selected appointment. Zero or several
                ' selections only show a message and keep the form open.
                Select Case .SelectedAppointments.Count
                    Case Is > 1
                        MsgBox("Označite samo jednu rezervaciju.", MsgBoxStyle.OkOnly, "Info!")
                    Case 0
                        MsgBox("Morate označiti rezervaciju.", MsgBoxStyle.OkOnly, "Info!")
                    Case Else
                        If (m_RER_OBJECT_TYPE = 0) Then
                            ' For both object types the appointment's DataKey is taken as the
                            ' chosen id.
                            CHOSED_ID = CType(.SelectedAppointments(0).DataKey, Integer)
                            DialogResult = Windows.Forms.DialogResult.OK
                        ElseIf (m_RER_OBJECT_TYPE = 1) Then
                            CHOSED_ID = CType(.SelectedAppointments(0).DataKey, Integer)
                            DialogResult = Windows.Forms.DialogResult.OK

                        End If
                End Select
            End With
        End If

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' Setting DialogResult to Cancel closes a modally shown form and tells the caller that
        ' nothing was chosen.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Unlike the resource-type and company checkboxes, toggling the group filter does not set
    ''' m_ReloadOwners.
    ''' </summary>
    Private Sub cbGroup1_CheckedChanged(sender As Object, e As EventArgs) Handles cbGroup1.CheckedChanged
        panGrupa1.Visible = cbGroup1.Checked
        If (Not _LOAD_ACTIV And cbGroup1.Checked) Then
            btnListGrup1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListGrup1_Click(sender As Object, e As EventArgs) Handles btnListGrup1.Click
        Try
            Dim tmp As New frm_BASE_GrupaLista(True, False)
            If tmp.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Any id the group list returns is stored without the positive-id check the other
                ' pickers use.
                m_Filter.GROUP_ID = tmp.CHOSED_GRUPA_ID
                lblGrup1.Text = tmp.CHOSED_GRUPA_NAME
            End If
            tmp.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

' Drives the reservation screen's search, grid, toolbar, printing and calendar mouse handling. A
' search runs through a modal fetch dialog and stores the returned data in m_Reservations. That
' data is bound to grdItems and then pushed into the calendar views through LoadAppointments.
' m_RER_OBJECT_TYPE picks one of two modes, reservations (0) or schedule items (1), and both the
' fetch action and the grid column layout follow that mode. Toolbar commands, grid cell buttons,
' context menus and double-clicks all end up in the same search, add or edit routines, so every
' path refreshes data the same way. The auto-refresh timer is paused during a search and restarted
' afterwards.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports DRATATO.mod_DB
Imports DRATATO.mod_Util
Imports DRATATO.mod_Log
Imports DRATATO.mod_Classes

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form


    'VARIJABLE ZA GENERISANJE STANDARDNIH ZAGLAVLJA
    'FONTOVI

    'PARAMETRI ZA PRIKAZ SLIKA

    'BASIC RECTANGLES

    'format printanja


    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' A search stops the auto-refresh timer, reloads data for the current mode, rebinds the
        ' grid and calendar, and refreshes the info labels. Child forms call it with Nothing
        ' arguments to reload after they change data.
        Try
            'Ugasi timer ako je upaljen da ne okida za vrijeme traženja
            If G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0 Then
                ' The timer is only touched when auto-refresh is configured, and the matching
                ' re-enable after the Try block uses the same test.
                Timer1.Enabled = False
            End If

            ' SetFilter must run first, because m_Filter and m_FilterIspis are read both by the
            ' fetch dialog and by the result label.
            Me.SetFilter()

            ' Mode 0 lists reservations, fetched with action 301. Mode 1 lists schedule items,
            ' fetched with action 210. Any other value fetches nothing but still runs the owner
            ' and calendar steps below.
            If m_RER_OBJECT_TYPE = 0 Then
                ' The fetch dialog does the data access while it is shown modally. Once it closes,
                ' isOK tells success apart from failure, and m_bw_ErrMess carries the failure
                ' text.
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(301, m_Filter)
                frm.ShowDialog()

                If frm.isOK Then
                    Me.m_Reservations = frm.ResObj
                    ' Rebinding the grid fires grdItems_InitializeLayout, which applies the column
                    ' layout for the current mode.
                    Me.grdItems.DataSource = Me.m_Reservations
                    ' Counts only rows that pass the grid's own filter and are not group-by rows,
                    ' so the caption matches what the user actually sees.
                    Me.grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                    Me.lblResult.Text = Me.m_FilterIspis

                    'ULOAD REZERVACIJE U KALENDAR
                    Me.LoadAppointments()
                    ' Stamped after LoadAppointments, so SetLabels shows when this data set was
                    ' fetched.
                    m_DatumPodataka = Now

                Else
                    ' On a failed fetch the previous data stays bound and m_DatumPodataka keeps
                    ' its old value.
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                ' The dialog is disposed in both outcomes, but only if no exception was raised
                ' before this point.
                frm.Dispose()
            ElseIf m_RER_OBJECT_TYPE = 1 Then
                'ubacujem da stavi gdje je rs_type_id =2 jer se samo na predavanje vezuje raspored
                m_Filter.TYPE_ID = 2
                ' Uses the same fetch dialog as mode 0, but with action 210 and the TYPE_ID set
                ' above. The grid caption is not updated in this branch.
                Dim frm As New DRATATO.frm_BASE_DB_Get
                frm.SetAction(210, m_Filter)
                frm.ShowDialog()

                If frm.isOK Then
                    Me.m_Reservations = frm.ResObj
                    Me.grdItems.DataSource = Me.m_Reservations
                    Me.lblResult.Text = Me.m_FilterIspis

                    'ULOAD REZERVACIJE U KALENDAR
                    Me.LoadAppointments()
                    m_DatumPodataka = Now

                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            End If


            ' Owner bindings are rebuilt only when something has requested it. The flag is cleared
            ' afterwards, so later searches skip the rebuild until it is set again.
            If Me.m_ReloadOwners Then
                Me.SetBindingsOwner()
            End If
            Me.m_ReloadOwners = False


            ' A DateFrom of Date.MinValue means the filter has no start date. Widening the
            ' calendar range then lets appointments far from today still fall inside MinDate and
            ' MaxDate.
            If m_Filter.DateFrom.Equals(Date.MinValue) Then
                Me.UltraCalendarInfo1.MinDate = Now.AddYears(-57)
                Me.UltraCalendarInfo1.MaxDate = Now.AddYears(60)
            End If

            ' The data time is stamped above only after a successful fetch.

            'POPUNI LABELE NA FORMI
            SetLabels()

        Catch ex As Exception
            ' Any exception from the fetch, binding or calendar steps is shown here. Execution
            ' then continues to the timer restart below.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Ponovo upali auto osvježavanje podataka
        If G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0 Then
            ' This sits outside the Try block, so auto-refresh resumes even after a failed search.
            Timer1.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Builds the data-date info label from m_DatumPodataka and the local auto-refresh setting.
    ''' With a setting of 5, a second line reads "AUTMATSKO OSVJEŽAVANJE SVAKIH 5 MINUTA".
    ''' </summary>
    Public Sub SetLabels()
        Try
            Dim T1 As String
            ' The True argument is passed through to DateToString unchanged. Any exception in this
            ' method leaves the label as it was.
            T1 = "DATUM PODATAKA: " & DRATATO.Mod_Main.DateToString(m_DatumPodataka, True)

            'ukoliko je uključeno autmatsko osvježavanje onda ga dodaj u labelu
            If G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0 Then
                T1 = T1 & vbCrLf & "AUTMATSKO OSVJEŽAVANJE SVAKIH " & G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN.ToString & " MINUTA"
            End If

            Me.lbl_DATA_DATE_INFO.Text = T1
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Dispatches toolbar commands by tool key. Dialog commands open a modal form and reload data
    ''' or settings afterwards. View commands only assign ViewStyle.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Keys are compared case sensitively with the toolbar tool keys. Errors in any branch
            ' other than SETTINGS are reported by the outer handler.
            Select Case e.Tool.Key
                Case "GUI"
                    Dim frmr As New frm_LocationsResources_GRAFICS(False)
                    frmr.ShowDialog()
                    frmr.Dispose()

                Case "SEARCH_FREE_RESOURCE"

                    ' The free-resource finder starts with an empty filter. Only a confirmed
                    ' result (DialogResult.OK) goes on to the reservation editor.
                    Dim filter As New BASE_FILTER
                    Dim frm As New frm_REZ_FIND_FREE(filter, False)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' The local setting decides which editor opens the found reservation. Both
                        ' editors get mode 3 and trigger a fresh search when they report a change.
                        If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then
                            Dim frm2 As New frm_REZ_RezervacijaItem2(frm.M_REZERVACIJA, 3)
                            frm2.ShowDialog()
                            If frm2.ISChanged Then btnFind_Click(Nothing, Nothing)
                            frm2.Dispose()
                        Else


                            Dim frm2 As New frm_REZ_RezervacijaItem(frm.M_REZERVACIJA, 3)
                            frm2.ShowDialog()
                            If frm2.ISChanged Then btnFind_Click(Nothing, Nothing)
                            frm2.Dispose()
                        End If
                    End If
                    ' Local settings are reloaded whether or not the finder was confirmed.
                    LoadLocalSettings()
                    frm.Dispose()

                ' This branch has its own handler, so a settings error is shown as a message box
                ' instead of going through SHOW_EXCEPTION_MESSAGE.
                Case "SETTINGS"
                    Try
                        Dim frm As New frm_ADMIN_REZERVACIJE_LOCAL
                        frm.ShowDialog()
                        LoadLocalSettings()
                        frm.Dispose()

                        ' Restarting the timer after LoadLocalSettings makes a changed refresh
                        ' interval take effect immediately.
                        StartAutoRefreshTimer()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Case "TIME_LINE"
                    ViewStyle = ViewStyleEnum.TIME_LINE
                Case "Dnevni"
                    ViewStyle = ViewStyleEnum.Day

                Case "Radni tjedan"
                    ViewStyle = ViewStyleEnum.WorkWeek

                Case "Tjedni"
                    ViewStyle = ViewStyleEnum.Week

                Case "Mjesecni"
                    ViewStyle = ViewStyleEnum.Month

                Case "Lista"
                    ViewStyle = ViewStyleEnum.GRID

                ' This key is matched but does nothing, so the click is ignored.
                Case "Podsjetnici"

            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Handles the button-styled cells set up in grdItems_InitializeLayout. RR_ID opens reservation
    ''' details, RS_ID opens schedule item details, and REZERVACIJE raises the shift-reservation
    ''' event for the row's RS_ID.
    ''' </summary>
    Private Sub grdItems_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "RR_ID" Then
                mod_Functions.ShowRezervationeDetail(GetValue(e.Cell.Row, "RR_ID"))
            ElseIf e.Cell.Column.Key = "RS_ID" Then
                DRATATO.mod_Functions.Show_RS_Item_Detail(GetValue(e.Cell.Row, "RS_ID"), 2)
            ElseIf e.Cell.Column.Key = "REZERVACIJE" Then

                Try
                    Dim A As Integer
                    ' GetValue's result is assigned to an Integer. If the value cannot convert,
                    ' the inner Catch reports it.
                    A = GetValue(e.Cell.Row, "RS_ID")
                    G_BASE_EVENTS.SMJENA_REZERVACIJA_TRIGER(A)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "GRID SETTINGS"
    ''' <summary>
    ''' Runs whenever the grid gets a new DataSource. It applies colours, then a column set that
    ''' depends on m_RER_OBJECT_TYPE. Columns are addressed by key, so they must exist in the bound
    ''' data.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            GridSettingsColors(grdItems, True)

            ' Two header lines let captions built with vbCrLf, such as "Datum" and "podsjetnika",
            ' show on separate lines.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            If m_RER_OBJECT_TYPE = 0 Then

                ' The styling on RR_ID turns the ID into a link-like button that
                ' grdItems_ClickCellButton reacts to.
                grdItems.DisplayLayout.Bands(0).Columns("RR_ID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.ForeColor = Color.Blue

                GridSettingsColumns(grdItems, "RR_ID", "Rezervacija ", 80, 0, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "RR_DATUM_START", "Početak ", 80, 1, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdItems, "RR_DATUM_STOP", "Kraj ", 80, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdItems, "RES_NAZIV", "Resurs", 100, 3, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "RRS_NAME", "Status", 100, 4, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "KORISNIK_DODJELJEN", "Korisnik", 120, 5, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "RR_DATUM_PODSJETNIK", "Datum" & vbCrLf & "podsjetnika", 80, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy.  HH:mm")

                GridSettingsColumns(grdItems, "CompanyName", "Firma", 90, 7, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "Kontakt", "Datum" & vbCrLf & "Kontakt", 90, 7, Infragistics.Win.HAlign.Left, Nothing)


            ElseIf m_RER_OBJECT_TYPE = 1 Then

                ' In schedule mode the button column is RS_ID, and the REZERVACIJE column set
                ' below also gets a button handled in grdItems_ClickCellButton.
                grdItems.DisplayLayout.Bands(0).Columns("RS_ID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("RS_ID").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("RS_ID").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("RS_ID").CellAppearance.ForeColor = Color.Blue

                GridSettingsColumns(grdItems, "RS_ID", "Rezervacija ", 80, 0, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "RS_DATE_START", "Početak ", 80, 1, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdItems, "RS_DATE_STOP", "Kraj ", 80, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdItems, "RES_NAZIV", "Resurs", 50, 3, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "USER_ASIGNED", "Korisnik", 120, 5, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "RS_DESCRIPTION", "Napomena", 120, 6, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, True, False, False)
                GridSettingsColumns(grdItems, "PERCENT_OCUPY", " % rezervacija", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.##")
                GridSettingsColumns(grdItems, "REZERVACIJE", "Rezervacije pacijenata", 100, 8, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)


            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' What gets printed depends on which view is visible. The grid is checked first, so when the
    ''' grid is visible the day view is never printed. When neither is visible, nothing happens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try

            If Me.grdItems.Visible Then

                Try
                    Dim frm As New frm_BASE_DB_Get
                    ' The report reuses the current m_Filter but fetches it again with action 302,
                    ' instead of printing the rows already bound to the grid.
                    frm.SetAction(302, m_Filter)
                    frm.ShowDialog()

                    If frm.isOK Then
                        Dim DS As DataSet = frm.ResObj

                        Dim RPT1 As New Microsoft.Reporting.WinForms.LocalReport
                        Dim frm2 As New frm_Report
                        Dim frm3 As New frm_Report

                        ' The report form fills its viewer from the first table and the filter
                        ' text. It is shown only when that step returns True.
                        If frm2.REZ_ISPIS_PO_KORISNIKU(frm2.rptViewer.LocalReport, DS.Tables(0), m_FilterIspis) Then
                            frm2.ShowDialog()
                        End If
                        frm2.Dispose()
                        frm3.Dispose()
                        RPT1.Dispose()
                    End If
                    frm.Dispose()
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try


            ElseIf Me.UltraDayView1.Visible Then
                'STAMPAJ KALENDAR U FORMATU

                UltraSchedulePrintDocument1.CalendarInfo = UltraCalendarInfo1
                UltraSchedulePrintDocument1.CalendarLook = UltraCalendarLook1
                UltraSchedulePrintDocument1.TemplateDayView = Me.UltraDayView1
                ' Prints one page per day, covering the hours from 00:00 to 23:30, using the
                ' on-screen day view, calendar data and look as the template.
                UltraSchedulePrintDocument1.PrintStyle = Infragistics.Win.UltraWinSchedule.SchedulePrintStyle.Daily
                UltraSchedulePrintDocument1.StartTime = New TimeSpan(0, 0, 0)
                UltraSchedulePrintDocument1.EndTime = New TimeSpan(23, 30, 0)
                UltraSchedulePrintDocument1.MaximumPagesPerDay = 1
                UltraSchedulePrintDocument1.IncludeBlankNotesArea = False
                UltraSchedulePrintDocument1.IncludeLinedNotesArea = False
                UltraSchedulePrintDocument1.DateHeaderAreaAppearance.FontData.Name = "Tahoma"
                UltraSchedulePrintDocument1.DateHeaderAreaAppearance.FontData.SizeInPoints = 16
                UltraSchedulePrintDocument1.DateHeaderDayAppearance.FontData.SizeInPoints = 8
                UltraSchedulePrintDocument1.Print()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "MOUSE ACTIONS"
    ''' <summary>
    ''' One double-click handler serves four schedule views. In chooser mode, double-clicking an
    ''' appointment confirms the choice and double-clicking empty space is ignored. Otherwise an
    ''' appointment is edited, or a new one is added when the click missed every appointment.
    ''' </summary>
    Private Sub UltraDayView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraDayView1.MouseDoubleClick, UltraWeekView1.MouseDoubleClick, UltraMonthViewSingle1.MouseDoubleClick, ultraTimelineView1.MouseDoubleClick
        Try
            'test-ako se klikne van appointment-a
            Dim p As New Point(e.X, e.Y)
            Dim appPoint As Infragistics.Win.UltraWinSchedule.Appointment

            Try
                ' Each view wired to this handler runs its own hit test.
                If (sender.Equals(UltraDayView1)) Then
                    appPoint = UltraDayView1.GetAppointmentFromPoint(p)

                ElseIf (sender.Equals(UltraWeekView1)) Then
                    appPoint = UltraWeekView1.GetAppointmentFromPoint(p)

                ElseIf (sender.Equals(UltraMonthViewSingle1)) Then
                    appPoint = UltraMonthViewSingle1.GetAppointmentFromPoint(p)

                ElseIf (sender.Equals(ultraTimelineView1)) Then
                    ' The timeline view exposes its hit test as AppointmentFromPoint, not
                    ' GetAppointmentFromPoint.
                    appPoint = ultraTimelineView1.AppointmentFromPoint(p)

                End If

            Catch ex As Exception
                ' A failed hit test is logged and leaves appPoint as Nothing. Outside chooser mode
                ' that means the double-click falls through to adding a new appointment.
                Mod_Log.ErrorFileWrite(ex.ToString)
            End Try

            If Me.m_IsChoseForm Then
                If Not appPoint Is Nothing Then
                    Me.btnChose_Click(Nothing, Nothing)
                End If
            Else

                If Not appPoint Is Nothing Then
                    Me.EditAppointment(appPoint)
                Else
                    AddApointment()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' A right-click first moves the calendar's active day, day selection and appointment selection
    ''' to the clicked spot. The context menu then acts on what is under the cursor.
    ''' </summary>
    Private Sub UltraDayView1_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraDayView1.MouseDown
        Try

            If (e.Button = Windows.Forms.MouseButtons.Right) Then
                'Make the right mouse click always apply to the day and
                'the appointment we right clicked. Otherwise we would get
                'multiple or incorrect selections, since the click which
                'shows the context menu isn't actually processed by ultraCalendarInfo1.
                '
                Dim clickedDay As Infragistics.Win.UltraWinSchedule.Day
                Dim clickedAppointment As Infragistics.Win.UltraWinSchedule.Appointment

                Try
                    ' If the day lookup throws, for example because no visible day is under the
                    ' cursor, the handler exits without changing any selection.
                    clickedDay = UltraDayView1.GetVisibleDayFromPoint(e.X, e.Y).Day

                Catch ex As Exception
                    Exit Sub
                End Try


                If ((Not clickedDay Is Nothing)) Then

                    UltraCalendarInfo1.ActiveDay = clickedDay

                    ' An existing multi-day selection that already contains the clicked day is
                    ' kept. Otherwise it is replaced by the clicked day alone.
                    If Not clickedDay.Selected Then
                        UltraCalendarInfo1.SelectedDateRanges.Clear()
                        clickedDay.Selected = True
                    End If

                End If

                clickedAppointment = UltraDayView1.GetAppointmentFromPoint(e.X, e.Y)
                If ((Not clickedAppointment Is Nothing)) Then
                    ' The same rule applies to appointments: an already selected appointment keeps
                    ' the current selection, and an unselected one becomes the only selection.
                    If Not clickedAppointment.Selected Then
                        UltraCalendarInfo1.SelectedAppointments.Clear()
                        clickedAppointment.Selected = True
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The context-menu items forward to the same routines as the buttons, so adding, deleting and
    ''' editing behave the same from either place.
    ''' </summary>
    Private Sub AddReservarionItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddReservarion.Click
        Me.AddApointment()
    End Sub

    Private Sub DeleteAppointmentMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAppointmentMenu.Click
        Me.btnDelete_Click(Nothing, Nothing)
    End Sub

    Private Sub EditAppointmentMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAppointmentMenu.Click
        Me.EditAppointment()
    End Sub
#End Region

    Private Sub ultraTimelineView1_SelectedDateTimeRangeChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.SelectedDateTimeRangeChangingEventArgs)

    End Sub


    ''' <summary>
    ''' Prepares fonts, image size, column rectangles, string formats and default margins for custom
    ''' page printing. Every rectangle is computed from the page's MarginBounds.
    ''' </summary>
    Public Sub Set_ALL_CONFIG_PARAMS(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try

            'FORMATI FONTOVA
            Me.v_Font_Small = New Font("Tahoma", 8, FontStyle.Regular)

            Me.v_Font_Normal = New Font("Tahoma", 9, FontStyle.Regular)
            Me.v_Font_Bold_1 = New Font("Tahoma", 10, FontStyle.Bold)
            Me.v_Font_Bold_2 = New Font("Tahoma", 11, FontStyle.Bold)

            Me.ImageAlignIndex = 1


            'POSTAVLJANJE VELICINE I POZICIJE SLIKE
            Me.ImageSize_Width = 100
            Me.ImageSize_Heigth = 100


            Dim temp_Offset As Integer
            ' The Double result of the division is rounded when stored in an Integer. A margin
            ' width of 750 gives 75, and 751 gives 75 as well.
            temp_Offset = e.MarginBounds.Width / 10

            '************************************************************************
            'DEFINISANJE HORIZONTALNIH POZICIJA 1/2 - 1/2
            '************************************************************************

            Me.v_Rect_FullLine.X = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            Me.v_Rect_FullLine.Y = 0
            Me.v_Rect_FullLine.Width = e.MarginBounds.Width
            Me.v_Rect_FullLine.Height = 0

            Me.v_Rect_Left.X = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            Me.v_Rect_Left.Y = 0
            ' CInt rounds halves to even. A width of 750 splits 375/375, and 751 gives a left
            ' width of 376 (375.5 rounds to even) with 375 left over for the right.
            Me.v_Rect_Left.Width = CInt(e.MarginBounds.Width / 2)
            Me.v_Rect_Left.Height = 0

            Me.v_Rect_Right.X = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + Me.v_Rect_Left.Width
            Me.v_Rect_Right.Y = 0
            ' The right width is whatever remains up to the right margin edge, so the two halves
            ' always add up to the full margin width.
            Me.v_Rect_Right.Width = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + e.MarginBounds.Width - Me.v_Rect_Right.X
            Me.v_Rect_Right.Height = 0


            '************************************************************************
            'DEFINISANJE HORIZONTALNIH POZICIJA 2/4 - 1/4 - 1/4
            '************************************************************************
            Me.v_Rect_3Col_1.X = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            Me.v_Rect_3Col_1.Y = 0
            ' Columns take 5/10 and 2/10 of the width, and the third gets the remainder. At width
            ' 750 the widths are 375, 150 and 225. At 751 they are 375, 150 and 226.
            Me.v_Rect_3Col_1.Width = 5 * temp_Offset
            Me.v_Rect_3Col_1.Height = 0

            Me.v_Rect_3Col_2.X = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + Me.v_Rect_3Col_1.Width
            Me.v_Rect_3Col_2.Y = 0
            Me.v_Rect_3Col_2.Width = 2 * temp_Offset
            Me.v_Rect_3Col_2.Height = 0

            Me.v_Rect_3Col_3.X = Me._LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + Me.v_Rect_3Col_1.Width + Me.v_Rect_3Col_2.Width
            Me.v_Rect_3Col_3.Y = 0
            Me.v_Rect_3Col_3.Width = e.MarginBounds.Width - Me.v_Rect_3Col_1.Width - Me.v_Rect_3Col_2.Width
            Me.v_Rect_3Col_3.Height = 0

            ' Unlike the text rectangles, the image X does not include MarginBounds.Left.
            Me.v_Rect_Image.X = Me._LEFT_MARGIN_DRIVER_POS
            Me.v_Rect_Image.Y = 0
            Me.v_Rect_Image.Width = 100
            Me.v_Rect_Image.Height = 100


            Me.strFormat_CENTERED.Alignment = StringAlignment.Center
            Me.strFormat_CENTERED.Trimming = StringTrimming.Character

            Me.strFormat_LEFT.Trimming = StringTrimming.Character

            ' This sets text direction, not Alignment, to produce right-aligned output.
            Me.strFormat_RIGHT.FormatFlags = StringFormatFlags.DirectionRightToLeft
            Me.strFormat_RIGHT.Trimming = StringTrimming.Character

            ' These margins change the document's default page settings. The rectangles above were
            ' already computed from this call's MarginBounds, so the new margins do not affect
            ' them.
            Me.PrintDocument1.DefaultPageSettings.Margins.Left = 40
            Me.PrintDocument1.DefaultPageSettings.Margins.Right = 40
            Me.PrintDocument1.DefaultPageSettings.Margins.Top = 40
            Me.PrintDocument1.DefaultPageSettings.Margins.Bottom = 40

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

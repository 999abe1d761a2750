' Handles the buttons, toolbar, filter panels and list grid of the calendar form. Each filter
' picker opens a modal list dialog and copies the chosen name into both m_Filter and a label, then
' stores the ID in m_Filter and calls LoadData. Find also calls LoadData, then scans
' UltraCalendarInfo1.Appointments, keeping sFindText and iFindPosition between clicks. Delete
' sends the request through a frm_BASE_DB_Get dialog and removes the appointment from the calendar
' only if the dialog reports success. Print passes m_dtKalendar and m_FilterIspis to the report
' form. Delete expects each appointment's DataKey to be a KalendarInfo.
Imports Microsoft.Reporting.WinForms
Imports MERLIN.Controls
Imports MERLIN.Export
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class frm_CRM_Kalendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values the toolbar assigns to ViewStyle; GRID is chosen by the "Lista" tool.
    ''' </summary>
    Public Enum ViewStyleEnum As Integer
        Day = 0
        WorkWeek = 1
        Week = 2
        Month = 3
        GRID = 4
    End Enum

    ''' <summary>
    ''' Deletes exactly one selected appointment. Selecting none or several only shows a message.
    ''' Only type 6 is deleted; the other listed types do nothing.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        With UltraCalendarInfo1
            Dim TMP As Int32 = .SelectedAppointments.Count

            If TMP > 1 Then
                MsgBox("Označite samo jedan događaj koji želite izbrisati.", vbOKOnly, "Greška!")
            ElseIf TMP = 0 Then
                MsgBox("Morate označiti događaj koji želite izbrisati.", vbOKOnly, "Greška!")
            Else
                Try
                    ' The cast throws if DataKey is not a KalendarInfo; the Catch below then logs
                    ' the error.
                    Dim KI As KalendarInfo = .SelectedAppointments(0).DataKey

                    Select Case KI.TIP_ID
                        Case 6
                            ' Built from the integer ID; only its ID is read afterwards.
                            Dim oKE As New CRM_KalendarEvent(KI.ID_INT)


                            ' Only one appointment is selected here, so the count shown is always
                            ' 1.
                            If MsgBox("Označili ste " & CStr(.SelectedAppointments.Count) &
                                   " događaja. Jeste li sigurni da ih sve želite izbrisati?",
                                   MsgBoxStyle.YesNo, "Potvrda?") = MsgBoxResult.No Then
                                Exit Sub
                            Else
                                Dim oBazaE As New frm_BASE_DB_Get()
                                ' A new event carrying only the ID is the data passed with action
                                ' 554. The dialog performs the action modally and reports the
                                ' result through isOK.
                                Dim oKE_B As New CRM_KalendarEvent()
                                oKE_B.ID = oKE.ID
                                oBazaE.SetAction(554, oKE_B)
                                oBazaE.ShowDialog()

                                ' The appointment leaves the calendar only after the database step
                                ' succeeds. On failure it stays, and the dialog's error text is
                                ' shown.
                                If oBazaE.isOK Then
                                    UltraCalendarInfo1.Appointments.Remove(.SelectedAppointments(0))
                                Else
                                    MessageBox.Show(oBazaE.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                                ' The dialog was shown with ShowDialog, so it must be disposed
                                ' explicitly.
                                oBazaE.Dispose()
                            End If

                        ' Types 3, 2, 4 and 1 fall through with no action.
                        Case 3

                        Case 2

                        Case 4

                        Case 1


                    End Select

                Catch ex As Exception
                    ' Errors are written to the error file, not shown to the user.
                    ErrorFileWrite(ex.ToString)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Find-next over appointment subject, description and location, case-insensitive. Each click
    ''' continues after the previous hit and wraps to the start. LoadData runs first, so every
    ''' search works on freshly loaded data.
    ''' </summary>
    Private Sub btnFind2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try

            Dim iPocetakPronalaskaOrg As Integer
            Dim i As Integer

            LoadData()
            ' An empty search box still reloads but searches nothing.
            If Me.txtFind.Text = "" Then Exit Sub

            ' Changing the search text restarts the scan at the first appointment.
            If sFindText <> Me.txtFind.Text.ToLower Then
                iFindPosition = 0
            End If

            iPocetakPronalaskaOrg = 0
            sFindText = Me.txtFind.Text.ToLower

            ' At most two passes run: from the saved position to the end, then from 0. Example: 10
            ' appointments with matches at 3 and 7. Clicks select 3 (position 4), then 7 (position
            ' 8). The next click finds nothing in 8–9, resets to 0 and selects 3 on the second
            ' pass.
            While iPocetakPronalaskaOrg < 2

                For i = iFindPosition To UltraCalendarInfo1.Appointments.Count - 1

                    ' VB's Or evaluates all three conditions, so every text property is lowered
                    ' even when the subject already matches.
                    If UltraCalendarInfo1.Appointments.Item(i).Subject.ToLower.IndexOf(sFindText) > -1 Or
                        UltraCalendarInfo1.Appointments.Item(i).Description.ToLower.IndexOf(sFindText) > -1 Or
                        UltraCalendarInfo1.Appointments.Item(i).Location.ToLower.IndexOf(sFindText) > -1 Then
                        UltraCalendarInfo1.Appointments.Item(i).Selected = True
                        UltraCalendarInfo1.Appointments.Item(i).Visible = True

                        ' Selecting the day and making it active brings the found appointment into
                        ' view.
                        UltraCalendarInfo1.Appointments.Item(i).Day.Selected = True
                        UltraCalendarInfo1.ActiveDay = UltraCalendarInfo1.Appointments.Item(i).Day
                        iFindPosition = i + 1
                        Exit Sub
                    End If
                Next
                iFindPosition = 0
                ' i is 0 after the For only when the scan began at 0 on an empty collection. That
                ' ends the search at once instead of making a second empty pass.
                If i = 0 Then
                    iPocetakPronalaskaOrg = 2
                Else
                    iPocetakPronalaskaOrg = iPocetakPronalaskaOrg + 1
                End If

            End While

        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the calendar view by tool key. "Podsjetnici" and unknown keys change nothing, and
    ''' exceptions are ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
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
                Case "Podsjetnici"

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbTipKalendara_CheckedChanged(sender As Object, e As EventArgs) Handles cbTipKalendara.CheckedChanged
        ' The type filter panel shows only while its checkbox is checked.
        panTipKalendara.Visible = cbTipKalendara.Checked
    End Sub

    ''' <summary>
    ''' Picks a calendar type for the filter. Cancel leaves m_Filter and the label unchanged and
    ''' skips reloading.
    ''' </summary>
    Private Sub btnListKalendarTip_Click(sender As Object, e As EventArgs) Handles btnListKalendarTip.Click
        Try
            Dim oForm As New frm_CRM_KalendarTipLista_ORIG(True)

            If (oForm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                m_Filter.TIP = oForm.CHOSED_NAME
                lblTipKalendara.Text = oForm.CHOSED_NAME
                m_Filter.TIP_ID = oForm.CHOSED_ID
                LoadData()
            End If

        Catch ex As Exception
            ' The caption comes from SetControlStatic with key BASE_ERROR.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdItems_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' Only the start-date column is styled as a button, so only it opens the event's
            ' detail, by the row's KAL_ID.
            If e.Cell.Column.Key = "KAL_DATUM_START" Then
                ShowKalendarDetail(CInt(GetValue(e.Cell.Row, "KAL_ID")))
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)

            ' Two header lines leave room for the captions below that contain vbNewLine.
            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' A button style plus blue, bold, underlined text makes the start date look like a
            ' link; the click is handled in grdItems_ClickCellButton.
            Me.grdItems.DisplayLayout.Bands(0).Columns("KAL_DATUM_START").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            Me.grdItems.DisplayLayout.Bands(0).Columns("KAL_DATUM_START").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("KAL_DATUM_START").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("KAL_DATUM_START").CellAppearance.ForeColor = Color.Blue

            GridSettingsColumns(grdItems, "KAL_DATUM_START", "Početak ", 80, 0, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "KAL_DATUM_STOP", "Kraj ", 80, 1, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "KAL_NASLOV", "Naslov", 120, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KAL_LOKACIJA", "Lokacija", 100, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KT_NAME", "Tip događaja", 100, 4, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KORISNIK_DODJELJEN", "Korisnik", 120, 5, Infragistics.Win.HAlign.Left, Nothing)

            GridSettingsColumns(grdItems, "KAL_DATUM_PODSJETNIK", "Datum" & vbNewLine & "podsjetnika", 80, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy.  HH:mm")
            GridSettingsColumns(grdItems, "CompanyName", "Firma", 90, 7, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "Kontakt", "Datum" & vbNewLine & "Kontakt", 90, 7, Infragistics.Win.HAlign.Left, Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraWeekView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraWeekView1.Click

    End Sub

    Private Sub UltraMonthViewSingle1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraMonthViewSingle1.Click

    End Sub
    ''' <summary>
    ''' Asks for the grouping, then shows a report preview or prints directly, depending on a user
    ''' setting.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' The grouping: OK by date, Yes by date and the assigned user.
            Dim oOptions As New frm_CRM_KalendarPrintOptions
            Dim eGroup As DialogResult = oOptions.ShowDialog()
            ' Any result other than OK or Yes, such as Cancel, aborts printing.
            If eGroup <> DialogResult.OK AndAlso eGroup <> DialogResult.Yes Then Exit Sub
            Dim oForm As New frm_BASE_Report()
            ' With preview on, the report goes into the viewer's own LocalReport. Otherwise it is
            ' built in a separate LocalReport and printed without showing the form. Errors on
            ' either path are shown to the user.
            If My.Settings.ShowReportPreview Then
                oForm.Isp_KalendarList(oForm.rptViewer.LocalReport, m_dtKalendar, m_FilterIspis, eGroup = DialogResult.Yes)
                oForm.ShowDialog()
            Else
                ' A standalone LocalReport lets the report be rendered and printed without a
                ' viewer on screen.
                Dim lr As LocalReport = New LocalReport()
                oForm.Isp_KalendarList(lr, m_dtKalendar, m_FilterIspis, eGroup = DialogResult.Yes)
                Dim oPrint As New cls_PrintReport()
                oPrint.PrintReport(lr, 1, "", "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub UltraDayView1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' determine whether a mouse-double-click occurred within an appointment area.
            Dim point As New Point(e.X, e.Y)
            Dim appointment As Infragistics.Win.UltraWinSchedule.Appointment = UltraDayView1.GetAppointmentFromPoint(point)

            If appointment IsNot Nothing Then
                EditAppointment(appointment)
            Else
                ' if a mouse-double-click occurred on a day, start a new appointment...
                Dim day As Infragistics.Win.UltraWinSchedule.Day = UltraDayView1.GetVisibleDayFromPoint(point).Day

                ' A new appointment starts only when the point falls on a day.
                If day IsNot Nothing Then NewAppointment(day)
            End If

        Catch ex As Exception
            ' Errors are logged to the error file only.
            ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Right-click selects the day and appointment under the pointer before any follow-up action.
    ''' </summary>
    Private Sub UltraDayView1_MouseDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' if a right-click occurred on a day, select it
            Dim visibleDay As Infragistics.Win.UltraWinSchedule.VisibleDay = UltraDayView1.GetVisibleDayFromPoint(e.X, e.Y)
            Dim day As Infragistics.Win.UltraWinSchedule.Day = Nothing
            If visibleDay IsNot Nothing Then day = visibleDay.Day

            If day IsNot Nothing Then
                ' set it as the active day
                UltraCalendarInfo1.ActiveDay = day

                ' select the day
                If day.Selected = False Then
                    ' Clearing the ranges first leaves only the clicked day selected.
                    UltraCalendarInfo1.SelectedDateRanges.Clear()
                    day.Selected = True
                End If
            End If

            ' if a right-click occurred on an appointment, select it
            Dim appt As Infragistics.Win.UltraWinSchedule.Appointment = UltraDayView1.GetAppointmentFromPoint(e.X, e.Y)

            If appt IsNot Nothing Then

                ' select the appointment
                If appt.Selected = False Then
                    ' Clearing first leaves a single selected appointment, which is the state
                    ' btnDelete_Click requires.
                    UltraCalendarInfo1.SelectedAppointments.Clear()
                    appt.Selected = True
                End If
            End If
        End If

    End Sub

    Private Sub chk_LoadReminders_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LoadReminders.CheckedChanged
        ' Toggling reminders reloads the calendar with the new setting.
        LoadData()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        ' Each filter checkbox shows or hides its own panel.
        panCompany.Visible = cbCompany.Checked
    End Sub

    Private Sub cbContact_CheckedChanged(sender As Object, e As EventArgs) Handles cbContact.CheckedChanged
        panContact.Visible = cbContact.Checked
    End Sub

    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    Private Sub cbKorisnik_CheckedChanged(sender As Object, e As EventArgs) Handles cbKorisnik.CheckedChanged
        panKorisnik.Visible = cbKorisnik.Checked
    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            ' The chosen company is read from the list's active row after the dialog closes. If no
            ' row is active, the filter is left as it was.
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.CompanyName = GetValue(frm.grdItems.ActiveRow, "CompanyName")
                    lblCompany.Text = GetValue(frm.grdItems.ActiveRow, "CompanyName")
                    m_Filter.CompanyID = GetValue(frm.grdItems.ActiveRow, "COMPANY_ID")
                    LoadData()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list is opened with the current company filter's ID and name.
            Dim frm As New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.ContactName = GetValue(frm.grdItems.ActiveRow, "Kontakt")
                    lblContact.Text = GetValue(frm.grdItems.ActiveRow, "Kontakt")
                    m_Filter.ContactID = GetValue(frm.grdItems.ActiveRow, "ID")
                    LoadData()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            ' Same pattern as the company picker: the active row's user name and USR_ID go into
            ' the filter, then the calendar reloads.
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.Korisnik = GetValue(frm.grdItems.ActiveRow, "Korisnik")
                    lblKorisnik.Text = GetValue(frm.grdItems.ActiveRow, "Korisnik")
                    m_Filter.KorisnikID = GetValue(frm.grdItems.ActiveRow, "USR_ID")
                    LoadData()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' Opens the company detail only when a company filter is set (ID above 0). Errors are
            ' ignored.
            If m_Filter.CompanyID > 0 Then Call ShowCompanyDetail(m_Filter.CompanyID)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Opens the contact read-only when ContactID differs from its type's default value.
            If Not m_Filter.ContactID.Equals(Nothing) Then Call ShowContactDetail(m_Filter.ContactID, CONTACT_MODE.READ_ONLY_CONTACT, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblKorisnik_Click(sender As Object, e As EventArgs) Handles lblKorisnik.Click
        Try
            ' Opens the user detail only when a user filter is set (ID above 0).
            If m_Filter.KorisnikID > 0 Then Call ShowUserDetail(m_Filter.KorisnikID)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        ' Enter runs the find handler directly. The handler ignores its arguments, so passing
        ' Nothing is harmless.
        If e.KeyCode = Keys.Enter Then btnFind2_Click(Nothing, Nothing)
    End Sub
End Class

''' <summary>
''' Key attached to each calendar appointment. TIP_ID selects the delete branch, and ID_INT
''' identifies the record in the database.
''' </summary>
Public Structure KalendarInfo
    Public TIP_ID As Integer
    Public ID_INT As Integer
    Public ID_GUID As Global.System.Guid

    ''' <summary>
    ''' Sets all three fields from the arguments in order: type ID, integer ID, GUID.
    ''' </summary>
    Public Sub New(ByVal iTipID As Integer, ByVal iID As Integer, ByVal gID As Global.System.Guid)
        TIP_ID = iTipID
        ID_INT = iID
        ID_GUID = gID

    End Sub
End Structure

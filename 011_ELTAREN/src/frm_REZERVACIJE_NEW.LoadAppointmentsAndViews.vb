' Fills the schedule control's appointment list from the m_Reservations rows, switches which
' calendar view, grid and toolbar tools are shown, and edits or deletes the chosen reservation.
' The flag m_RER_OBJECT_TYPE picks one of two column sets when appointments are built. The same
' flag later decides how EditAppointment and the delete handler use the integer DataKey they read
' back from an appointment or grid row. Assigning the ViewStyle property stores the mode and calls
' ChangeView. A successful edit or delete re-runs btnFind_Click so that the shown data is
' refreshed.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every appointment from scratch, so calling it again after the rows change never
    ''' leaves stale or duplicate entries. Only type 0 and type 1 add anything; for any other
    ''' m_RER_OBJECT_TYPE the calendar is simply left empty.
    ''' </summary>
    Public Sub LoadAppointments()
        Try
            Call ClearAllAppointments()
            UltraCalendarInfo1.Appointments.Clear()
            Dim oAp As Infragistics.Win.UltraWinSchedule.Appointment

            Dim iReservationCnt As Integer

            ' Type 0 rows use the RR_ columns and carry a color and an all-day flag, while type 1
            ' rows use the RS_ columns and are always yellow timed appointments.
            If m_RER_OBJECT_TYPE = 0 Then
                '-----> Start Loading Appointments
                For iReservationCnt = 0 To m_Reservations.Rows.Count - 1
                    ' Each row has its own Try, so a row whose dates or flags fail conversion (for
                    ' example a null value passed to CDate or CBool) is logged and skipped while
                    ' the remaining rows still load.
                    Try
                        oAp = New Infragistics.Win.UltraWinSchedule.Appointment(CDate(GetValue(m_Reservations.Rows(iReservationCnt), "RR_DATUM_START")), CDate(GetValue(m_Reservations.Rows(iReservationCnt), "RR_DATUM_STOP")))

                        ' Example: with partner X, resource Y and user Z, index group 1 gives "X
                        ' -Y" and any other value gives "X - Z"; a non-empty RR_OPIS of "N" then
                        ' makes it "X -Y - N".
                        If G_Postavke_LOCAL.REZ_INDEX_GROUP = 1 Then
                            oAp.Subject = GetValue(m_Reservations.Rows(iReservationCnt), "PARTNER_NAME") + " -" + GetValue(m_Reservations.Rows(iReservationCnt), "RRS_NAME")
                        Else
                            oAp.Subject = GetValue(m_Reservations.Rows(iReservationCnt), "PARTNER_NAME") + " - " + GetValue(m_Reservations.Rows(iReservationCnt), "KORISNIK_DODJELJEN")
                        End If

                        If GetStringValue(m_Reservations.Rows(iReservationCnt), "RR_OPIS") <> "" Then oAp.Subject = oAp.Subject + " - " + GetValue(m_Reservations.Rows(iReservationCnt), "RR_OPIS")

                        oAp.Description = GetValue(m_Reservations.Rows(iReservationCnt), "RR_OPIS")
                        ' CBool fails on a null value, which drops the whole row into the Catch
                        ' below.
                        oAp.AllDayEvent = CBool(GetValue(m_Reservations.Rows(iReservationCnt), "RR_IS_ALL_DAY_EVENT"))


                        ' RR_ID is stored as the key, and EditAppointment and the delete handler
                        ' convert it back with CInt to find the record.
                        oAp.DataKey = GetValue(m_Reservations.Rows(iReservationCnt), "RR_ID")

                        ' Appointments can be dragged or resized only when the local setting
                        ' allows it; otherwise they are locked.
                        If G_Postavke_LOCAL.REZ_ALLOW_DROP_RESIZE = True Then
                            oAp.Locked = False
                        Else
                            oAp.Locked = True
                        End If


                        ' A header color of -1 means no color is applied, and the appointment
                        ' keeps the control's default appearance.
                        Dim iColor As Integer = CInt(GetValue(m_Reservations.Rows(iReservationCnt), "RRS_HEADER_COLOR"))
                        If iColor = -1 Then
                        Else
                            SetColor(oAp, iColor)
                        End If
                        ' OwnerKey decides which owner row the appointment appears under: the
                        ' resource id when m_GroupIndex is 0, otherwise the assigned user id.
                        If m_GroupIndex = 0 Then
                            oAp.OwnerKey = GetValue(m_Reservations.Rows(iReservationCnt), "RR_RES_ID")
                        Else
                            m_GroupIndex = 1
                            oAp.OwnerKey = GetValue(m_Reservations.Rows(iReservationCnt), "RR_KOR_ID_DODJELJEN")
                        End If

                        UltraCalendarInfo1.Appointments.Add(oAp)
                    Catch ex As Exception
                        Call ErrorFileWrite(ex.ToString)
                    End Try

                Next

            ElseIf m_RER_OBJECT_TYPE = 1 Then

                For iReservationCnt = 0 To m_Reservations.Rows.Count - 1
                    Try
                        ' Type 1 rows take their range from RS_DATE_START and RS_DATE_STOP and
                        ' always have AllDayEvent set to False.
                        oAp = New Infragistics.Win.UltraWinSchedule.Appointment(CDate(GetValue(m_Reservations.Rows(iReservationCnt), "RS_DATE_START")), CDate(GetValue(m_Reservations.Rows(iReservationCnt), "RS_DATE_STOP")))

                        ' Example: user U with description D gives "U -D" (no space after the
                        ' dash), and with an empty description the subject is just "U".
                        If GetStringValue(m_Reservations.Rows(iReservationCnt), "RS_DESCRIPTION") = "" Then
                            oAp.Subject = GetValue(m_Reservations.Rows(iReservationCnt), "USER_ASIGNED")
                        Else
                            oAp.Subject = GetValue(m_Reservations.Rows(iReservationCnt), "USER_ASIGNED") + " -" + GetValue(m_Reservations.Rows(iReservationCnt), "RS_DESCRIPTION")
                        End If



                        oAp.Description = GetValue(m_Reservations.Rows(iReservationCnt), "RS_DESCRIPTION")
                        oAp.AllDayEvent = False


                        oAp.DataKey = GetValue(m_Reservations.Rows(iReservationCnt), "RS_ID")

                        If G_Postavke_LOCAL.REZ_ALLOW_DROP_RESIZE = True Then
                            oAp.Locked = False
                        Else
                            oAp.Locked = True
                        End If

                        ' Type 1 appointments are always grouped under their resource id, whatever
                        ' m_GroupIndex is.
                        oAp.OwnerKey = GetValue(m_Reservations.Rows(iReservationCnt), "RS_RES_ID")
                        oAp.Appearance.BackColor = Color.Yellow
                        UltraCalendarInfo1.Appointments.Add(oAp)
                    Catch ex As Exception
                        Call ErrorFileWrite(ex.ToString)
                    End Try

                Next
            End If
        Catch ex As Exception
            ' Errors outside a single row, such as a failure while clearing, are only written to
            ' the error file and are not shown to the user.
            Call ErrorFileWrite(ex.ToString)
        End Try

    End Sub
    Private Sub ClearAllAppointments()

        UltraCalendarInfo1.Appointments.Clear()

    End Sub
    ''' <summary>
    ''' Setting this property is what switches the screen, because the setter calls ChangeView
    ''' straight after storing the value; the getter just returns the stored mode.
    ''' </summary>
    Private Property ViewStyle() As ViewStyleEnum
        Get
            Return mvarViewStyle
        End Get
        Set(ByVal Value As ViewStyleEnum)
            mvarViewStyle = Value
            ChangeView(mvarViewStyle)
        End Set
    End Property
    ''' <summary>
    ''' Shows exactly one of the timeline, day, week or single-month views, or the grid. Except in
    ''' grid mode it also shows the multi-month navigator and the side panel, resets the date
    ''' selection for the new mode and sets which toolbar tools are visible.
    ''' </summary>
    Private Sub ChangeView(ByVal NewView As ViewStyleEnum)
        Dim intDayOffset As Integer
        Dim dtmThisDay As DateTime
        Dim oDay As Infragistics.Win.UltraWinSchedule.Day
        Dim dtmStartWeek As Date


        Select Case NewView
            Case ViewStyleEnum.TIME_LINE
                ultraTimelineView1.Visible = True
                UltraDayView1.Visible = False
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True
                SplitContainer3.Panel2Collapsed = False
                grdItems.Visible = False
                ' Clearing the ranges and then selecting only the active day makes the timeline
                ' and day views show that single day.
                UltraCalendarInfo1.SelectedDateRanges.Clear()
                UltraCalendarInfo1.ActiveDay.Selected = True
                UltraToolbarsManager1.Tools("Dnevni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Radni tjedan").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Tjedni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Dnevni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Mjesecni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SEARCH_FREE_RESOURCE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SETTINGS").SharedProps.Visible = False


            Case ViewStyleEnum.Day
                ultraTimelineView1.Visible = False
                UltraDayView1.Visible = True
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True
                SplitContainer3.Panel2Collapsed = False
                grdItems.Visible = False
                UltraCalendarInfo1.SelectedDateRanges.Clear()
                UltraCalendarInfo1.ActiveDay.Selected = True

                UltraToolbarsManager1.Tools("Dnevni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("Tjedni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("TIME_LINE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Mjesecni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("GUI").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SEARCH_FREE_RESOURCE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SETTINGS").SharedProps.Visible = False


            Case ViewStyleEnum.WorkWeek
                ultraTimelineView1.Visible = False
                UltraDayView1.Visible = False
                UltraWeekView1.Visible = True
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True
                SplitContainer3.Panel2Collapsed = False
                grdItems.Visible = False
                UltraCalendarInfo1.SelectedDateRanges.Clear()

                ' Starts from the first date of the active day's week, so the selection always
                ' covers a whole calendar week no matter which day is active.
                dtmStartWeek = UltraCalendarInfo1.ActiveDay.Week.FirstDate

                ' Example: offsets 0 to 6 cover seven days; if five of them are work days, those
                ' five are selected and the other two are deselected, which narrows the week view
                ' to the working days.
                For intDayOffset = 0 To 6
                    dtmThisDay = dtmStartWeek.AddDays(intDayOffset)
                    oDay = UltraCalendarInfo1.GetDay(dtmThisDay, True)

                    If oDay.DayOfWeek.IsWorkDay Then
                        oDay.Selected = True
                    Else
                        oDay.Selected = False
                    End If

                Next

                UltraToolbarsManager1.Tools("Dnevni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Tjedni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("TIME_LINE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Mjesecni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("GUI").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SEARCH_FREE_RESOURCE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SETTINGS").SharedProps.Visible = False

            Case ViewStyleEnum.Week
                ultraTimelineView1.Visible = False
                UltraDayView1.Visible = False
                UltraWeekView1.Visible = True
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True
                SplitContainer3.Panel2Collapsed = False
                grdItems.Visible = False
                UltraCalendarInfo1.SelectedDateRanges.Clear()

                dtmStartWeek = UltraCalendarInfo1.ActiveDay.Week.FirstDate

                ' Unlike WorkWeek, all seven days are selected, and the view then scrolls to the
                ' active day.
                For intDayOffset = 0 To 6
                    dtmThisDay = dtmStartWeek.AddDays(intDayOffset)
                    oDay = UltraCalendarInfo1.GetDay(dtmThisDay, True)

                    oDay.Selected = True
                Next
                UltraWeekView1.ScrollDayIntoView(UltraCalendarInfo1.ActiveDay.Date)

                UltraToolbarsManager1.Tools("Dnevni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Tjedni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("TIME_LINE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Mjesecni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("GUI").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SEARCH_FREE_RESOURCE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SETTINGS").SharedProps.Visible = False


            Case ViewStyleEnum.Month
                ultraTimelineView1.Visible = False
                UltraDayView1.Visible = False
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = True
                UltraMonthViewMulti1.Visible = True
                SplitContainer3.Panel2Collapsed = False
                grdItems.Visible = False
                ' Month mode leaves the date selection as it was and only scrolls the single-month
                ' view to the active day.
                UltraMonthViewSingle1.ScrollDayIntoView(UltraCalendarInfo1.ActiveDay.Date)

                UltraToolbarsManager1.Tools("Dnevni").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Tjedni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("TIME_LINE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("Mjesecni").SharedProps.Visible = True
                UltraToolbarsManager1.Tools("GUI").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SEARCH_FREE_RESOURCE").SharedProps.Visible = False
                UltraToolbarsManager1.Tools("SETTINGS").SharedProps.Visible = False


            ' Grid mode hides every calendar view and collapses Panel2. It changes neither the
            ' toolbar tools nor the selection, so these keep the state set by the previous mode.
            Case ViewStyleEnum.GRID
                ultraTimelineView1.Visible = False
                UltraDayView1.Visible = False
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = False
                grdItems.Visible = True
                SplitContainer3.Panel2Collapsed = True

        End Select

    End Sub
    Private Sub AddAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Call AddApointment()

    End Sub
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Call EditAppointment()

    End Sub
    ''' <summary>
    ''' Color.FromArgb reads the integer as packed alpha, red, green and blue bytes. Any exception
    ''' is swallowed, so a bad value leaves the default color and never stops LoadAppointments.
    ''' </summary>
    Public Sub SetColor(ByVal oAP As Infragistics.Win.UltraWinSchedule.Appointment, ByVal iColor As Integer)
        Try
            oAP.Appearance.BackColor = Color.FromArgb(iColor)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail dialog for the record behind the given appointment and refreshes the data
    ''' only when the dialog reports a change.
    ''' </summary>
    Public Sub EditAppointment(ByVal myAppointment As Infragistics.Win.UltraWinSchedule.Appointment)

        Try

            ' Clearing first leaves the edited appointment as the only selected one.
            UltraCalendarInfo1.SelectedAppointments.Clear()
            myAppointment.Selected = True


            ' DataKey holds RR_ID or RS_ID, depending on the type LoadAppointments used, so the
            ' same m_RER_OBJECT_TYPE branch must be taken here.
            Dim iRes_Key As Integer = CInt(myAppointment.DataKey)

            If m_RER_OBJECT_TYPE = 0 Then
                Dim rigo As New REZ_ResoutceRezervacija(iRes_Key)
                ' The change time is set on the loaded object before the dialog opens, so it goes
                ' to the dialog already stamped with the current time.
                rigo.DATUM_IZMJENJEN = Now

                ' The local setting chooses between two dialog forms; both are opened with the
                ' same record and the mode value 2.
                If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS = True Then
                    Dim frmx As New frm_REZ_RezervacijaItem2(rigo, 2)
                    ' The refresh runs when the dialog returns OK or when its ISChanged flag is
                    ' set, so a change can be picked up even if the dialog does not return OK.
                    If frmx.ShowDialog() = Windows.Forms.DialogResult.OK Or frmx.ISChanged = True Then
                        Call btnFind_Click(Nothing, Nothing)
                    End If
                    frmx.Dispose()

                Else
                    Dim frmx As New frm_REZ_RezervacijaItem(rigo, 2)
                    If frmx.ShowDialog() = Windows.Forms.DialogResult.OK Then

                        Call btnFind_Click(Nothing, Nothing)
                    End If
                    frmx.Dispose()
                End If

            ElseIf m_RER_OBJECT_TYPE = 1 Then

                ' Type 1 records are edited through Show_RS_Item_Detail, and its True result
                ' triggers the same refresh.
                If Show_RS_Item_Detail(iRes_Key, 2) = True Then
                    Call btnFind_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            ' Failures are only logged, so an edit that throws gives the user no message.
            ErrorFileWrite(ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Works out the acting user, checks the delete right, and then deletes either the active grid
    ''' row or the single selected calendar appointment, depending on which is visible.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim CURR_USER As BASE_User
        Try


            ' When this configuration flag is on, the user must type a code that is looked up as a
            ' user (action 123 with the trimmed text); otherwise the logged-in user is used.
            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then
                Try
                    Using frmx As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                    If frmx.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim frm_DB As New DRATATO.frm_BASE_DB_Get
                        frm_DB.SetAction(123, frmx.CHOSED_VALUE.Trim)
                        frm_DB.ShowDialog()

                        If frm_DB.isOK = True Then
                            ' Only a successful lookup sets CURR_USER; a failed lookup or a
                            ' cancelled prompt leaves the method, so CURR_USER is always set once
                            ' past this block.
                            CURR_USER = CType(frm_DB.ResObj, BASE_User)
                        Else
                            MessageBox.Show(frm_DB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frm_DB.Dispose()
                            Exit Sub
                        End If
                        frm_DB.Dispose()
                    Else
                        Exit Sub
                    End If
                    End Using
                Catch ex As Exception
                    Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Exit Sub
                End Try
            Else
                CURR_USER = G_Korisnik_Logged
            End If

            ' The user must be able to log in and must have either the delete-reservation right or
            ' admin rights, or the method stops with a message.
            If CURR_USER.CanUserLogin = True Then
                If CURR_USER.USR_CAN_DELETE_REZERVATION = True Or CURR_USER.IsAdmin = True Then
                Else
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The visible control decides the source of the id: the grid's active row, or the
            ' calendar's selected appointment.
            If grdItems.Visible = True Then

                If grdItems.ActiveRow Is Nothing = False Then

                    If MessageBox.Show("Jeste li sigurni da želite brisati odabrani unos?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim iCurrentId As Integer
                        If Me.m_RER_OBJECT_TYPE = 0 Then

                            ' Type 0 deletion goes through frm_BASE_DB_Get with action 306 and the
                            ' RR_ID; only a successful run refreshes the data and writes a log
                            ' entry under the acting user's id.
                            iCurrentId = CInt(GetValue(grdItems.ActiveRow, "RR_ID"))

                            Dim frm_DB As New frm_BASE_DB_Get
                            frm_DB.SetAction(306, iCurrentId)
                            frm_DB.ShowDialog()

                            If frm_DB.isOK = True Then
                                Call btnFind_Click(Nothing, Nothing)
                                frm_DB.SetAction(306, iCurrentId)
                                Call InsertLog(CURR_USER.ID, "Brisanje rezervacije broj: " & iCurrentId.ToString)

                            Else
                                MessageBox.Show(frm_DB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            frm_DB.Dispose()

                        ElseIf Me.m_RER_OBJECT_TYPE = 1 Then

                            iCurrentId = CInt(GetValue(grdItems.ActiveRow, "RS_ID"))

                            ' Type 1 records are deleted directly through RS_Item, without a log
                            ' entry.
                            Dim rs_ITEM As New RS_Item(iCurrentId)
                            rs_ITEM.Delete()
                            Call btnFind_Click(Nothing, Nothing)

                        End If

                    End If
                End If


            Else

                With UltraCalendarInfo1
                    ' Deletion needs exactly one selected appointment; with none or more than one,
                    ' a message is shown and nothing is deleted.
                    Select Case .SelectedAppointments.Count
                        Case Is > 1
                            MsgBox("Označite samo jedan događaj koji želite izbrisati.", MsgBoxStyle.OkOnly, "Greška!")
                        Case Is = 0
                            MsgBox("Morate označiti događaj koji želite izbrisati.", MsgBoxStyle.OkOnly, "Greška!")
                        Case Else
                            Try


                                ' The key is read before the confirmation, so answering No exits
                                ' without any change.
                                Dim intKeyCode As Integer = CInt(UltraCalendarInfo1.SelectedAppointments(0).DataKey)

                                If MsgBox("Označili ste " & (.SelectedAppointments.Count) & " rezervaciju. Jeste li sigurni da ih sve želite izbrisati?", MsgBoxStyle.YesNo, "Potvrda?") = MsgBoxResult.No Then Exit Sub

                                ' The same type split as in the grid branch applies here, with the
                                ' key taken from the appointment's DataKey.
                                If Me.m_RER_OBJECT_TYPE = 0 Then


                                    Dim frm_DB As New frm_BASE_DB_Get
                                    frm_DB.SetAction(306, intKeyCode)
                                    frm_DB.ShowDialog()

                                    If frm_DB.isOK = True Then
                                        Call btnFind_Click(Nothing, Nothing)
                                        frm_DB.SetAction(306, intKeyCode)

                                        Call InsertLog(CURR_USER.ID, "Brisanje rezervacije broj: " & intKeyCode.ToString)
                                    Else
                                        MessageBox.Show(frm_DB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                    frm_DB.Dispose()

                                ElseIf m_RER_OBJECT_TYPE = 1 Then
                                    Dim oRes As New RS_Item(intKeyCode)
                                    oRes.Delete()
                                    Call btnFind_Click(Nothing, Nothing)
                                End If
                            Catch ex As Exception
                                ' Errors in the calendar branch are shown through GetErrorMessage,
                                ' while errors elsewhere in the method reach the outer handler
                                ' below.
                                MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End Try
                    End Select
                End With

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class

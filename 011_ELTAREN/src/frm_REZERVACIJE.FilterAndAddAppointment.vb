' Builds a reservation filter from date pickers, a search box and checkbox-gated pickers, and
' creates new reservations from whatever the calendar currently has selected. The constructor
' stores the passed BASE_FILTER in m_Filter and LoadFilter copies it into the controls. SetFilter
' later reads the controls back into m_Filter and rebuilds m_FilterIspis, a multi-line readable
' summary, through SetIspisFilter. The picker buttons open modal list forms and write the chosen
' ID and name into both m_Filter and a label. AddApointment takes dates and an owner from the
' first visible view, opens an edit dialog, and reruns btnFind_Click only when the dialog reports
' a change.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinSchedule
Imports System.Drawing.Drawing2D
Imports DRATATO

Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A criterion survives only when its checkbox is ticked and an ID was picked. For example, if
    ''' cbCompany is ticked but CompanyID is still 0, the company ID, name and label are all
    ''' cleared, so it acts as no filter. An exception leaves m_Filter partly updated, because the
    ''' fields are written one by one before the failing step.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' The summary is rebuilt on every call rather than appended to, so the period line is
            ' always its first line.
            m_FilterIspis = ""

            m_Filter.DateFrom = Mod_Main.DateToMinHour(dtStart.Value)
            m_Filter.DateTo = Mod_Main.DateToMaxHour(dtEnd.Value)
            SetIspisFilter("Razdoblje od " & Mod_Main.DateToString(m_Filter.DateFrom, False) & " do " & Mod_Main.DateToString(m_Filter.DateTo, False))

            ' Whitespace-only input counts as empty. FindString is stored trimmed, so "  Ana " is
            ' saved and shown as 'Ana'.
            If txtFind.Text.Trim <> "" Then
                m_Filter.FindString = txtFind.Text.Trim
                SetIspisFilter("Partner ili opis rezervacije sadrži: '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If


            If cbPoslJed.Checked = True And m_Filter.CompanyID_Proizvodjac > 0 Then
                SetIspisFilter("Poslovna jedinica: " & m_Filter.CompanyName_Proizvodjac)
            Else
                m_Filter.CompanyID_Proizvodjac = 0
                m_Filter.CompanyName_Proizvodjac = ""
                lblPoslJed.Text = ""
            End If

            If cbTipResursa.Checked = True And m_Filter.TIP_ID > 0 Then
                SetIspisFilter("Tip resursa: " & m_Filter.TIP)
            Else
                m_Filter.TIP_ID = 0
                m_Filter.TIP = ""
                lblTipResursa.Text = ""
            End If

            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            ' ContactID is compared with Nothing rather than 0, so whatever default its type has
            ' counts as no contact chosen.
            If cbContact.Checked = True And m_Filter.ContactID <> Nothing Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                m_Filter.ContactName = ""
                lblContact.Text = ""
            End If

            If cbKorisnik.Checked = True And m_Filter.KorisnikID <> 0 Then
                SetIspisFilter("Odgovorni korisnik: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                m_Filter.Korisnik = ""
                lblKorisnik.Text = ""
            End If

            If cbStatus.Checked = True And m_Filter.STATUS_ID <> 0 Then
                SetIspisFilter("Status: " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                m_Filter.STATUS = ""
                lblStatus.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#Region "FUNCTIONS"



    ''' <summary>
    ''' Appends one line to m_FilterIspis, putting a CRLF in front only when something non-blank is
    ''' already there. Calling it with "A" and then "B" gives "A" &amp; vbCrLf &amp; "B", and a
    ''' whitespace-only start gets no leading break.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbCrLf
            End If
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Unticking only hides the panel; the stale CompanyID is cleared later by SetFilter.
    ''' LoadFilter also sets Checked in code, which raises this event, and only while _LOAD_ACTIV is
    ''' False does ticking open the picker straight away.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If _LOAD_ACTIV = False And cbCompany.Checked = True Then
            Call btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbContact_CheckedChanged(sender As Object, e As EventArgs) Handles cbContact.CheckedChanged
        panContact.Visible = cbContact.Checked
        If _LOAD_ACTIV = False And cbContact.Checked = True Then
            Call btnListContacts_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbKorisnik_CheckedChanged(sender As Object, e As EventArgs) Handles cbKorisnik.CheckedChanged
        panKorisnik.Visible = cbKorisnik.Checked
        If _LOAD_ACTIV = False And cbKorisnik.Checked = True Then
            Call btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the dialog keeps the previous company. Dispose is called explicitly because a
    ''' form shown with ShowDialog is hidden, not disposed, when it closes. It is skipped if an
    ''' exception is thrown first.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = DialogResult.OK Then
                m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try

            ' The contact list is opened with the current company, which is 0 and empty when none
            ' is chosen.
            Dim frm As New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            If frm.ShowDialog = DialogResult.OK Then
                m_Filter.ContactName = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_Filter.ContactID = frm.CHOSED_CONTACT_ID

                ' Choosing a contact also overwrites the company with the contact's company,
                ' keeping the two consistent. If cbCompany is unticked, though, SetFilter then
                ' clears that company again and only the contact remains.
                m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = frm.CHOSED_COMPANY_ID

            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company picker: on OK the user name and ID go into m_Filter and
    ''' lblKorisnik, and on cancel the earlier choice stays.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog = DialogResult.OK Then
                m_Filter.Korisnik = frm.CHOSED_USER
                lblKorisnik.Text = frm.CHOSED_USER
                m_Filter.KorisnikID = frm.CHOSED_USER_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Pushes m_Filter into the controls. A positive ID ticks the checkbox, shows its panel and
    ''' fills its label, while zero or no value unticks the box and hides the panel without clearing
    ''' the label. Ticking raises the CheckedChanged handlers, which set panel visibility too.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.TIP_ID > 0 Then
                cbTipResursa.Checked = True
                panTip.Visible = True
                lblTipResursa.Text = m_Filter.TIP
            Else
                cbTipResursa.Checked = False
                panTip.Visible = False
            End If

            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            If m_Filter.ContactID <> Nothing Then
                cbContact.Checked = True
                panContact.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbContact.Checked = False
                panContact.Visible = False
            End If

            ' When a user filter is present, the filter object itself is changed here, with
            ' LOAD_REMINDERS forced to True.
            If m_Filter.KorisnikID > 0 Then
                cbKorisnik.Checked = True
                panKorisnik.Visible = True
                lblKorisnik.Text = m_Filter.Korisnik
                m_Filter.LOAD_REMINDERS = True
            Else
                cbKorisnik.Checked = False
                panKorisnik.Visible = False
            End If

            ' DateTime.MinValue marks a filter with no period. In that case the panel is hidden
            ' and the pickers keep their current values, which SetFilter will still read as the
            ' range.
            If Not m_Filter.DateFrom.Equals(DateTime.MinValue) Then
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                panDate.Visible = False
            End If

            ' An empty FindString leaves whatever text is already in txtFind.
            If m_Filter.FindString <> "" Then
                txtFind.Text = m_Filter.FindString
            End If

            If m_Filter.STATUS_ID > 0 Then
                cbStatus.Checked = True
                panStatus.Visible = True
                lblStatus.Text = m_Filter.STATUS
            Else
                cbStatus.Checked = False
                panStatus.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. Controls must exist before LoadFilter touches them, and m_Filter must be
    ''' set before LoadFilter reads it. The shared resource list is loaded only when G_RESOURCES is
    ''' still Nothing, and the owner table and its bindings are prepared before the first search.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER)
        Try
            InitializeComponent()

            m_Filter = oFilter
            LoadFilter()

            If G_RESOURCES Is Nothing Then Call mod_GLOBAL_REZERVACIJE_GUI.LoadResources()

            Call Create_OWNER_DataTable()
            Call SetBindingsOwner()

            ' REZ_INDEX_VIEW values 0 to 3 select Day, Week, Month and timeline. Any other value
            ' leaves ViewStyle as it was after InitializeComponent.
            If G_Postavke_LOCAL.REZ_INDEX_VIEW = 0 Then
                Me.ViewStyle = ViewStyleEnum.Day
            ElseIf G_Postavke_LOCAL.REZ_INDEX_VIEW = 1 Then
                Me.ViewStyle = ViewStyleEnum.Week
            ElseIf G_Postavke_LOCAL.REZ_INDEX_VIEW = 2 Then
                Me.ViewStyle = ViewStyleEnum.Month
            ElseIf G_Postavke_LOCAL.REZ_INDEX_VIEW = 3 Then
                Me.ViewStyle = ViewStyleEnum.TIME_LINE
            End If

            ' Runs the first search as soon as the form is built, so it opens already filled.
            Call btnFind2_Click(Nothing, Nothing)



        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' A KorisnikID of 0 means no user is selected, so there is nothing to show.
    ''' </summary>
    Private Sub lblKorisnik_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If m_Filter.KorisnikID <> 0 Then
                DRATATO.mod_Functions.ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the search box runs the same search that AddApointment triggers after an
    ''' edit.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' DaysOfYearLook is indexed by month and then day, so (7, 4) is 4 July. Each day takes a named
    ''' appearance from UltraCalendarLook1.Appearances, looked up by key.
    ''' </summary>
    Private Sub ShowHolidays()
        With UltraCalendarLook1
            .DaysOfYearLook(1, 1).Appearance = .Appearances("New Year's Day")
            .DaysOfYearLook(2, 14).Appearance = .Appearances("St. Valentine's Day")
            .DaysOfYearLook(3, 17).Appearance = .Appearances("St. Patrick's Day")
            .DaysOfYearLook(7, 4).Appearance = .Appearances("Independence Day")
            .DaysOfYearLook(10, 31).Appearance = .Appearances("Halloween")
            .DaysOfYearLook(12, 25).Appearance = .Appearances("Christmas")
            .DaysOfYearLook(12, 31).Appearance = .Appearances("New Year's Eve")
        End With
    End Sub

    ''' <summary>
    ''' ResetDaysOfYearLook clears every day-of-year look, not only the ones ShowHolidays set.
    ''' </summary>
    Private Sub HideHolidays()
        With UltraCalendarLook1
            .ResetDaysOfYearLook()
        End With
    End Sub

    ''' <summary>
    ''' An existing selected appointment blocks creation. Otherwise the logged-in user starts as
    ''' both creator and assignee, and the visible view's owner may override the assignee below.
    ''' </summary>
    Public Sub AddApointment()
        Try
            Dim oRez As New REZ_ResoutceRezervacija

            If UltraCalendarInfo1.SelectedAppointments.Count > 0 Then
                MessageBox.Show("Postoji rezervacija za odabrani preiod!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            oRez.KOR_ID = G_Korisnik_Logged.ID
            oRez.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
            oRez.KORISNIK_DODJELJEN = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

            ' Views are checked in a fixed order and the first visible one wins. Only the day view
            ' keeps the exact selected time slots; the other views use just the dates and apply
            ' the default start and stop hours.
            If UltraDayView1.Visible Then
                oRez.DATUM_START = UltraDayView1.SelectedTimeSlotRange.StartDateTime
                oRez.DATUM_STOP = UltraDayView1.SelectedTimeSlotRange.EndDateTime
                If UltraDayView1.ActiveOwner IsNot Nothing Then
                    ' With REZ_INDEX_GROUP 0 the owners are resources, so the owner fills
                    ' RESOURCE_ID. Any other value means the owners are users, so it replaces the
                    ' assignee. An unassigned owner leaves the defaults, and a non-numeric owner
                    ' Key fails CInt and ends up in the Catch.
                    If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                        If Not UltraDayView1.ActiveOwner.IsUnassigned Then
                            oRez.RESOURCE_ID = CInt(UltraDayView1.ActiveOwner.Key)
                            oRez.RESOURCE_NAZIV = UltraDayView1.ActiveOwner.Name
                        End If
                    Else
                        If Not UltraDayView1.ActiveOwner.IsUnassigned Then
                            oRez.KOR_ID_DODJELJEN = CInt(UltraDayView1.ActiveOwner.Key)
                            oRez.KORISNIK_DODJELJEN = UltraDayView1.ActiveOwner.Name
                        End If
                    End If
                End If
            ElseIf ultraTimelineView1.Visible Then
                ' Worked example: selecting the 3rd to the 5th with default hours 8 and 16 gives
                ' 08:00 on the 3rd to 16:00 on the 5th. An hour outside 0 to 23 makes the DateTime
                ' constructor throw, and the Catch reports it.
                oRez.DATUM_START = New DateTime(ultraTimelineView1.SelectedDateTimeRange.StartDateTime.Year, ultraTimelineView1.SelectedDateTimeRange.StartDateTime.Month, ultraTimelineView1.SelectedDateTimeRange.StartDateTime.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START), 0, 0)
                oRez.DATUM_STOP = New DateTime(ultraTimelineView1.SelectedDateTimeRange.EndDateTime.Year, ultraTimelineView1.SelectedDateTimeRange.EndDateTime.Month, ultraTimelineView1.SelectedDateTimeRange.EndDateTime.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP), 0, 0)
                If ultraTimelineView1.ActiveOwner IsNot Nothing Then
                    If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                        If Not ultraTimelineView1.ActiveOwner.IsUnassigned Then
                            oRez.RESOURCE_ID = CInt(ultraTimelineView1.ActiveOwner.Key)
                            oRez.RESOURCE_NAZIV = ultraTimelineView1.ActiveOwner.Name
                        End If
                    Else
                        If Not ultraTimelineView1.ActiveOwner.IsUnassigned Then
                            oRez.KOR_ID_DODJELJEN = CInt(ultraTimelineView1.ActiveOwner.Key)
                            oRez.KORISNIK_DODJELJEN = ultraTimelineView1.ActiveOwner.Name
                        End If
                    End If
                End If
            ElseIf UltraMonthViewSingle1.Visible Then
                ' This reads SelectedDateRanges(0), so at least one date range must be selected.
                ' With none, the index throws and the error message box is shown instead.
                oRez.DATUM_START = New DateTime(UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START), 0, 0)
                oRez.DATUM_STOP = New DateTime(UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP), 0, 0)
                If UltraMonthViewSingle1.ActiveOwner IsNot Nothing Then
                    If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                        If Not UltraMonthViewSingle1.ActiveOwner.IsUnassigned Then
                            oRez.RESOURCE_ID = CInt(UltraMonthViewSingle1.ActiveOwner.Key)
                            oRez.RESOURCE_NAZIV = UltraMonthViewSingle1.ActiveOwner.Name
                        End If
                    Else
                        If Not UltraMonthViewSingle1.ActiveOwner.IsUnassigned Then
                            oRez.KOR_ID_DODJELJEN = CInt(UltraMonthViewSingle1.ActiveOwner.Key)
                            oRez.KORISNIK_DODJELJEN = UltraMonthViewSingle1.ActiveOwner.Name
                        End If
                    End If
                End If
            ElseIf UltraWeekView1.Visible Then
                ' The week view builds its dates the same way as the month view, from the first
                ' selected range with the default hours.
                oRez.DATUM_START = New DateTime(UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).StartDate.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START), 0, 0)
                oRez.DATUM_STOP = New DateTime(UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Year, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Month, UltraCalendarInfo1.SelectedDateRanges(0).EndDate.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP), 0, 0)
                If UltraWeekView1.ActiveOwner IsNot Nothing Then
                    If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                        If Not UltraWeekView1.ActiveOwner.IsUnassigned Then
                            oRez.RESOURCE_ID = CInt(UltraWeekView1.ActiveOwner.Key)
                            oRez.RESOURCE_NAZIV = UltraWeekView1.ActiveOwner.Name
                        End If
                    Else
                        If Not UltraWeekView1.ActiveOwner.IsUnassigned Then
                            oRez.KOR_ID_DODJELJEN = CInt(UltraWeekView1.ActiveOwner.Key)
                            oRez.KORISNIK_DODJELJEN = UltraWeekView1.ActiveOwner.Name
                        End If
                    End If
                End If
            ElseIf grdItems.Visible Then
                ' The grid has no date selection, so the new reservation covers today between the
                ' default hours. If no view is visible at all, both dates stay at whatever
                ' REZ_ResoutceRezervacija starts with.
                oRez.DATUM_START = New DateTime(Now.Year, Now.Month, Now.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START), 0, 0)
                oRez.DATUM_STOP = New DateTime(Now.Year, Now.Month, Now.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP), 0, 0)
            End If

            ' The status name is looked up from the same default ID, so the two fields agree when
            ' the dialog opens.
            oRez.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID
            oRez.STATUS_NAZIV = mod_Functions.GetRezervationStatusByID(G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID)

            ' The setting decides which edit dialog opens; both get the prepared reservation and
            ' the same mode argument.
            If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then
                Dim frm2 As New frm_REZ_RezervacijaItem2(oRez, 3)
                frm2.ShowDialog()
                ' The list is searched again only when the dialog reports a change, so a cancelled
                ' dialog costs no reload.
                If frm2.ISChanged Then
                    Call btnFind_Click(Nothing, Nothing)
                End If
                frm2.Dispose()
            Else
                Dim frm As New frm_REZ_RezervacijaItem(oRez, 3)
                frm.ShowDialog()
                If frm.ISChanged Then
                    Call btnFind_Click(Nothing, Nothing)
                End If
                frm.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

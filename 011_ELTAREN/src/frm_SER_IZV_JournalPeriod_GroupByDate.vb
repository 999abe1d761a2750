' Shows, for a chosen date range, a grid with one row per employee and one column per day, where
' each cell holds that employee's summed hours for that day. A search reads the filter controls
' into the shared m_Filter and runs a modal loader dialog to get the result table. It then
' rebuilds the grid's data table with one column per day, binds it, and writes each result row
' into the cell matching its user and date. Binding raises InitializeLayout, which groups the day
' columns by month. Double-clicking a day cell opens that employee's entries for that day and
' reruns the search if they changed; the grid can also be exported to an Excel workbook.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports DRATATO

Public Class frm_SER_IZV_JournalPeriod_GroupByDate

    ''' <summary>
    ''' Text summary of the active filter conditions, one per line, built by SetFilter and shown in
    ''' lblResult and in the Excel header.
    ''' </summary>
    Dim m_FilterIspis As String
    ''' <summary>
    ''' Table returned by the last successful search; it is replaced only when the loader reports
    ''' success, so a failed search keeps the previous rows.
    ''' </summary>
    Dim m_dtResult As DataTable
    ''' <summary>
    ''' Filter shared by the pickers, SetFilter and the loader dialogs; created in the constructor
    ''' so it exists before Load triggers the first search.
    ''' </summary>
    Dim m_Filter As BASE_FILTER

    ''' <summary>
    ''' Day that SetActiveDay makes active in the calendar; nothing happens while it is Nothing.
    ''' </summary>
    Dim m_DY As Infragistics.Win.UltraWinSchedule.Day
    ''' <summary>
    ''' Data source of grdRS: ZAPOSLENIK_ID and ZAPOSLENIK first, then one Double column per day
    ''' keyed by the date text, so day columns always start at index 2.
    ''' </summary>
    Dim m_dtRadniSati As DataTable
    ''' <summary>
    ''' Per-contract totals table with CJ_CNT_ID, CNT_NAME and CNT_COLOR, plus contract columns
    ''' added later by InsertContractColumn_If_not_exists; it exists only after
    ''' Create_DataSource_RadniSatiTotal runs.
    ''' </summary>
    Dim m_dtRadniSatiTotal As DataTable
    ''' <summary>
    ''' Stays False until Load has finished its first search, so the checkbox handlers change panel
    ''' visibility but do not open pickers during setup.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' Load form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle2.BackColor = Var_Color_TitleBackground

        lblTitle.ForeColor = Var_Color_FontColor
        lblTitle1.ForeColor = Var_Color_FontColor
        lblTitle2.ForeColor = Var_Color_FontColor

        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblOrganizationUnit, False)
        SET_GUI_LABEL_VALUE(lblUserAssign, False)
        lblOrganizationUnit.BackColor = Var_Color_Mode_ReadOnly

        ' Date range must be set before the search below, since SetFilter reads the pickers.
        SetControls()

        ' Runs the first search with the default range from SetControls, so the grid is filled as
        ' soon as the form opens.
        btnFind_Click(Nothing, Nothing)

        m_FORM_LOADED = True
    End Sub

    Public Sub SetControls()
        Try
            ' Default range runs from the first day of the current month to now; for example,
            ' opening the form on day 17 covers days 1 to 17.
            dtEnd.Value = Now
            dtStart.Value = New Date(Now.Year, Now.Month, 1)

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' ESC closes the form; other keys go to the shared shortcut handler.
        If e.KeyCode = Keys.Escape Then 'ako se klikne ESC
            Close()
            Exit Sub
        End If

        ShowPrecaci(e)
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblTitle.Text = "Rekapitulacija prijava/odjava grupirana po datumu"
        m_Filter = New DRATATO.BASE_FILTER

        ' LoadFilter runs after m_Filter is created, so it can safely use the filter.
        LoadFilter()
    End Sub

    Public Sub LoadFilter()
        Try

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub SetActiveDay()
        Try
            If m_DY Is Nothing Then Exit Sub

            UltraCalendarInfo2.ActiveDay = m_DY
            ' Clears any other selected ranges before selecting the active day, so only that day
            ' stays selected.
            If m_DY.Selected = False Then
                UltraCalendarInfo2.SelectedDateRanges.Clear()
                m_DY.Selected = True
            End If


        Catch ex As Exception

        End Try
    End Sub


    Public Sub LoadJournalItems()
        ' Rebuilds the calendar from scratch, so calling this again does not duplicate
        ' appointments.
        UltraCalendarInfo2.Appointments.Clear()

        Dim i As Integer
        Dim oAp As Infragistics.Win.UltraWinSchedule.Appointment
        ' Each result row becomes one locked all-day appointment that starts and ends on GX_DATE.
        ' The subject shows the hours in brackets before the name, and GX_ID is stored as DataKey.
        ' The try is inside the loop, so a row that fails shows an error and the remaining rows
        ' are still added.
        For i = 0 To m_dtResult.Rows.Count - 1
            Try
                oAp = New Infragistics.Win.UltraWinSchedule.Appointment(GetValue(m_dtResult.Rows(i), "GX_DATE"), GetValue(m_dtResult.Rows(i), "GX_DATE"))
                oAp.Subject = "( " + GetValue(m_dtResult.Rows(i), "GX_HOURS").ToString + ") - " + GetValue(m_dtResult.Rows(i), "PT_NAZIV")
                oAp.Location = GetValue(m_dtResult.Rows(i), "GX_HOURS")
                oAp.Description = GetValue(m_dtResult.Rows(i), "GX_DESCRIPTION")
                oAp.AllDayEvent = True
                oAp.DataKey = GetValue(m_dtResult.Rows(i), "GX_ID")
                oAp.Locked = True
                UltraCalendarInfo2.Appointments.Add(oAp)
            Catch ex As Exception
                MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
    End Sub


    Public Sub SetFilter()
        Try
            'setiranje vremenskog perioda tj. datuma
            m_FilterIspis = ""
            ' User condition applies only when the box is checked and a user with a positive id
            ' was picked. Otherwise the id is set to 0 and the label is cleared, so the loader
            ' receives no user condition.
            If (cbUser.Checked = True And m_Filter.KorisnikID > 0) Then
                SetIspisFilter(cbUser.Text + ": " + (lblUserAssign.Text))
                m_Filter.KorisnikID = m_Filter.KorisnikID
            Else
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If

            ' Unit condition depends on OU_ID being positive. When the box is unchecked or no unit
            ' was picked, CompanyID is set to 0 and the label is cleared; OU_ID itself keeps
            ' whatever the picker last stored.
            If (cbOrganizacija.Checked = True And m_Filter.OU_ID > 0) Then
                SetIspisFilter(cbOrganizacija.Text + ": " + (lblOrganizationUnit.Text))
                m_Filter.CompanyID = m_Filter.CompanyID
            Else
                m_Filter.CompanyID = 0
                lblOrganizationUnit.Text = ""
            End If

            ' Start is cut to midnight; for example, a picker value of 15:30 on day 3 becomes
            ' 00:00 on day 3. The day columns built later begin at this midnight value.
            m_Filter.DateFrom = New Date(dtStart.Value.Year, dtStart.Value.Month, dtStart.Value.Day)
            ' End comes from DateToMaxHour of the picker value, and the summary line below shows
            ' both bounds formatted without time.
            m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
            SetIspisFilter("Radni sati od " + DateToString(m_Filter.DateFrom, False) + " do " + DateToString(m_Filter.DateTo, False))

            ' Both flags mirror their checkboxes on every call, so unchecking a box turns the
            ' condition off for the next search.
            If (cbDjelatnik.Checked = True) Then
                SetIspisFilter(cbDjelatnik.Text)
                m_Filter.IS_DJELATNIK = True
            Else
                m_Filter.IS_DJELATNIK = False
            End If

            If (cbAktivnost.Checked = True) Then
                SetIspisFilter(cbAktivnost.Text)
                m_Filter.IS_ACTIVE = True
            Else
                m_Filter.IS_ACTIVE = False
            End If
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            ' CR+LF is added only when text already exists, so the first line has no leading
            ' break; for example, adding "A" then "B" gives "A", a line break, then "B".
            If Not m_FilterIspis.Trim = "" Then m_FilterIspis = m_FilterIspis + Chr(13) + Chr(10)
            m_FilterIspis = m_FilterIspis + sMessage
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Filtriranje
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            ' Filter must be refreshed from the controls before it is handed to the loader below.
            SetFilter()
            Dim frmBASE_DB_Get As New frm_BASE_DB_Get
            ' Loader runs action 124 with the current filter; its modal dialog returns isOK and,
            ' on success, the result table in ResObj.
            frmBASE_DB_Get.SetAction(124, m_Filter)
            frmBASE_DB_Get.ShowDialog()
            If frmBASE_DB_Get.isOK = True Then
                m_dtResult = frmBASE_DB_Get.ResObj

                lblResult.Text = m_FilterIspis

                ' Order matters here. The day-column table must exist before it is bound, and
                ' binding must happen before LoadRadnaListaData, which finds cells through
                ' grdRS.Rows and the date column keys. Rebinding also raises InitializeLayout,
                ' which regroups the new columns.
                Create_DataSource_RadniSati(m_Filter.DateFrom, m_Filter.DateTo)
                grdRS.DataSource = m_dtRadniSati
                LoadRadnaListaData() 'punjenje tablice sa podacima

                ' Commits the cell values written through the grid back to the bound table.
                grdRS.UpdateData()
            Else
                MessageBox.Show(frmBASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Loader form is disposed on both the success and failure paths.
            frmBASE_DB_Get.Dispose()

            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' postavljanje sumarnog retka
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetTotals()
        Try

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' dohvat svih korisnika
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetAllUsers() As Boolean
        ' Result stays False unless the loader dialog reports success. Failures are shown to the
        ' user, and an exception also leaves the result False.
        GetAllUsers = False
        Try
            Dim frmBASE_DB_Get As New DRATATO.frm_BASE_DB_Get
            ' Action 18 runs with no filter.
            frmBASE_DB_Get.SetAction(18, Nothing)
            frmBASE_DB_Get.ShowDialog()
            If frmBASE_DB_Get.isOK = True Then
                GetAllUsers = True
            Else
                MessageBox.Show(frmBASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmBASE_DB_Get.Dispose()

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' FUNKCIJA KOJA PUNI TABLICU PODACIMA 
    ''' uzima podatke o radnim satima prema korisniku
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadRadnaListaData()
        Try
            Dim i, j, iUserID As Integer
            Dim row As DataRow

            '6.1 INSERT USER ROW IF NOT EXISTS
            Dim frmBASE_DB_Get As New DRATATO.frm_BASE_DB_Get
            ' If this lookup fails, the error is shown but the day loop below still runs, and it
            ' adds rows only for users who appear in the result.
            frmBASE_DB_Get.SetAction(103, m_Filter)
            frmBASE_DB_Get.ShowDialog()
            If frmBASE_DB_Get.isOK = True Then

                For i = 0 To frmBASE_DB_Get.ResObj.Rows.Count - 1   'prolaz kroz sve korisnike
                    ' Rows.Add appends a new row at once; its id and name are set in the next two
                    ' lines.
                    row = m_dtRadniSati.Rows.Add(False)
                    row("ZAPOSLENIK") = GetValue(frmBASE_DB_Get.ResObj.Rows(i), "Korisnik")
                    row("ZAPOSLENIK_ID") = GetValue(frmBASE_DB_Get.ResObj.Rows(i), "USR_ID")
                Next i
            Else
                MessageBox.Show(frmBASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmBASE_DB_Get.Dispose()

            'insert dan po dan
            For i = 0 To m_dtResult.Rows.Count - 1

                iUserID = CInt(GetValue(m_dtResult.Rows(i), "SNOJ_USER_ID"))
                Dim sKORISNIK As String = GetValue(m_dtResult.Rows(i), "USER_NAZIV")

                Dim datSNOJ_DATE_START As DateTime = GetValue(m_dtResult.Rows(i), "SNOJ_DATE_START")
                Dim dHOURS_SUM As Double = GetValue(m_dtResult.Rows(i), "HOURS_SUM")
                Dim iITEM_COUNT As Integer = GetValue(m_dtResult.Rows(i), "ITEM_COUNT")
                Dim iID As Integer = GetValue(m_dtResult.Rows(i), "ID")

                ' Guarantees the grid search below finds a row for this user.
                InsertUserROW_IfNotExists(iUserID, sKORISNIK)


                Dim oC As Infragistics.Win.UltraWinGrid.UltraGridCell
                Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow
                ' Searches the grid rows, not the table, because the cell Tag and ForeColor exist
                ' only on grid cells.
                For j = 0 To grdRS.Rows.Count - 1  'prolaz kroz tablicu pripremljenu za unos
                    Dim iID2 As Integer = GetValue(grdRS.Rows(j), "ZAPOSLENIK_ID")
                    If iID2 = iUserID Then
                        oRow = grdRS.Rows(j)
                        oRow.Activate()
                        oRow.Selected = True

                        ' Column key comes from DateToString with the same arguments used in
                        ' Create_DataSource_RadniSati, so the result date must fall inside the
                        ' searched range or the lookup throws and the catch ends the whole fill.
                        oC = oRow.Cells(DateToString(datSNOJ_DATE_START, False))

                        ' Value is assigned rather than added, so if two result rows share a user
                        ' and day, the later row replaces the earlier value.
                        oC.Value = dHOURS_SUM

                        ' Tag holds the entry ID only when the day has exactly one item; a day
                        ' with several items gets 0. For example, ITEM_COUNT 3 leaves Tag at 0.
                        If iITEM_COUNT = 1 Then
                            oC.Tag = iID
                        Else
                            oC.Tag = 0
                        End If
                        oC.Appearance.ForeColor = Color.Black
                        ' Stops after the first grid row with this user id.
                        Exit For
                    End If


                Next


            Next

            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fuknkcija koja vraca total red za odredjeni ugovor.
    ''' Ako takav ugov ne postoji dodati ce se
    ''' </summary>
    ''' <param name="iCONTRACT_ID"></param>
    ''' <param name="sCONTRACT"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_RS_TOTAL_ROW(ByVal iCONTRACT_ID As Integer, ByVal sCONTRACT As String, ByVal iColor As Integer) As DataRow
        Try
            Dim i As Integer
            Dim iID As Integer
            Dim bExist As Boolean = False
            ' Linear search by CJ_CNT_ID returns the first matching row. If no row matches, a new
            ' one is appended with the given name, id and color, so later calls with the same id
            ' return that row.
            For i = 0 To m_dtRadniSatiTotal.Rows.Count - 1    'prolaz kroz tablicu rs total
                iID = GetValue(m_dtRadniSatiTotal.Rows(i), "CJ_CNT_ID")
                If iID = iCONTRACT_ID Then
                    Return m_dtRadniSatiTotal.Rows(i) 'vraca taj red
                End If
            Next

            If bExist = False Then
                Dim rowT As DataRow = m_dtRadniSatiTotal.Rows.Add(False)
                rowT("CNT_NAME") = sCONTRACT
                rowT("CJ_CNT_ID") = iCONTRACT_ID
                rowT("CNT_COLOR") = iColor
                Return rowT
            End If

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Fukcija koja provjerava postoji li red korisnika u tablici
    ''' radnih sati i dodaje ga ako ne postoji
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InsertUserROW_IfNotExists(ByVal iUSER_ID As Integer, ByVal sUSER As String)
        Try
            Dim i, iID As Integer
            Dim bExist As Boolean = False
            ' Loop runs to the table's row count but reads grid rows at the same index, so it
            ' depends on the bound grid listing the table rows in the same order and number.
            For i = 0 To m_dtRadniSati.Rows.Count - 1    'prolaz kroz tablicu radni sati
                iID = GetValue(grdRS.Rows(i), "ZAPOSLENIK_ID")
                If iID = iUSER_ID Then
                    Exit Sub 'ako je pronašao korisnika u listi 
                End If
            Next


            'insert reda za korisnika
            Dim row As DataRow = m_dtRadniSati.Rows.Add(False)
            row("ZAPOSLENIK_ID") = iUSER_ID
            row("ZAPOSLENIK") = sUSER
            grdRS.UpdateData()

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub InsertContractColumn_If_not_exists(ByVal iID As Integer, ByVal sNAME As String) 'ubacivanja kolone ugovora
        Try
            ' Column key is the id followed directly by the name; for example, 7 and "Servis" give
            ' key "7Servis", captioned "Servis". An existing key exits early, so duplicates are
            ' never added.
            If m_dtRadniSatiTotal.Columns.Contains(iID.ToString + sNAME) = True Then Exit Sub 'ako je pronašao ugovor u listi 
            Dim Col As DataColumn = m_dtRadniSatiTotal.Columns.Add(iID.ToString + sNAME, GetType(System.Double))
            Col.Caption = sNAME
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' postavljanje radne liste
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetRadnaLista()
        Try


        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Create_DataSource_RadniSati(ByVal datStart As Date, ByVal datStop As Date)
        Try
            ' New table on every search, so columns from a previous range do not carry over.
            m_dtRadniSati = New DataTable
            m_dtRadniSati.Columns.Add("ZAPOSLENIK_ID", GetType(System.Int32))
            m_dtRadniSati.Columns.Add("ZAPOSLENIK", GetType(System.String))
            Dim i As Date = datStart
            ' Adds one column per day from datStart up to datStop, inclusive, comparing full
            ' date-times. For example, a start at midnight on day 1 and a stop on day 3 give
            ' columns for days 1, 2 and 3. A stop earlier than the start gives no day columns.
            Do While Date.Compare(i, datStop) <= 0
                m_dtRadniSati.Columns.Add(DateToString(i, False), GetType(System.Double))
                i = i.AddDays(1)
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub Create_DataSource_RadniSatiTotal()
        Try
            ' Holds only the three fixed columns; contract columns are added afterwards by
            ' InsertContractColumn_If_not_exists.
            m_dtRadniSatiTotal = New DataTable
            m_dtRadniSatiTotal.Columns.Add("CJ_CNT_ID", GetType(System.Int32))
            m_dtRadniSatiTotal.Columns.Add("CNT_NAME", GetType(System.String))
            m_dtRadniSatiTotal.Columns.Add("CNT_COLOR", GetType(System.Int32))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Stops with an info message when the last result has no rows. Before any successful
            ' search m_dtResult is Nothing, and the resulting exception is shown by the catch.
            If (m_dtResult.Rows.Count = 0) Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            'lista usera
            Dim frmUserList As New DRATATO.frm_BASE_UserList_1(True, True, False)
            If frmUserList.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Filter.KorisnikID = frmUserList.CHOSED_USER_ID
                m_Filter.Korisnik = frmUserList.CHOSED_USER
                lblUserAssign.Text = frmUserList.CHOSED_USER
            End If
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub GetGroupName(ByVal sImput As String, ByRef sGroupName As String, ByRef sCaptation As String)
        Dim sNAME As String = ""
        Try
            ' Column key is parsed back into a date with the current culture, so it must be text
            ' that Date.Parse accepts.
            Dim dateFormat As Date = Date.Parse(sImput)
            ' Month and weekday names come from the hr-HR culture regardless of the user's
            ' settings.
            Dim dgHR As System.Globalization.DateTimeFormatInfo = New System.Globalization.CultureInfo("hr-HR", False).DateTimeFormat
            ' MonthNames is zero-based, hence Month - 1; ShortestDayNames is indexed by DayOfWeek,
            ' where Sunday is 0.
            Dim sMonth As String = dgHR.MonthNames.GetValue(dateFormat.Month - 1).ToString 'mjesec
            Dim sDay As String = dgHR.ShortestDayNames.GetValue(dateFormat.DayOfWeek).ToString   'dan u tjednu

            ' Group name is the month name and the year, so all days of one month share one group.
            ' The caption is the short weekday name, a line break, then the day number; for
            ' example, day 5 on a Monday gives Monday's short name over "5".
            sGroupName = sMonth + " " + dateFormat.Year.ToString
            sCaptation = sDay + Chr(13) + Chr(10) + dateFormat.Day.ToString

        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetGroup(ByRef oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn)
        Try
            Dim oGroup As Infragistics.Win.UltraWinGrid.UltraGridGroup
            ' Columns at index 0 and 1 (id and name) go into a group "Radnik" with a blank header.
            ' Every later column is a day column and goes into its month group, which is created
            ' on first use and reused afterwards.
            If (oColumn.Index > 1) Then
                Dim sGroupName As String = ""
                Dim sCaptation As String = ""
                GetGroupName(oColumn.Key, sGroupName, sCaptation)

                If Not grdRS.DisplayLayout.Bands(0).Groups.Exists(sGroupName) Then
                    oGroup = grdRS.DisplayLayout.Bands(0).Groups.Add(sGroupName)
                    oGroup.Header.Caption = sGroupName
                Else
                    oGroup = grdRS.DisplayLayout.Bands(0).Groups.Item(grdRS.DisplayLayout.Bands(0).Groups.IndexOf(sGroupName))
                End If

                oGroup.Columns.Add(oColumn)

                oColumn.Header.Caption = sCaptation
                oColumn.Header.TextOrientation = Infragistics.Win.TextOrientationInfo.Horizontal
                ' Narrow width fits the two-line caption of a day number.
                oColumn.Width = 30
            Else
                If Not grdRS.DisplayLayout.Bands(0).Groups.Exists("Radnik") Then
                    oGroup = grdRS.DisplayLayout.Bands(0).Groups.Add("Radnik")
                    oGroup.Header.Caption = " "
                Else
                    oGroup = grdRS.DisplayLayout.Bands(0).Groups.Item(grdRS.DisplayLayout.Bands(0).Groups.IndexOf("Radnik"))
                End If

                oGroup.Columns.Add(oColumn)

                oColumn.Header.TextOrientation = Infragistics.Win.TextOrientationInfo.Horizontal
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub UpdateData()
        Try
            'dohvat podataka
            btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdRS_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdRS.ClickCellButton
        Try
            ' Only the employee-name column is button-styled (see InitializeLayout), so clicks
            ' elsewhere are ignored. An empty name does not open user details.
            If e.Cell.Column.Key = "ZAPOSLENIK" Then
                If Not e.Cell.Value.Equals(DBNull.Value) Then DRATATO.mod_Functions.ShowUserDetail(GetValue(e.Cell.Row, "ZAPOSLENIK_ID"))
            End If
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdRS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRS.DoubleClick
        Try
            ' Cursor position is converted to grid client coordinates because ElementFromPoint
            ' expects them.
            Dim p As Point = Cursor.Position
            p = grdRS.PointToClient(p)

            Dim Elem As UIElement
            Elem = grdRS.DisplayLayout.UIElement.ElementFromPoint(p)

            If Not Elem Is Nothing Then
                ' Walks from the element under the cursor up through its parents until it reaches
                ' a cell element. Only cells at index above 1, the day columns, open the day list.
                While Not Elem Is Nothing
                    If Elem.GetType Is GetType(CellUIElement) Then
                        Dim oCellUIElement As CellUIElement = Elem
                        Dim oCell As UltraGridCell = oCellUIElement.Cell
                        If oCell.Column.Index > 1 Then
                            ' A cell with hours opens the entry list for this employee and day
                            ' without a permission check; an empty cell (next branch) first
                            ' requires USR_CAN_VIEW_REKAP_REPORTS.
                            If Not oCell.Value Is Nothing And Not oCell.Value.Equals(DBNull.Value) Then
                                Dim sZAPOSLENIK As String = GetValue(oCell.Row, "ZAPOSLENIK")
                                Dim iZAPOSLENIK_ID As Integer = GetValue(oCell.Row, "ZAPOSLENIK_ID")
                                ' Column key parses to that day at midnight and is used as both
                                ' ends of the detail filter.
                                Dim date1 As DateTime = DateTime.Parse(oCell.Column.Key)

                                Dim filt As New BASE_FILTER
                                filt.DateFrom = date1
                                filt.DateTo = date1
                                filt.KorisnikID = iZAPOSLENIK_ID
                                filt.Korisnik = sZAPOSLENIK

                                Dim frmRS_Lista As New frm_SER_JOURNAL_Lista(filt)
                                frmRS_Lista.ShowDialog()
                                ' Grid is reloaded only when the detail form reports a change.
                                If frmRS_Lista.bIsChanged = True Then UpdateData()
                                frmRS_Lista.Dispose()
                            Else

                                If Not G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS Then
                                    MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!" + Chr(13) + Chr(10) + "Za više informacija obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                'ako nema unos radnog naloga 
                                Dim sZAPOSLENIK As String = GetValue(oCell.Row, "ZAPOSLENIK")
                                Dim iZAPOSLENIK_ID As Integer = GetValue(oCell.Row, "ZAPOSLENIK_ID")
                                Dim date1 As DateTime = DateTime.Parse(oCell.Column.Key)

                                Dim filt As New BASE_FILTER
                                filt.DateFrom = date1
                                filt.DateTo = date1
                                filt.KorisnikID = iZAPOSLENIK_ID
                                filt.Korisnik = sZAPOSLENIK

                                Dim frmRS_Lista As New frm_SER_JOURNAL_Lista(filt)
                                frmRS_Lista.ShowDialog()
                                If frmRS_Lista.bIsChanged = True Then UpdateData()
                                frmRS_Lista.Dispose()
                            End If
                        End If
                    ElseIf Elem.GetType Is GetType(HeaderUIElement) Then
                    ElseIf Elem.Control.GetType Is GetType(UltraGrid) Then
                    End If
                    Elem = Elem.Parent
                End While
            End If

            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' customizacija kolona
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdRS_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdRS.InitializeLayout
        Try
            'standard appearance
            grdRS.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
            grdRS.Font = Var_Font_Mode_Edit

            grdRS.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            grdRS.UseOsThemes = DefaultableBoolean.False

            grdRS.DisplayLayout.Bands(0).HeaderVisible = False
            grdRS.DisplayLayout.Bands(0).ColHeadersVisible = True

            'APPEARANCE
            grdRS.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdRS.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black


            grdRS.DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground
            grdRS.DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground
            grdRS.DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor
            grdRS.DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground
            grdRS.DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground

            grdRS.DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
            grdRS.DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor

            grdRS.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdRS.DisplayLayout.Override.RowAppearance.BackColor = Color.Beige
            grdRS.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black

            grdRS.DisplayLayout.Override.RowSpacingAfter = 0
            grdRS.DisplayLayout.Override.RowSpacingBefore = 1

            grdRS.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            grdRS.DisplayLayout.Override.SummaryValueAppearance.TextHAlign = HAlign.Right
            grdRS.DisplayLayout.Override.SummaryValueAppearance.BackColor = Color.White
            grdRS.DisplayLayout.Override.SummaryValueAppearance.ForeColor = Color.Black
            grdRS.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Etched

            'GROUP BY COLUMNS
            grdRS.DisplayLayout.Bands(0).Groups.Clear()

            'INIT COLUMNS
            Dim ocolumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
            For Each ocolumn In grdRS.DisplayLayout.Bands(0).Columns 'proceesing of all columns
                ' Disabled activation keeps every cell, day values included, from being entered or
                ' edited; cells are filled only by code.
                ocolumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ocolumn.CellAppearance.TextHAlign = HAlign.Left
                ocolumn.Hidden = False
                SetGroup(ocolumn)
            Next

            grdRS.DisplayLayout.Bands(0).Columns("ZAPOSLENIK_ID").Hidden = True
            ' Button style makes the name clickable and raises ClickCellButton.
            grdRS.DisplayLayout.Bands(0).Columns("ZAPOSLENIK").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdRS.DisplayLayout.Bands(0).Columns("ZAPOSLENIK").CellAppearance.FontData.Underline = DefaultableBoolean.True
            grdRS.DisplayLayout.Bands(0).Columns("ZAPOSLENIK").CellAppearance.FontData.Bold = DefaultableBoolean.True
            grdRS.DisplayLayout.Bands(0).Columns("ZAPOSLENIK").CellAppearance.ForeColor = Color.Blue



            ' Fixed header keeps the employee name visible while the day columns scroll sideways.
            grdRS.DisplayLayout.UseFixedHeaders = True
            grdRS.DisplayLayout.Bands(0).Columns("ZAPOSLENIK").Header.Fixed = True

            ' Two header lines let a day caption show both the weekday and the day number, which
            ' GetGroupName separates with a line break.
            grdRS.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdRS.DisplayLayout.Override.CellClickAction = CellClickAction.CellSelect
            grdRS.DisplayLayout.Override.AllowDelete = DefaultableBoolean.[False]
            grdRS.Font = Var_Font_Mode_Edit
            grdRS.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            Dim dlg As New SaveFileDialog
            Dim sFilePath As String
            ' Restricts the dialog to .xls files; cancelling leaves before any workbook is
            ' created.
            With dlg
                'EXCEL
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                sFilePath = dlg.FileName
            Else
                Exit Sub
            End If

            'Create a Workbook
            Dim wb As New Infragistics.Documents.Excel.Workbook()

            'Add Worksheet to the Workbook
            Dim ws As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Radni sati")
            ' Second sheet is added to the workbook, but nothing is written to it here.
            Dim wss As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Total sati")

            ' Cell A1 gets the filter summary in dark blue so the export records which filter
            ' produced it.
            ws.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ws.Rows(0).Cells(0).Value = lblResult.Text

            'Export the grid to the Worksheet starting at third row and first column
            UltraGridExcelExporter1.Export(grdRS, ws, 2, 0)

            'Save the Workbook
            wb.Save(sFilePath)

            Cursor.Current = Cursors.Default
            Dim res As DialogResult = MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + Chr(13) + Chr(10) + sFilePath + Chr(13) + Chr(10) + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (res = Windows.Forms.DialogResult.Yes) Then
                Dim myProcess As New System.Diagnostics.Process
                ' Opens the saved file by its path as the process FileName, with the path quoted
                ' and " /e" as arguments.
                myProcess.StartInfo.Arguments = """" & sFilePath & """" & " /e"
                myProcess.StartInfo.FileName = sFilePath
                myProcess.Start()
            End If
            Exit Sub
        Catch ex As Exception
            ' Cursor is reset on failure too, and the error is shown as an info message.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnListOrganizationUnits_Click(sender As Object, e As EventArgs) Handles btnListOrganizationUnits.Click
        Try
            Dim frmList As New DRATATO.frm_BASE_OrganisationUnitLista(True)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Unit is stored only when the dialog returns OK and the list has an active row. A
                ' stored OU_ID above 0 is what lets SetFilter include the unit.
                If Not frmList.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.OU = frmList.CHOSED_NAME
                    lblOrganizationUnit.Text = m_Filter.OU
                    m_Filter.OU_ID = frmList.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbOrganizacija_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbOrganizacija.CheckedChanged
        ' Panel visibility follows the checkbox. Checking it after Load opens the picker at once.
        ' Unchecking keeps the stored unit, and SetFilter clears it on the next search.
        panOU.Visible = cbOrganizacija.Checked
        If cbOrganizacija.Checked = True And m_FORM_LOADED = True Then
            btnListOrganizationUnits_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbUser_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbUser.CheckedChanged
        ' Same pattern for the user panel; checking the box after Load opens the user picker at
        ' once.
        panUser.Visible = cbUser.Checked
        If cbUser.Checked = True And m_FORM_LOADED = True Then
            btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListUsers_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim frmUserList As New DRATATO.frm_BASE_UserList_1(True, True, False)
            If frmUserList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' This button handler keeps the previous user unless the chosen id is positive.
                ' Errors go through the shared exception message instead of a message box.
                If frmUserList.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = frmUserList.CHOSED_USER_ID
                    m_Filter.Korisnik = frmUserList.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

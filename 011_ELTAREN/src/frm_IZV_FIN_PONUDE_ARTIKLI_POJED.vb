' Builds a detailed financial report of offer items by article. The user picks an article, an
' article group, a business year and a date range, and btnFind_Click turns those choices into the
' shared m_Filter and a readable filter text through SetFilter. It then queries DAL_DB_FINANCE and
' binds the first returned table to grdItems. Binding runs grdRS_InitializeLayout, which adds sum
' footers and column settings and hides columns based on the filter just built, so SetFilter must
' run before the grid is bound. The form also exports the grid to Excel with the filter text as a
' heading, and it holds helpers that pivot hour totals into per-user columns in
' m_dtRadniSatiTotal.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinGrid
Public Class frm_IZV_FIN_PONUDE_ARTIKLI_POJED

    ''' <summary>
    ''' Readable list of the active filter conditions, one per line, rebuilt on every search; it is
    ''' shown in lblResult and written into the first cell of the Excel export.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' First table returned by the last search and the grid's data source; it stays Nothing until
    ''' btnFind_Click has run at least once.
    ''' </summary>
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Source rows for LoadRadnaListaTOTALData, read through the columns CJ_USER_ID,
    ''' USER_ART_NAZIV, HOURS_SUM, CNT_COLOR, CJ_CNT_ID and CNT_NAME.
    ''' </summary>
    Private m_dtResultTotal As DataTable
    Private m_UserId As Integer

    Private m_CompanyId As Integer
    Private m_ProjectId As Integer
    ''' <summary>
    ''' Shared filter object, created in the constructor so the lookup dialogs can write into it
    ''' before any search; SetFilter overwrites or clears its fields from the checkboxes.
    ''' </summary>
    Private m_Filter As DRATATO.BASE_FILTER
    Private m_DY As Infragistics.Win.UltraWinSchedule.Day
    ''' <summary>
    ''' Per-user table with one Double column per day, built by Create_DataSource_RadniSati.
    ''' </summary>
    Private m_dtRadniSati As DataTable
    ''' <summary>
    ''' Pivot table with one row per contract and one Double column per user, plus a final SUM
    ''' column; it is built by Create_DataSource_RadniSatiTotal and filled by
    ''' LoadRadnaListaTOTALData.
    ''' </summary>
    Private m_dtRadniSatiTotal As DataTable

    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Styles the grid, panels and titles with the shared global colours and fonts, then fills
        ' the year list and default dates through SetControls.
        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit

        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(Me.lblTitle)
        SET_GUI_TITLE_SMALL(Me.lblTitle2)
        SET_GUI_TITLE_SMALL(Me.lblTitle1)
        SET_GUI_LABEL_LINK(Me.lblArtikl, False)
        SET_GUI_LABEL_VALUE(Me.lblGrupa, False)
        SET_GUI_LABEL_VALUE(Me.lblResult, True)

        SetControls()

        Me.Text = "Detaljni izvještaj za ponude"

    End Sub
    ''' <summary>
    ''' Lists the current year and the ten years before it, newest first, so index 0 selects the
    ''' current year. The date range defaults to the first day of the current month through today.
    ''' </summary>
    Public Sub SetControls()
        Try

            Dim i As Integer = 0
            While i <= 10
                Me.cmbYear.Items.Add(Now.Year - i)
                i = i + 1
            End While
            Me.cmbYear.SelectedIndex = 0

            Me.dtEnd.Value = Now
            Me.dtStart.Value = New Date(Now.Year, Now.Month, 1)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub
    ''' <summary>
    ''' InitializeComponent must run before lblTitle is touched. m_Filter is created here rather
    ''' than in Load so that it exists before any handler reads or writes it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Me.lblTitle.Text = "Izvještaj - Financijski izvještaj za artikle u ponudi - detaljni "

        m_Filter = New DRATATO.BASE_FILTER()

        Me.WindowState = FormWindowState.Maximized

    End Sub
    ''' <summary>
    ''' Turns each result row into one all-day, locked calendar appointment. Start and end are both
    ''' GX_DATE, the subject is the hours in parentheses followed by the article name, and GX_ID
    ''' becomes the DataKey. The list is cleared first, so calling this again replaces the
    ''' appointments instead of adding duplicates.
    ''' </summary>
    Public Sub LoadJournalItems()
        Me.UltraCalendarInfo2.Appointments.Clear()

        For i = 0 To m_dtResult.Rows.Count - 1

            Dim app As Infragistics.Win.UltraWinSchedule.Appointment

            ' The Try sits inside the loop, so a row whose values fail to convert shows one
            ' message and the remaining rows are still added.
            Try
                app = New Infragistics.Win.UltraWinSchedule.Appointment(GetValue(m_dtResult.Rows(i), "GX_DATE"), GetValue(m_dtResult.Rows(i), "GX_DATE"))
                app.Subject = "( " + GetValue(m_dtResult.Rows(i), "GX_HOURS").ToString() + ") - " + GetValue(m_dtResult.Rows(i), "PT_ART_NAZIV")
                app.Location = GetValue(m_dtResult.Rows(i), "GX_HOURS")
                app.Description = GetValue(m_dtResult.Rows(i), "GX_DESCRIPTION")
                app.AllDayEvent = True
                app.DataKey = GetValue(m_dtResult.Rows(i), "GX_ID")
                app.Locked = True

                UltraCalendarInfo2.Appointments.Add(app)

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try

        Next
    End Sub
    ''' <summary>
    ''' Each checkbox either writes its condition into m_Filter and adds a line to m_FilterIspis, or
    ''' resets that filter field. A later search therefore never keeps a stale condition from a
    ''' previous one.
    ''' </summary>
    Public Sub SetFilter()
        Try

            ' The text is reset before the conditions are appended, so the filter text describes
            ' only this search.
            m_FilterIspis = ""

            ' The article counts only when it is checked and an article was actually picked
            ' (ARTIKL_ID > 0). Otherwise both the id and the label are cleared, and the user must
            ' pick again after re-checking.
            If cbArtikal.Checked = True And m_Filter.ARTIKL_ID > 0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)
            Else
                m_Filter.ARTIKL_ID = 0
                Me.lblArtikl.Text = ""
            End If

            ' The group line takes its text from lblGrupa, which btnListUsers_Click set together
            ' with GROUP_ID.
            If cbGrupaArtikala.Checked = True And m_Filter.GROUP_ID > 0 Then
                SetIspisFilter("Grupa: " & Me.lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                Me.lblGrupa.Text = ""
            End If

            ' IS_RESERVED always mirrors the checkbox; only the checked state adds text to the
            ' filter description.
            If cbReserved.Checked = True Then
                SetIspisFilter(cbReserved.Text)
                m_Filter.IS_RESERVED = cbReserved.Checked
            Else
                m_Filter.IS_RESERVED = cbReserved.Checked
            End If

            If cbGodina.Checked = True Then
                ' CInt on the combo text works because SetControls fills the list only with year
                ' numbers. A value of 0 in the else branch means no year condition.
                m_Filter.YEAR = CInt(cmbYear.Text)
                SetIspisFilter("Poslovna godina: " & m_Filter.YEAR.ToString)
            Else
                m_Filter.YEAR = 0
            End If

            If cbDate.Checked = True Then

                ' Both bounds pass through DateToMinHour and DateToMaxHour before they are stored,
                ' and the printed text is built from those stored values, not from the raw
                ' pickers.
                m_Filter.DateFrom = DateToMinHour(Me.dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(Me.dtEnd.Value)

                SetIspisFilter("Ponude od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Appends one condition to m_FilterIspis and puts CrLf before it unless the text so far is
    ''' blank. For example, "Artikl: X" followed by "Grupa: G" gives "Artikl: X" &amp; vbCrLf &amp;
    ''' "Grupa: G".
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try

            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis + vbCrLf
            End If

            m_FilterIspis = m_FilterIspis + sMessage

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' SetFilter runs first because both the query and the column hiding in grdRS_InitializeLayout
    ''' read m_Filter. A new DAL object is created for each search, and only Tables(0) of the
    ''' returned set is used.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try

            SetFilter()

            Dim DATA As New DAL_DB_FINANCE(G_ConString)

            Dim ds = DATA.IZV_FIN_OFFER_ARTICALS(m_Filter)

            m_dtResult = ds.Tables(0)
            Me.lblResult.Text = m_FilterIspis

            ' Assigning the data source makes the grid raise InitializeLayout, which rebuilds
            ' summaries and column settings for the new table.
            Me.grdItems.DataSource = m_dtResult

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    Public Sub SetTotals()
        Try


        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Finds the m_dtRadniSatiTotal row for a contract by a linear scan of CJ_CNT_ID and returns
    ''' the first match. If none matches, it adds a row and fills in the contract id, name and
    ''' colour. Because each later call finds that row, repeated calls for one contract share a
    ''' single row. On an exception it shows the message and returns Nothing.
    ''' </summary>
    Public Function Get_RS_TOTAL_ROW(ByVal iCONTRACT_ID As Integer, ByVal sCONTRACT As String, ByVal iColor As Integer) As DataRow
        Try
            Dim iTemp_CONTRACT_ID As Integer
            Dim dtNewRow As DataRow

            For i As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1

                iTemp_CONTRACT_ID = GetValue(m_dtRadniSatiTotal.Rows(i), "CJ_CNT_ID")

                If iTemp_CONTRACT_ID = iCONTRACT_ID Then
                    Return m_dtRadniSatiTotal.Rows(i)
                End If
            Next

            ' The row is added first and then filled through the returned reference; the three
            ' named fields are written after Add.
            dtNewRow = m_dtRadniSatiTotal.Rows.Add(New Object() {False})

            dtNewRow("CNT_NAME") = sCONTRACT
            dtNewRow("CJ_CNT_ID") = iCONTRACT_ID
            dtNewRow("CNT_COLOR") = iColor

            Return dtNewRow

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Adds a row for the user only when no row with that ZAPOSLENIK_ID is found, returning at the
    ''' first match.
    ''' </summary>
    Public Sub InsertUserROW_IfNotExists(ByVal iUSER_ID As Integer, ByVal sUSER As String)
        ' The scan stops at the first matching ZAPOSLENIK_ID, so a user already in m_dtRadniSati
        ' is never added twice.
        Try
            Dim iTemp_USER_ID As Integer
            Dim b_exists As Boolean = False

            For i As Integer = 0 To m_dtRadniSati.Rows.Count - 1

                iTemp_USER_ID = GetValue(m_dtRadniSati.Rows(i), "ZAPOSLENIK_ID")

                If iTemp_USER_ID = iUSER_ID Then
                    Exit Sub
                End If

            Next

            Dim dtNewRow As DataRow

            dtNewRow = m_dtRadniSati.Rows.Add(New Object() {False})

            dtNewRow("ZAPOSLENIK_ID") = iUSER_ID
            dtNewRow("ZAPOSLENIK") = sUSER

            ' Commits any pending edit in grdItems after the row has been added.
            grdItems.UpdateData()

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Adds a Double column per user only if it does not exist yet. The column key joins the id and
    ''' the name, for example 12 and "Alpha" give "12Alpha", while the caption shows just the name.
    ''' The same key is rebuilt in LoadRadnaListaTOTALData to address the cell.
    ''' </summary>
    Public Sub InsertContractColumn_If_not_exists(ByVal iID As Integer, ByVal sNAME As String)
        Try

            If (m_dtRadniSatiTotal.Columns.Contains(iID.ToString + sNAME) = False) Then

                Dim dtCol As DataColumn
                dtCol = m_dtRadniSatiTotal.Columns.Add(iID.ToString + sNAME, GetType(Double))
                dtCol.Caption = sNAME
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Needs Create_DataSource_RadniSatiTotal to have run first, because the row-sum loop starts at
    ''' column index 3 and so assumes the three contract columns come first. Each source row adds
    ''' its HOURS_SUM into the cell for its contract and user. After that, each row's user columns
    ''' are summed into the final SUM column.
    ''' </summary>
    Public Sub LoadRadnaListaTOTALData()
        Try
            Dim i As Integer

            Dim iUSER_ID_total As Integer
            Dim sUSER_total As String

            Dim iCONTRACT_ID As Integer
            Dim sCONTRACT As String
            Dim iColor As Integer

            Dim dTotal_col As Double, dTotal_row As Double, dval As Double

            Dim dtFIND As DataRow

            For i = 0 To m_dtResultTotal.Rows.Count - 1

                iUSER_ID_total = GetValue(m_dtResultTotal.Rows(i), "CJ_USER_ID")
                sUSER_total = GetValue(m_dtResultTotal.Rows(i), "USER_ART_NAZIV")
                dTotal_col = GetValue(m_dtResultTotal.Rows(i), "HOURS_SUM")

                iColor = GetValue(m_dtResultTotal.Rows(i), "CNT_COLOR")
                iCONTRACT_ID = GetValue(m_dtResultTotal.Rows(i), "CJ_CNT_ID")
                sCONTRACT = GetValue(m_dtResultTotal.Rows(i), "CNT_NAME")

                InsertContractColumn_If_not_exists(iUSER_ID_total, sUSER_total)
                dtFIND = Get_RS_TOTAL_ROW(iCONTRACT_ID, sCONTRACT, iColor)

                ' A new cell is still DBNull, so the first value is stored directly; later rows
                ' for the same contract and user add to it. For example, 2.5 then 1.5 give 4.0.
                If dtFIND(iUSER_ID_total.ToString + sUSER_total).Equals(DBNull.Value) = True Then
                    dtFIND(iUSER_ID_total.ToString + sUSER_total) = dTotal_col
                Else
                    dval = dtFIND(iUSER_ID_total.ToString + sUSER_total)
                    dval += dTotal_col
                    dtFIND(iUSER_ID_total.ToString + sUSER_total) = dval
                End If

            Next

            ' The key 999999 + "SUM" gives "999999SUM". It is added after all user columns so that
            ' it becomes the last column.
            Call InsertContractColumn_If_not_exists(999999, "SUM")

            For j As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1 'redovi
                dTotal_row = 0

                ' Starts past CJ_CNT_ID, CNT_NAME and CNT_COLOR, and skips DBNull cells, so a user
                ' with no hours for a contract adds nothing.
                For i = 3 To m_dtRadniSatiTotal.Columns.Count - 1 'Stupci


                    If m_dtRadniSatiTotal.Rows(j)(i).Equals(DBNull.Value) = False Then
                        dval = m_dtRadniSatiTotal.Rows(j)(i)
                        dTotal_row = dTotal_row + dval
                    End If


                Next

                ' When the inner loop ends, i equals Columns.Count, so i - 1 is the last column,
                ' the SUM column added just above.
                m_dtRadniSatiTotal.Rows(j)(i - 1) = dTotal_row

            Next

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    Public Sub SetRadnaLista()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates one Double column per calendar day from datStart through datStop, both included,
    ''' named with DateToString. A three-day range gives the two user columns plus three day
    ''' columns. If datStart is after datStop, only the two user columns exist.
    ''' </summary>
    Public Sub Create_DataSource_RadniSati(ByVal datStart As Date, ByVal datStop As Date)
        Try

            m_dtRadniSati = New DataTable

            m_dtRadniSati.Columns.Add("ZAPOSLENIK_ID", GetType(Integer))
            m_dtRadniSati.Columns.Add("ZAPOSLENIK", GetType(String))

            Dim date_RS As Date = datStart

            While (date_RS <= datStop)

                m_dtRadniSati.Columns.Add(DateToString(date_RS, False), GetType(Double))
                date_RS = date_RS.AddDays(1)

            End While

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Recreates the pivot table with only the three contract columns; user columns and SUM are
    ''' added later by InsertContractColumn_If_not_exists.
    ''' </summary>
    Public Sub Create_DataSource_RadniSatiTotal()
        Try

            m_dtRadniSatiTotal = New DataTable

            m_dtRadniSatiTotal.Columns.Add("CJ_CNT_ID", GetType(Integer))
            m_dtRadniSatiTotal.Columns.Add("CNT_NAME", GetType(String))
            m_dtRadniSatiTotal.Columns.Add("CNT_COLOR", GetType(Integer))


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' Before any search m_dtResult is Nothing, so the Rows access raises an exception and
            ' the catch shows its message.
            If (m_dtResult.Rows.Count = 0) Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Does nothing while m_UserId is 0. Any exception from the detail form is caught and not
    ''' shown.
    ''' </summary>
    Private Sub lblUserAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If m_UserId = 0 Then
                Exit Sub
            End If
            DRATATO.mod_Functions.ShowUserDetail(m_UserId)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the Croatian month name and the year, separated by a space, using the hr-HR culture.
    ''' Month - 1 is needed because MonthNames is zero-based, so month 3 reads MonthNames(2). On an
    ''' exception it returns the empty string it started with.
    ''' </summary>
    Public Function GetCroatianMonth_year(ByVal sImput As Date) As String
        Dim sPodatak As String = ""
        Try


            Dim currentDate As DateTime
            Dim currentCulture As Globalization.CultureInfo
            currentDate = sImput
            currentCulture = New Globalization.CultureInfo("hr-HR", False)
            Dim deInfo As Globalization.DateTimeFormatInfo = currentCulture.DateTimeFormat

            Dim s1 As String = deInfo.MonthNames(currentDate.Month - 1).ToString
            Dim s2 As String = deInfo.ShortestDayNames.GetValue(currentDate.DayOfWeek).ToString
            Dim s3 As String = deInfo.ShortestDayNames.GetValue(currentDate.DayOfWeek).ToString

            sPodatak = s1 + " " + currentDate.Year.ToString

        Catch ex As Exception

        End Try
        Return sPodatak
    End Function
    ''' <summary>
    ''' Lets other forms refresh this report; it re-runs the full search with the current checkbox
    ''' and picker state.
    ''' </summary>
    Public Sub UpdateData()
        Try

            btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' OFF_LABEL is styled as a button in grdRS_InitializeLayout. Clicking it opens the offer named
    ''' by the row's OFF_ID, and an empty label cell does nothing.
    ''' </summary>
    Private Sub grdRS_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdItems.ClickCellButton
        Try

            If e.Cell.Column.Key = "OFF_LABEL" Then
                If e.Cell.Value.Equals(DBNull.Value) = True Then
                    Exit Sub
                End If

                ShowOfferDetail(GetValue(e.Cell.Row, "OFF_ID"))

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Converts the screen cursor position to grid client coordinates and takes the deepest UI
    ''' element under it. It then climbs the Parent chain until Nothing. Every branch ends at the
    ''' parent step, so the loop visits the element and each of its ancestors once and then stops.
    ''' </summary>
    Private Sub grdRS_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick

        Try
            Dim pt As Point = Cursor.Position
            pt = grdItems.PointToClient(pt)
            Dim b_UIElement As Infragistics.Win.UIElement
            b_UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(pt)

            If b_UIElement IsNot Nothing Then

                While b_UIElement IsNot Nothing

                    If b_UIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then

                    ElseIf b_UIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        GoTo NextParent

                    ElseIf b_UIElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If

NextParent:
                    b_UIElement = b_UIElement.Parent

                End While

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Keeps the item count in the grid caption in step with the rows the user's filters leave
    ''' visible.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub
    Public Sub SetHeader()
        Try

            ' Counts only data rows that pass the filter, leaving out group-by header rows. Errors
            ' are ignored, so the caption simply keeps its old text.
            grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdRS_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            GridSettingsColors(Me.grdItems, True)

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            Dim summary As Infragistics.Win.UltraWinGrid.SummarySettings
            ' Summaries are cleared first because this event runs on every rebind, and adding
            ' again would duplicate the footers.
            grdItems.DisplayLayout.Bands(0).Summaries.Clear()

            ' Three sums are fixed at the bottom: quantity, net amount, and amount with tax. The
            ' last one is set apart by a light grey background.
            summary = grdItems.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns("OA_COUNT"))
            summary.DisplayFormat = "Količina {0:#,##0.00}"
            summary.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            summary.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.Left
            summary.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            summary.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            summary.Appearance.TextVAlign = Infragistics.Win.VAlign.Default

            summary = grdItems.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns("TOTAL"))
            summary.DisplayFormat = "Cijena {0:#,##0.00}"
            summary.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            summary.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.Left
            summary.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            summary.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            summary.Appearance.TextVAlign = Infragistics.Win.VAlign.Default

            summary = grdItems.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns("TOTAL_BRUTO"))
            summary.DisplayFormat = "Cijena + PDV {0:#,##0.00}"
            summary.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            summary.Appearance.BackColor = Color.LightGray
            summary.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.Left
            summary.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            summary.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            summary.Appearance.TextVAlign = Infragistics.Win.VAlign.Top

            ' The button style makes ClickCellButton fire for this column, which
            ' grdRS_ClickCellButton uses to open the offer.
            Me.grdItems.DisplayLayout.Bands(0).Columns("OFF_LABEL").Style = ColumnStyle.Button
            Me.grdItems.DisplayLayout.Bands(0).Columns("OFF_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("OFF_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("OFF_LABEL").CellAppearance.ForeColor = Color.Blue

            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' Free row sizing lets the multi-line description columns grow rows to fit their text.
            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS2").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS2").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS2").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            Me.grdItems.DisplayLayout.Bands(0).Columns("ART_NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("ART_NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            Me.grdItems.DisplayLayout.Bands(0).Columns("ART_SIFRA").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("ART_SIFRA").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns


            ' Each call passes the column key, a header caption, and for numeric columns the
            ' #,##0.00 format; the captions are what the Excel export shows as headers.
            GridSettingsColumns(Me.grdItems, "OFF_LABEL", "Ponuda" + vbCrLf + "br.", 50, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "ART_SIFRA", "Šifra", 50, 1, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "ART_NAZIV", "Artikal", 100, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "AG_NAME", "Grupa", 100, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "OA_ART_OPIS", "Opis", 200, 4, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "OA_ART_OPIS2", "Dodatni opis", 100, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "OA_MJERA", "Jed.", 70, 6, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "OA_PRICE", "Cijena", 70, 7, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "TAX_VALUE", "PDV", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "OA_COUNT", "Kol.", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "OA_DISCOUNT", "Rabat ", 70, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "TOTAL", "Iznos", 70, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "TOTAL_BRUTO", "Iznos + PDV", 70, 12, Infragistics.Win.HAlign.Right, "#,##0.00")

            ' The group column is hidden whenever an article or group filter is active. The tax,
            ' code and description columns follow the local G_Postavke_LOCAL display settings.
            Me.grdItems.DisplayLayout.Bands(0).Columns("AG_NAME").Hidden = m_Filter.GROUP_ID > 0 Or m_Filter.ARTIKL_ID > 0
            Me.grdItems.DisplayLayout.Bands(0).Columns("TAX_VALUE").Hidden = Not G_Postavke_LOCAL.Show_PDV
            Me.grdItems.DisplayLayout.Bands(0).Columns("ART_SIFRA").Hidden = Not (G_Postavke_LOCAL.Show_SIFRA)
            Me.grdItems.DisplayLayout.Bands(0).Columns("OA_ART_OPIS").Hidden = Not (G_Postavke_LOCAL.Show_OPIS)

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Colours the Label cell from CNT_COLOR, read as a packed ARGB integer; for example -65536
    ''' gives opaque red. Zero or a missing value leaves the default colour, and any error is
    ''' ignored.
    ''' </summary>
    Private Sub grdRS_sum_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try

            If GetValue(e.Row, "CNT_COLOR") Is Nothing = False Then
                If Not GetValue(e.Row, "CNT_COLOR") = 0 Then
                    e.Row.Cells("Label").Appearance.BackColor = Color.FromArgb(CInt(GetValue(e.Row, "CNT_COLOR")))
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Needs an active cell. The column key is parsed as a date, so a cell in a non-date column
    ''' such as ZAPOSLENIK makes Date.Parse throw, and the catch shows the message.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try

            Dim oCell As Infragistics.Win.UltraWinGrid.UltraGridCell
            oCell = grdItems.ActiveCell

            If oCell Is Nothing = True Then
                MessageBox.Show("Označite čeliju zaposlenik / datum koju želite administrirati!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sUser As String, iUser_id As Integer, sKey As String, datCELL As Date

            sUser = GetValue(oCell.Row, "ZAPOSLENIK")
            iUser_id = GetValue(oCell.Row, "ZAPOSLENIK_ID")
            sKey = oCell.Column.Key
            datCELL = Date.Parse(sKey)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Stops quietly when the logged-in user may not export, and returns when the save dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell() = False Then Exit Sub

            Dim saveFileDialog As New SaveFileDialog
            Dim path As String

            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If saveFileDialog.ShowDialog = DialogResult.OK Then
                path = saveFileDialog.FileName
            Else
                Return
            End If

            Dim workbook As New Infragistics.Documents.Excel.Workbook
            Dim worksheet As Infragistics.Documents.Excel.Worksheet

            worksheet = workbook.Worksheets.Add("Obracun")

            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300

            ' The filter text goes in the top-left cell as a large dark-blue heading. The grid is
            ' exported starting at row 2, which leaves row 1 empty between the heading and the
            ' data.
            worksheet.Rows(0).Cells(0).Value = Me.m_FilterIspis

            Me.UltraGridExcelExporter1.Export(Me.grdItems, worksheet, 2, 0)
            workbook.Save(path)

            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + vbCrLf + path + vbCrLf + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Starts the saved file by its own path, so the shell opens it with the program
                ' registered for .xls.
                Dim pro_Excell As New System.Diagnostics.Process
                pro_Excell.StartInfo.Arguments = """" & path & """ /e"
                pro_Excell.StartInfo.FileName = path
                pro_Excell.Start()

            End If

        Catch ex As Exception

            ' Resets the cursor and shows the error as an info message instead of through
            ' SHOW_EXCEPTION_MESSAGE.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the article list as a modal picker. On OK with a selected row it stores the name in
    ''' the filter and the label, and the ART_ID. The filter takes effect at the next search, and
    ''' only if cbArtikal is checked.
    ''' </summary>
    Private Sub btnListArtikli_Click(sender As Object, e As EventArgs) Handles btnListArtikli.Click
        Try

            Dim frmTemp As New frm_FIN_ArticleList(True)

            If frmTemp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmTemp.grdItems.ActiveRow Is Nothing Then

                    m_Filter.ARTIKL = GetValue(frmTemp.grdItems.ActiveRow, "ART_NAZIV")
                    Me.lblArtikl.Text = GetValue(frmTemp.grdItems.ActiveRow, "ART_NAZIV")
                    m_Filter.ARTIKL_ID = GetValue(frmTemp.grdItems.ActiveRow, "ART_ID")

                End If
            End If
            frmTemp.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Handles btnListGrupe, not a user list. It stores AG_ID and shows AG_NAME in lblGrupa, which
    ''' SetFilter later copies into the filter text.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListGrupe.Click
        Try


            Dim frmTemp As New frm_FIN_ArtikalGrupaLista(True)
            If frmTemp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmTemp.grdItems.ActiveRow Is Nothing Then

                    m_Filter.GROUP_ID = GetValue(frmTemp.grdItems.ActiveRow, "AG_ID")
                    Me.lblGrupa.Text = GetValue(frmTemp.grdItems.ActiveRow, "AG_NAME")

                End If
            End If
            frmTemp.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the detail for the selected article; after SetFilter has cleared the selection the id
    ''' passed is 0.
    ''' </summary>
    Private Sub lblArtikl_Click(sender As Object, e As EventArgs) Handles lblArtikl.Click

        ShowArticalDetail(m_Filter.ARTIKL_ID, 0)

    End Sub
    ''' <summary>
    ''' These handlers only show or hide the input panels. SetFilter reads the checkboxes
    ''' themselves, so a hidden panel's old value is ignored while its box is unchecked.
    ''' </summary>
    Private Sub cbArtikal_CheckedChanged(sender As Object, e As EventArgs) Handles cbArtikal.CheckedChanged
        Me.panArtical.Visible = cbArtikal.Checked
    End Sub
    Private Sub cbGrupaArtikala_CheckedChanged(sender As Object, e As EventArgs) Handles cbGrupaArtikala.CheckedChanged
        Me.panGroup.Visible = cbGrupaArtikala.Checked
    End Sub
    Private Sub cbGodina_CheckedChanged(sender As Object, e As EventArgs) Handles cbGodina.CheckedChanged
        Me.cmbYear.Visible = cbGodina.Checked
    End Sub
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        Me.panDate.Visible = cbDate.Checked
    End Sub
End Class

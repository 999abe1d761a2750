' Shows a grouped list of statements in a grid, filtered by business year and/or date range, and
' exports it to Excel. Load calls SetControls to fill the filter controls and then btnFind_Click.
' That calls SetFilter to copy the checked options into m_Filter and build the text m_FilterIspis,
' then queries DAL_DB_FINANCE.IZV_FIN_IZVODI and binds the first returned table to grdItems, whose
' InitializeLayout groups rows by TR_IZVOD_RACUN. The same m_FilterIspis text is shown in
' lblResult and written above the exported grid. The helper methods build pivot tables keyed by
' contract and user, and calendar appointments from m_dtResult.
Imports Infragistics.Documents.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports System.Globalization
Imports Infragistics.Win.UltraWinSchedule
Imports DRATATO

Public Class frm_IZV_FIN_IZVODI
    ''' <summary>
    ''' Applies the shared colours, font and title styles, fills the filter controls, and runs a
    ''' first search with Nothing arguments so the grid holds data as soon as the form opens.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles Me.Load
        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_LABEL_VALUE(lblResult, True)

        ' Must run before btnFind_Click, because SetFilter reads cmbYear and the date pickers that
        ' SetControls fills.
        SetControls()
        Me.Text = "Izvodi"
        btnFind_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Adds the current year and the ten years before it to cmbYear (11 entries, e.g. 2024 down to
    ''' 2014), selects the current year, and sets the range from the first of the current month to
    ''' now. Items is not cleared first, so a second call would add the years again.
    ''' </summary>
    Public Sub SetControls()
        Try

            For i As Integer = 0 To 10
                cmbYear.Items.Add(Now.Year - i)
            Next

            cmbYear.SelectedIndex = 0

            dtEnd.Value = Now
            dtStart.Value = New Date(Now.Year, Now.Month, 1)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form and returns, so ShowPrecaci never receives Escape. Every other key
    ''' goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Return
        End If
        ShowPrecaci(e)
    End Sub
    ''' <summary>
    ''' m_Filter is created here so that it exists before the Load handler's first search, where
    ''' SetFilter writes into it.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        lblTitle.Text = "Izvještaj - Financijski izvještaj za artikle u ponudi - detaljni "
        m_Filter = New BASE_FILTER

    End Sub
    '============================================================================================
    Private m_FilterIspis As String
    ''' <summary>
    ''' First table returned by the last search. It is the grid's data source and is read by
    ''' LoadJournalItems and btnPrint_Click.
    ''' </summary>
    Private m_dtResult As DataTable
    Private m_dtResultTotal As DataTable
    ''' <summary>
    ''' Read by lblUserAssign_Click, which does nothing while this is 0.
    ''' </summary>
    Dim m_UserId As Integer
    Dim m_CompanyId As Integer
    Dim m_ProjectId As Integer
    '============================================================================================
    Public Sub LoadJournalItems()
        UltraCalendarInfo2.Appointments.Clear()
        Dim ap As Appointment
        For i As Integer = 0 To m_dtResult.Rows.Count - 1
            Try
                ap = New Appointment(GetValue(m_dtResult.Rows(i), "GX_DATE"), GetValue(m_dtResult.Rows(i), "GX_DATE"))
                ' A row with GX_HOURS 7.5 and PT_ART_NAZIV "X" gives the subject "( 7.5) - X".
                ap.Subject = ("( " & ((GetValue(m_dtResult.Rows(i), "GX_HOURS")).ToString()) & ") - ") + GetValue(m_dtResult.Rows(i), "PT_ART_NAZIV")
                ap.Location = GetValue(m_dtResult.Rows(i), "GX_HOURS")
                ap.Description = GetValue(m_dtResult.Rows(i), "GX_DESCRIPTION")
                ap.AllDayEvent = True
                ap.DataKey = GetValue(m_dtResult.Rows(i), "GX_ID")
                ap.Locked = True
                UltraCalendarInfo2.Appointments.Add(ap)
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Created in the constructor, overwritten by SetFilter before every query and passed as-is to
    ''' IZV_FIN_IZVODI.
    ''' </summary>
    Private m_Filter As BASE_FILTER

    ''' <summary>
    ''' Clears m_FilterIspis, then handles each option in turn. A checked option has its value
    ''' copied into m_Filter and a description line added. An unchecked option is reset to 0 or
    ''' Nothing, so a value from an earlier search does not carry over. Year is handled before date,
    ''' so its line comes first in the description.
    ''' </summary>
    Public Sub SetFilter()
        Try

            m_FilterIspis = ""

            '===============================================================================
            If cbGodina.Checked = True Then
                ' cmbYear.Text is converted implicitly to the type of YEAR. The combo only holds
                ' the year numbers added by SetControls.
                m_Filter.YEAR = cmbYear.Text
                SetIspisFilter("Poslovna godina: " & m_Filter.YEAR.ToString())
            Else
                m_Filter.YEAR = 0
            End If

            If cbDate.Checked = True Then
                ' The picker values pass through DateToMinHour and DateToMaxHour before being
                ' stored. The description line is then built from the stored values, not from the
                ' raw pickers.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Datum od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


            '===============================================================================


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one line to m_FilterIspis. A line break is added only when the existing text is not
    ''' blank, so the first line has no leading break. For example, a year line followed by a date
    ''' line gives two lines joined by vbNewLine. m_FilterIspis must not be Nothing; SetFilter sets
    ''' it to "" first.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis & vbNewLine
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the filter, runs the query, shows the filter text and binds the result. The Load
    ''' handler and UpdateData call it with Nothing arguments.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try

            SetFilter()

            Dim dal_FINANCE As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
            Dim ds As DataSet = dal_FINANCE.IZV_FIN_IZVODI(m_Filter)
            ' Only the first table of the returned DataSet is used.
            m_dtResult = ds.Tables(0)

            lblResult.Text = m_FilterIspis
            ' Binding raises grdItems.InitializeLayout, where grouping, sorting and the column
            ' setup are applied.
            grdItems.DataSource = m_dtResult

            ' When there are rows, the last top-level row is activated and scrolled to the top of
            ' the view, and the grid takes focus.
            If grdItems.Rows.Count > 0 Then
                grdItems.Rows(grdItems.Rows.Count - 1).Activate()
                grdItems.ActiveRowScrollRegion.FirstRow = grdItems.ActiveRow
                Me.ActiveControl = grdItems
            End If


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
    ''' Searches m_dtRadniSatiTotal row by row for a CJ_CNT_ID equal to iCONTRACT_ID and returns the
    ''' first match. If none is found, it adds a row and fills its id, name and colour. Two calls
    ''' with the same id, e.g. 5 then 5, add one row and return it both times.
    ''' Create_DataSource_RadniSatiTotal must run first. On an exception it shows the message and
    ''' returns Nothing.
    ''' </summary>
    Public Function Get_RS_TOTAL_ROW(ByVal iCONTRACT_ID As Integer, ByVal sCONTRACT As String, ByVal iColor As Integer) As DataRow
        Try
            Dim iCJ_CNT_ID As Integer
            Dim newRow As DataRow
            For i As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                iCJ_CNT_ID = GetValue(m_dtRadniSatiTotal.Rows(i), "CJ_CNT_ID")
                If iCJ_CNT_ID = iCONTRACT_ID Then
                    Return m_dtRadniSatiTotal.Rows(i)
                End If
            Next
            ' Rows.Add takes a value array, so False lands in the first column (CJ_CNT_ID) and is
            ' overwritten two lines below.
            newRow = m_dtRadniSatiTotal.Rows.Add(False)

            newRow.Item("CNT_NAME") = sCONTRACT
            newRow.Item("CJ_CNT_ID") = iCONTRACT_ID
            newRow.Item("CNT_COLOR") = iColor

            Return newRow

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a row to m_dtRadniSati for the given ZAPOSLENIK_ID unless one already exists, in which
    ''' case it leaves at the first match. After adding, grdItems.UpdateData commits any pending
    ''' grid edits. Create_DataSource_RadniSati must run first.
    ''' </summary>
    Public Sub InsertUserROW_IfNotExists(ByVal iUSER_ID As Integer, ByVal sUSER As String)
        Try
            Dim iCJ_USER_ID As Integer
            Dim bExist As Boolean = False
            For i As Integer = 0 To m_dtRadniSati.Rows.Count - 1
                iCJ_USER_ID = GetValue(m_dtRadniSati.Rows(i), "ZAPOSLENIK_ID")
                If iCJ_USER_ID = iUSER_ID Then
                    Exit Sub
                End If
            Next
            Dim newRow As DataRow
            newRow = m_dtRadniSati.Rows.Add(False)
            newRow.Item("ZAPOSLENIK_ID") = iUSER_ID
            newRow.Item("ZAPOSLENIK") = sUSER
            grdItems.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The column key is the id text followed by the name, e.g. 12 and "X" give key "12X" with
    ''' caption "X". The column type is Double, and an existing key leaves the table unchanged.
    ''' </summary>
    Public Sub InsertContractColumn_If_not_exists(ByVal iID As Integer, ByVal sNAME As String)
        Try

            If m_dtRadniSatiTotal.Columns.Contains(iID.ToString & sNAME) = False Then
                Dim newColumn As DataColumn
                newColumn = m_dtRadniSatiTotal.Columns.Add(iID.ToString & sNAME, GetType(System.Double))
                newColumn.Caption = sNAME
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Pivots m_dtResultTotal into m_dtRadniSatiTotal, with one row per CJ_CNT_ID and one Double
    ''' column per user key (id followed by name), adding HOURS_SUM into the matching cell. For
    ''' example, two rows for user 1 "A" on contract 7 with 2 and 3 hours give cell "1A" = 5 in the
    ''' contract-7 row. A SUM column is then added and filled per row. Both tables must exist, with
    ''' the three fixed columns of Create_DataSource_RadniSatiTotal.
    ''' </summary>
    Public Sub LoadRadnaListaTOTALData()
        Try
            Dim iCJ_USER_ID As Integer
            Dim sCJ_USER As String
            Dim dCJ_RS_HOURS As Double
            Dim iCJ_CNT_COLOR As Integer
            Dim iCJ_CNT_ID As Integer
            Dim iCNT_NAME As String
            Dim newRow As DataRow

            '=====================================================================================================================================
            '=====================================================================================================================================
            '=====================================================================================================================================
            For i As Integer = 0 To m_dtResultTotal.Rows.Count - 1

                iCJ_USER_ID = GetValue(m_dtResultTotal.Rows(i), "CJ_USER_ID")
                sCJ_USER = GetValue(m_dtResultTotal.Rows(i), "USER_ART_NAZIV")
                dCJ_RS_HOURS = GetValue(m_dtResultTotal.Rows(i), "HOURS_SUM")

                iCJ_CNT_COLOR = GetValue(m_dtResultTotal.Rows(i), "CNT_COLOR")
                iCJ_CNT_ID = GetValue(m_dtResultTotal.Rows(i), "CJ_CNT_ID")
                iCNT_NAME = GetValue(m_dtResultTotal.Rows(i), "CNT_NAME")

                '=====================================================================================================================================
                InsertContractColumn_If_not_exists(iCJ_USER_ID, sCJ_USER)

                '=====================================================================================================================================
                newRow = Get_RS_TOTAL_ROW(iCJ_CNT_ID, iCNT_NAME, iCJ_CNT_COLOR)
                ' A newly added column starts as DBNull in every row, so the first value is stored
                ' directly and later values are added to it.
                If newRow(iCJ_USER_ID.ToString & sCJ_USER).Equals(DBNull.Value) Then
                    newRow(iCJ_USER_ID.ToString & sCJ_USER) = dCJ_RS_HOURS
                Else
                    Dim dRS_TOTAL_HOURS As Double = CDbl(newRow(iCJ_USER_ID.ToString & sCJ_USER))
                    dRS_TOTAL_HOURS = dRS_TOTAL_HOURS + dCJ_RS_HOURS
                    newRow(iCJ_USER_ID.ToString & sCJ_USER) = dRS_TOTAL_HOURS
                End If
            Next

            '=====================================================================================================================================
            '=====================================================================================================================================
            '=====================================================================================================================================
            InsertContractColumn_If_not_exists(999999, "SUM")
            For i As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                Dim dTotalByUser As Double = 0.0
                Dim dValue As Double
                ' Index 3 skips the fixed columns CJ_CNT_ID, CNT_NAME and CNT_COLOR.
                Dim j As Integer = 3
                For j = 3 To m_dtRadniSatiTotal.Columns.Count - 1
                    If m_dtRadniSatiTotal.Rows(i)(j).Equals(DBNull.Value) = False Then
                        dValue = CDbl(m_dtRadniSatiTotal.Rows(i)(j))
                        dTotalByUser = dTotalByUser + dValue
                    End If
                Next

                ' When the inner For ends, j equals Columns.Count, so j - 1 is the SUM column.
                ' With 3 fixed columns, 2 user columns and SUM (6 columns), the loop ends at 6 and
                ' writes to index 5. On a first pass the SUM cell is still DBNull, so it adds
                ' nothing to the total.
                m_dtRadniSatiTotal.Rows(i)(j - 1) = dTotalByUser
            Next
            '=====================================================================================================================================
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
    ''' Creates m_dtRadniSati with ZAPOSLENIK_ID, ZAPOSLENIK and one Double column per day from
    ''' datStart through datStop, keyed by DateToString. The loop compares full date-times: start on
    ''' the 1st at 10:00 and stop on the 3rd at 09:00 gives columns for the 1st and 2nd only. If
    ''' datStart is later than datStop, only the two fixed columns exist. btnADD_Click parses these
    ''' keys back into dates.
    ''' </summary>
    Public Sub Create_DataSource_RadniSati(ByVal datStart As Date, ByVal datStop As Date)
        Try


            m_dtRadniSati = New DataTable
            m_dtRadniSati.Columns.Add("ZAPOSLENIK_ID", GetType(Integer))
            m_dtRadniSati.Columns.Add("ZAPOSLENIK", GetType(String))

            Dim iDAY As Date = datStart
            While iDAY <= datStop
                Dim newColumn As DataColumn
                newColumn = m_dtRadniSati.Columns.Add(DateToString(iDAY, False), GetType(System.Double))
                iDAY = iDAY.AddDays(1)
            End While

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Column order matters: LoadRadnaListaTOTALData treats indexes 0 to 2 as these fixed columns
    ''' and sums from index 3.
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

    Private m_DY As Day
    Private m_dtRadniSati As DataTable
    Private m_dtRadniSatiTotal As DataTable
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Stops with an information message when m_dtResult has no rows. m_dtResult must already be
    ''' loaded, or reading Rows fails and the exception message is shown.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens ShowUserDetail only for a nonzero m_UserId. Any exception is swallowed without a
    ''' message.
    ''' </summary>
    Private Sub lblUserAssign_Click(sender As Object, e As EventArgs)
        Try
            If m_UserId <> 0 Then ShowUserDetail(m_UserId)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the hr-HR month name, a space and the year. MonthNames is zero-based, so March
    ''' (Month 3) reads MonthNames(2), and March 2024 gives that name followed by " 2024". If
    ''' anything fails, it returns "".
    ''' </summary>
    Function GetCroatianMonth_year(ByVal sImput As Date) As String
        Dim sRET As String = ""
        Try

            Dim day As DateTime = sImput
            Dim HR_OUTPUT_DATE_FORMAT_PROVIDER As DateTimeFormatInfo = New CultureInfo("hr-HR", False).DateTimeFormat

            Dim croatianMonth As String = HR_OUTPUT_DATE_FORMAT_PROVIDER.MonthNames(day.Month - 1).ToString()
            Dim croatianShortDayNames As String() = HR_OUTPUT_DATE_FORMAT_PROVIDER.ShortestDayNames
            Dim croatianShortDayName As String = HR_OUTPUT_DATE_FORMAT_PROVIDER.ShortestDayNames(day.DayOfWeek).ToString()
            sRET = croatianMonth & " " & day.Year.ToString

        Catch ex As Exception
        End Try
        Return sRET
    End Function

    ''' <summary>
    ''' Lets callers rerun the search using the current state of the filter controls.
    ''' </summary>
    Public Sub UpdateData()
        Try

            btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Acts only on the OFF_LABEL button column. When the cell is not DBNull, it opens
    ''' ShowOfferDetail with the same row's OFF_ID.
    ''' </summary>
    Private Sub grdRS_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try

            If e.Cell.Column.Key = "OFF_LABEL" Then
                If (Not e.Cell.Value.Equals(DBNull.Value)) Then ShowOfferDetail(GetValue(e.Cell.Row, "OFF_ID"))
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the cursor's screen position to grid client coordinates, hit-tests the grid's UI
    ''' element tree at that point, and walks up through Parent until it reaches Nothing.
    ''' </summary>
    Private Sub grdRS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try

            Dim ptCurPos As System.Drawing.Point = Cursor.Position
            ptCurPos = grdItems.PointToClient(ptCurPos)
            Dim element As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(ptCurPos)
            If Not element Is Nothing Then

                Do While Not element Is Nothing
                    If element.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then

                    ElseIf element.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then

                    ElseIf element.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If
                    element = element.Parent
                Loop
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    '==============================================================================================
    '==============================================================================================
    '==============================================================================================
    Private Sub grdItems_InitializeGroupByRow(sender As Object, e As InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow
        Try

            If e.Row.Column.Key = "TR_IZVOD_RACUN" Then
                e.Row.Description = "Račun: " + e.Row.GetChild(ChildRow.First).Cells("TR_IZVOD_RACUN").Value + "    Broj izvoda: " + e.Row.Rows.Count.ToString

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Refilters change the visible rows, so the caption count is recomputed.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub
    ''' <summary>
    ''' The caption counts rows that pass the filter, excluding group-by rows, so only data rows are
    ''' counted. Errors leave the caption unchanged.
    ''' </summary>
    Public Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub
    '==============================================================================================
    '==============================================================================================
    '==============================================================================================
    Private Sub grdRS_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.Bands(0).GroupHeadersVisible = False

            grdItems.DisplayLayout.GroupByBox.Hidden = True
            grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            ' SummaryDisplayArea is assigned again below, and the later GroupByRowsFooter value is
            ' the one in effect.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.Top

            grdItems.DisplayLayout.Bands(0).Columns("TR_IZVOD_RACUN").HiddenWhenGroupBy = DefaultableBoolean.True
            grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            ' False means ascending and True makes this column the group-by column. The column
            ' itself is hidden inside groups by the line above.
            grdItems.DisplayLayout.Bands(0).SortedColumns.Add("TR_IZVOD_RACUN", False, True)

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.GroupByRowsFooter

            grdItems.DisplayLayout.Bands(0).Summaries.Clear()
            ' Row filtering is off, so the FilterRow UI and the Contains default set below show no
            ' filter row while this stays False.
            grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
            grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow


            ' Arguments are key, caption, width, position, alignment and format.
            GridSettingsColumns(grdItems, "TR_IZVOD_RACUN", "Račun", 50, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TR_BROJ", "Broj izvoda", 50, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TR_DATUM", "Datum", 100, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TR_DATUM_VALUTE", "Datum valute", 100, 3, HAlign.Left, Nothing)

            ' "#,##0" shows whole numbers with the current culture's group separator, e.g. 1234 as
            ' 1,234 under an English culture.
            GridSettingsColumns(grdItems, "BR_STAVKI", "Broj stavki", 70, 7, HAlign.Right, "#,##0")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Needs an active cell. It reads ZAPOSLENIK and ZAPOSLENIK_ID from the cell's row and parses
    ''' the column key as a date, which matches the day columns of m_dtRadniSati. On a column whose
    ''' key is not a date, Date.Parse throws and the message is shown.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try

            Dim oCELL As UltraGridCell = grdItems.ActiveCell
            If oCELL Is Nothing Then
                MessageBox.Show("Označite čeliju zaposlenik / datum koju želite administrirati!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim sZape As String = GetValue(oCELL.Row, "ZAPOSLENIK")
            Dim iZape As Integer = GetValue(oCELL.Row, "ZAPOSLENIK_ID")
            Dim selDate As Date = Date.Parse(oCELL.Column.Key)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exits silently when the logged-in user lacks CanExportToExcell, and also when the save
    ''' dialog is cancelled. Otherwise it writes m_FilterIspis into the first cell of a new
    ''' "Obracun" sheet, exports the grid below it, saves the file, and offers to open it through
    ''' Process.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim sFileName As String
            ' Using disposes the dialog at End Using. The chosen path survives in sFileName.
            Using twc As SaveFileDialog = New SaveFileDialog()

            With twc
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If twc.ShowDialog = Windows.Forms.DialogResult.OK Then
                sFileName = twc.FileName
            Else
                Exit Sub
            End If
            End Using

            Dim workbook As Workbook = New Workbook

            Dim worksheet As Worksheet = workbook.Worksheets.Add("Obracun")
            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' The export starts at row index 2, leaving row 0 for the filter text and row 1 empty.
            UltraGridExcelExporter1.Export(grdItems, worksheet, 2, 0)

            workbook.Save(sFileName)

            ' The cursor is reset on success and also in the Catch.
            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim a As New Process
                a.StartInfo.Arguments = Chr(34) & sFileName & Chr(34) & " /e"
                a.StartInfo.FileName = sFileName
                a.Start()
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Only shows or hides the combo. SetFilter decides by cbGodina.Checked, not by visibility.
    ''' </summary>
    Private Sub cbGodina_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGodina.CheckedChanged
        cmbYear.Visible = cbGodina.Checked
    End Sub
    ''' <summary>
    ''' Only shows or hides the date panel. SetFilter decides by cbDate.Checked.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
    Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColapse.Click
        Try


            ' True collapses nested rows as well as the top-level group rows.
            grdItems.Rows.CollapseAll(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Try
            ' True expands nested rows as well as the top-level group rows.
            grdItems.Rows.ExpandAll(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class

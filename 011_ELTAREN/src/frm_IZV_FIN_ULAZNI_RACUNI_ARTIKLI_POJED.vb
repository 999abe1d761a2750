' Builds a report of incoming-invoice items on a form, filtered by an optional company and an
' optional date range. The find button runs SetFilter, which rebuilds the shared m_Filter and a
' readable filter summary through SetIspisFilter. The data layer is then queried with m_Filter,
' and its first table is bound to the grid. The grid's layout, row-count header and Excel export
' all work from that bound result and the summary text. The working-hours helpers share
' m_dtRadniSati and m_dtRadniSatiTotal, which must first be built by their Create_DataSource
' methods before rows or columns are added to them.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Main_Global

Imports DRATATO.mod_GUI
Imports System.Globalization

Public Class frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED
    ''' <summary>
    ''' Readable, newline-separated summary of the active filters. SetFilter rebuilds it before each
    ''' search; it is then shown in lblResult and written into the first cell of the Excel export.
    ''' </summary>
    Private m_FilterIspis As String

    ''' <summary>
    ''' First table returned by the last search and bound to the grid. It is Nothing until a search
    ''' has run, so readers such as LoadJournalItems and btnPrint_Click depend on btnFind_Click
    ''' having run first.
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
    ''' Created once in the constructor and kept for the form's lifetime, so a company picked in the
    ''' dialog survives across searches until SetFilter clears it.
    ''' </summary>
    Private m_Filter As DRATATO.BASE_FILTER

    Private m_DY As Infragistics.Win.UltraWinSchedule.Day

    ''' <summary>
    ''' Per-employee table with one Double column per day, built by Create_DataSource_RadniSati.
    ''' </summary>
    Private m_dtRadniSati As DataTable
    ''' <summary>
    ''' Pivot table with one row per contract, one column per employee and a final SUM column; its
    ''' three fixed columns come from Create_DataSource_RadniSatiTotal.
    ''' </summary>
    Private m_dtRadniSatiTotal As DataTable

    ''' <summary>
    ''' Set only at the end of Load. cbCompany_CheckedChanged therefore opens the company picker
    ''' only after the form has finished loading, not while the checkbox is being set up.
    ''' </summary>
    Private m_FORM_LOADED As Boolean

    ''' <summary>
    ''' Applies the shared colour, font and title styles, then the default dates, and only then
    ''' marks the form as loaded.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_VALUE(lblResult, True)

        SetControls()

        Me.Text = "Detaljni izvještaj za ponude"
        m_FORM_LOADED = True
    End Sub

    Public Sub SetControls()
        Try

            ' Default range runs from the first day of the current month to now, e.g. on the 17th
            ' it covers the 1st to the 17th; SetFilter later passes both values through
            ' DateToMinHour and DateToMaxHour.
            dtEnd.Value = Now
            dtStart.Value = New Date(Now.Year, Now.Month, 1)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form; every other key is handed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        lblTitle.Text = "Izvještaj - Izvještaj za ulazne stavke ulaznog računa - detaljni "

        m_Filter = New DRATATO.BASE_FILTER
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Rebuilds the calendar from m_dtResult, turning each row into a locked all-day appointment on
    ''' GX_DATE. Its subject is formed as "( hours) - name" and GX_ID is kept as its DataKey. A row
    ''' that fails conversion shows a message and the loop moves on to the next row.
    ''' </summary>
    Public Sub LoadJournalItems()
        UltraCalendarInfo2.Appointments.Clear()

        Dim i As Integer
        Dim appt As Infragistics.Win.UltraWinSchedule.Appointment

        For i = 0 To m_dtResult.Rows.Count - 1
            Try
                appt = New Infragistics.Win.UltraWinSchedule.Appointment(CDate(GetValue(m_dtResult.Rows(i), "GX_DATE")), CDate(GetValue(m_dtResult.Rows(i), "GX_DATE")))
                appt.Subject = "( " + GetValue(m_dtResult.Rows(i), "GX_HOURS").ToString + ") - " + GetValue(m_dtResult.Rows(i), "PT_ART_NAZIV")
                appt.Location = GetValue(m_dtResult.Rows(i), "GX_HOURS")
                appt.Description = GetValue(m_dtResult.Rows(i), "GX_DESCRIPTION")
                appt.AllDayEvent = True
                appt.DataKey = GetValue(m_dtResult.Rows(i), "GX_ID")
                appt.Locked = True
                UltraCalendarInfo2.Appointments.Add(appt)
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Next

    End Sub

    ''' <summary>
    ''' The company filter applies only when the box is checked and a company with an ID above 0 was
    ''' picked. Otherwise the ID is reset to 0, so unchecking discards the earlier choice. The date
    ''' range is set when its box is checked and set to Nothing otherwise. Summary lines are
    ''' appended company first, then dates.
    ''' </summary>
    Public Sub SetFilter()
        Try


            ' Resetting to an empty string is required before any SetIspisFilter call, which calls
            ' Trim on this field.
            m_FilterIspis = ""


            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter(cbCompany.Text + ": " + m_Filter.CompanyName)

            Else
                m_Filter.CompanyID = 0
                lblCompany.Text = ""
            End If

            If cbDate.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Ponude od " + DateToString(m_Filter.DateFrom, False) + " do " + DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a newline separator only when text is already present, so the first message has no
    ''' leading break. For example, a company line followed by a date line gives "Firma: X", a
    ''' newline, then "Ponude od ... do ...".
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis + vbNewLine
            End If

            m_FilterIspis = m_FilterIspis + sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes the filter, queries the finance data layer and binds the first table of the
    ''' result. If the query throws, the previous result stays bound and the summary label is left
    ''' unchanged.
    ''' </summary>
    Private Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click
        Try

            SetFilter()

            Dim dal As New DAL_DB_FINANCE(G_ConString)
            Dim ds As DataSet

            ds = dal.IZV_FIN_ULAZNI_RACUN_ARTICALS(m_Filter)

            m_dtResult = ds.Tables(0)

            lblResult.Text = m_FilterIspis

            grdItems.DataSource = m_dtResult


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
    ''' Finds the contract row by a linear search on CJ_CNT_ID. If none exists, it appends a new row
    ''' filled with the contract ID, name and colour. On error it returns Nothing, and the caller's
    ''' next access to the row then throws inside its own handler.
    ''' </summary>
    Public Function Get_RS_TOTAL_ROW(ByVal iCONTRACT_ID As Integer, ByVal sCONTRACT As String, ByVal iColor As Integer) As DataRow
        Try
            Dim iID As Integer

            For i As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                iID = GetValue(m_dtRadniSatiTotal.Rows(i), "CJ_CNT_ID")
                If iID = iCONTRACT_ID Then
                    Return m_dtRadniSatiTotal.Rows(i)
                End If
            Next

            'ako ga nismo našli
            Dim dr As DataRow
            ' The value passed to Rows.Add goes into the first column, CJ_CNT_ID, and is
            ' overwritten two lines below.
            dr = m_dtRadniSatiTotal.Rows.Add(False)
            dr("CNT_NAME") = sCONTRACT
            dr("CJ_CNT_ID") = iCONTRACT_ID
            dr("CNT_COLOR") = iColor
            Return dr
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Leaves the table unchanged when an employee with the same ZAPOSLENIK_ID already exists.
    ''' Otherwise it appends a row with the ID and name, then commits pending grid edits with
    ''' UpdateData.
    ''' </summary>
    Public Sub InsertUserROW_IfNotExists(ByVal iUSER_ID As Integer, ByVal sUSER As String)
        Try
            Dim i As Integer
            Dim iID As Integer
            Dim bFound As Boolean = False


            For i = 0 To m_dtRadniSati.Rows.Count - 1
                iID = CInt(GetValue(m_dtRadniSati.Rows(i), "ZAPOSLENIK_ID"))
                If iID = iUSER_ID Then
                    Exit Sub
                End If
            Next

            Dim dr As DataRow
            dr = m_dtRadniSati.Rows.Add(False)
            dr("ZAPOSLENIK_ID") = iUSER_ID
            dr("ZAPOSLENIK") = sUSER

            Me.grdItems.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The column key is the ID followed by the name, and the caption is the name alone; e.g. ID 12
    ''' with name "Ana" gives key "12Ana" and caption "Ana". An existing key is left untouched.
    ''' </summary>
    Public Sub InsertContractColumn_If_not_exists(ByVal iID As Integer, ByVal sNAME As String)
        Try
            If Not m_dtRadniSatiTotal.Columns.Contains(iID.ToString & sNAME) Then
                Dim dc As DataColumn = m_dtRadniSatiTotal.Columns.Add(iID.ToString & sNAME, GetType(Double))
                dc.Caption = sNAME
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pivots the hour sums into m_dtRadniSatiTotal. Each source row ensures a column for its
    ''' employee and a row for its contract, then adds its hours into that cell. Afterwards a SUM
    ''' column with key "999999SUM" is added, and each row's hours are totalled into it.
    ''' </summary>
    Public Sub LoadRadnaListaTOTALData()
        Try
            Dim i As Integer
            Dim j As Integer
            Dim iRadnik As Integer
            Dim sRadnik As String
            Dim fSati As Double
            Dim Color As Integer
            Dim iContractId As Integer
            Dim sContract As String
            Dim drRS As DataRow
            Dim dTemp1 As Double
            Dim dTemp2 As Double

            For i = 0 To m_dtResultTotal.Rows.Count - 1

                iRadnik = CInt(GetValue(m_dtResultTotal.Rows(i), "CJ_USER_ID"))
                sRadnik = CStr(GetValue(m_dtResultTotal.Rows(i), "USER_ART_NAZIV"))
                fSati = CDbl(GetValue(m_dtResultTotal.Rows(i), "HOURS_SUM"))

                Color = CInt(GetValue(m_dtResultTotal.Rows(i), "CNT_COLOR"))
                iContractId = CInt(GetValue(m_dtResultTotal.Rows(i), "CJ_CNT_ID"))

                sContract = CStr(GetValue(m_dtResultTotal.Rows(i), "CNT_NAME"))
                'stupac
                InsertContractColumn_If_not_exists(iRadnik, sRadnik)
                'red
                drRS = Get_RS_TOTAL_ROW(iContractId, sContract, Color)

                ' The first hours for a cell replace DBNull; later ones accumulate, e.g. 3 then
                ' 1.5 for the same contract and employee leaves 4.5.
                If drRS(iRadnik.ToString & sRadnik).Equals(DBNull.Value) Then
                    drRS(iRadnik.ToString & sRadnik) = fSati
                Else
                    dTemp1 = CDbl(drRS(iRadnik.ToString & sRadnik))
                    dTemp1 += fSati
                    drRS(iRadnik.ToString & sRadnik) = dTemp1
                End If

            Next


            'ubaci SUM stupac
            InsertContractColumn_If_not_exists(999999, "SUM")

            'svaki red rela
            For i = 0 To m_dtRadniSatiTotal.Rows.Count - 1

                ' Reset for each contract row. The inner loop starts at index 3 to skip the fixed
                ' CJ_CNT_ID, CNT_NAME and CNT_COLOR columns, and it skips empty cells. For
                ' example, 2.5 in "5Ana" and 4 in "7Ivo" total 6.5.
                dTemp1 = 0
                'svaki stupac rela
                For j = 3 To m_dtRadniSatiTotal.Columns.Count - 1

                    If Not m_dtRadniSatiTotal.Rows(i).Item(j).Equals(DBNull.Value) Then
                        dTemp2 = CDbl(m_dtRadniSatiTotal.Rows(i).Item(j))
                        dTemp1 += dTemp2
                    End If

                Next

                ' After the inner loop j equals the column count, so j - 1 addresses the last
                ' column, which is the SUM column added just before.
                m_dtRadniSatiTotal.Rows(i).Item(j - 1) = dTemp1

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
    ''' Adds two fixed employee columns and one Double column per day, named by DateToString. The
    ''' loop compares full DateTime values, so start 10:00 on the 1st and stop 09:00 on the 3rd
    ''' gives columns for the 1st and 2nd only. A start later than the stop gives no day columns.
    ''' </summary>
    Public Sub Create_DataSource_RadniSati(ByVal datStart As Date, ByVal datStop As Date)
        Try

            m_dtRadniSati = New DataTable
            m_dtRadniSati.Columns.Add("ZAPOSLENIK_ID", GetType(Integer))
            m_dtRadniSati.Columns.Add("ZAPOSLENIK", GetType(String))


            Dim i As DateTime = datStart
            Do While i <= datStop
                m_dtRadniSati.Columns.Add(DateToString(i, False), GetType(Double))
                i = i.AddDays(1)
            Loop

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Column order matters: LoadRadnaListaTOTALData skips these three columns by index, so new
    ''' fixed columns would have to be inserted here and that start index raised.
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

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops with a message when the last search returned no rows; before any search, m_dtResult is
    ''' Nothing and the resulting exception is shown by the handler.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs)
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
    ''' Opens user details only for a non-zero m_UserId; any exception is swallowed without a
    ''' message.
    ''' </summary>
    Private Sub lblUserAssign_Click(sender As System.Object, e As System.EventArgs)
        Try
            If m_UserId <> 0 Then
                DRATATO.mod_Functions.ShowUserDetail(m_UserId)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Takes the full month name from the hr-HR culture, whose MonthNames array is zero-based
    ''' (hence Month - 1), and returns it followed by the year. On any exception it returns an empty
    ''' string.
    ''' </summary>
    Public Function GetCroatianMonth_year(ByVal sImput As Date) As String
        Dim sMonth As String = ""
        Try

            Dim month As DateTime = sImput
            Dim ci As New CultureInfo("hr-HR", False)
            Dim dtfi As DateTimeFormatInfo = ci.DateTimeFormat
            Dim monthname As [String] = dtfi.MonthNames(month.Month - 1).ToString()
            Dim daynames() As String = dtfi.ShortestDayNames
            Dim dayname As [String] = dtfi.ShortestDayNames(month.DayOfWeek).ToString()


            sMonth = monthname + " " + month.Year.ToString

        Catch ex As Exception

        End Try

        Return sMonth

    End Function

    ''' <summary>
    ''' Reruns the search with the current filter controls, so other code can refresh the form the
    ''' same way the find button does.
    ''' </summary>
    Public Sub UpdateData()
        Try

            Me.btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A button click in the UR_LABEL column opens the detail of that row's incoming invoice by
    ''' UR_ID; cells with an empty label are ignored.
    ''' </summary>
    Private Sub grdRS_ClickCellButton(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "UR_LABEL" Then
                If Not e.Cell.Value.Equals(DBNull.Value) Then
                    ShowUlazniRacunDetail(CInt(GetValue(e.Cell.Row, "UR_ID")))
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the cursor's screen position to grid client coordinates, hit-tests the grid's UI
    ''' elements, then walks up the parent chain until it reaches the root, checking each element's
    ''' type.
    ''' </summary>
    Private Sub grdRS_DoubleClick(sender As System.Object, e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim p As Point = System.Windows.Forms.Cursor.Position
            p = grdItems.PointToClient(p)

            Dim element As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)

            If element IsNot Nothing Then
                Do Until (element Is Nothing)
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

    ''' <summary>
    ''' Keeps the row-count caption in step with the column filters.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As System.Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    Public Sub SetHeader()
        Try
            ' Counts only rows that pass the filter, leaving out group-by rows; errors are ignored
            ' without a message.
            grdItems.Text = "Broj stavki u listi: " + grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns on header-icon row filtering with Contains as the default operator.
    ''' GridSettingsColumns then gives each result column its caption, width, position and display
    ''' format, such as "dd.MM.yyyy." for dates and "#,##0.00" for amounts.
    ''' </summary>
    Private Sub grdRS_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            GridSettingsColors(grdItems, True)

            grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
            grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.HeaderIcons
            grdItems.DisplayLayout.Override.FilterClearButtonLocation = Infragistics.Win.UltraWinGrid.FilterClearButtonLocation.RowAndCellArea

            GridSettingsColumns(grdItems, "UR_LABEL", "URA" + vbNewLine + "br.", 50, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "CompanyName", "Firma", 50, 1, Infragistics.Win.HAlign.Left, Nothing)

            GridSettingsColumns(grdItems, "UR_DATE_DOCUMENT", "Datum", 100, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy.", False, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "URA_STAVKA_OPIS", "Stavka - opis", 200, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "URA_PRICE", "VP cijena", 70, 4, Infragistics.Win.HAlign.Right, "#,##0.00")

            GridSettingsColumns(grdItems, "TOTAL", "Iznos", 50, 6, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)

            GridSettingsColumns(grdItems, "TAX_NAME", "PDV tarifa", 50, 7, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TAX_VALUE", "PDV", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")

            GridSettingsColumns(grdItems, "TOTAL_BRUTO", "Iznos + PDV", 70, 12, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Colours the Label cell with CNT_COLOR read as an ARGB value, but only when that value is
    ''' non-zero; errors, such as a missing column, are ignored.
    ''' </summary>
    Private Sub grdRS_sum_InitializeRow(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            If Not GetValue(e.Row, "CNT_COLOR") Is Nothing Then
                If Not GetValue(e.Row, "CNT_COLOR") = 0 Then
                    e.Row.Cells("Label").Appearance.BackColor = System.Drawing.Color.FromArgb(GetValue(e.Row, "CNT_COLOR"))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs an active cell and reads the employee from its row. The column key is parsed as a
    ''' date, which works only on the day columns named by DateToString; any other column makes
    ''' Date.Parse throw, and the handler shows the message.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try

            Dim uc As Infragistics.Win.UltraWinGrid.UltraGridCell
            uc = grdItems.ActiveCell
            If uc Is Nothing Then
                MessageBox.Show("Označite čeliju zaposlenik / datum koju želite administrirati!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sRADNIK As String
            Dim iUSER_ID As Integer
            Dim datWORK_DAY As Date

            sRADNIK = GetValue(uc.Row, "ZAPOSLENIK")
            iUSER_ID = CInt(GetValue(uc.Row, "ZAPOSLENIK_ID"))
            datWORK_DAY = Date.Parse(uc.Column.Key)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "IZVOZ"

    ''' <summary>
    ''' Returns without a message when the logged-in user may not export. The filter summary goes
    ''' into the first cell in dark blue, and the grid is exported from row 2, column 0, leaving row
    ''' 1 empty. The user may then open the saved file.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click

        Try

            If Not G_Korisnik_Logged.CanExportToExcell Then
                Exit Sub
            End If

            Dim filedialog As New SaveFileDialog
            With filedialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim sFile As String

            If filedialog.ShowDialog = DialogResult.OK Then
                sFile = filedialog.FileName
            Else
                Exit Sub
            End If

            Dim wb = New Infragistics.Documents.Excel.Workbook

            Dim ws As Infragistics.Documents.Excel.Worksheet
            ws = wb.Worksheets.Add("Obracun")
            ws.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue

            ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ws.Rows(0).Cells(0).Value = m_FilterIspis

            Me.UltraGridExcelExporter1.Export(Me.grdItems, ws, 2, 0)

            wb.Save(sFile)

            System.Windows.Forms.Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & _
                               sFile & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
            = System.Windows.Forms.DialogResult.Yes Then

                ' The file path itself is started, so the system opens it with the application
                ' associated with .xls files.
                Dim myProcess As New Process()
                myProcess.StartInfo.Arguments = Chr(34) & sFile & Chr(34) & " /e"
                myProcess.StartInfo.FileName = sFile
                myProcess.Start()

            End If

        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Opens the article detail for the filter's ARTIKL_ID.
    ''' </summary>
    Private Sub lblArtikl_Click(sender As Object, e As EventArgs)
        ShowArticalDetail(m_Filter.ARTIKL_ID, 0)
    End Sub

#Region "FILTER"

    ''' <summary>
    ''' Only shows or hides the date pickers; the dates are read into the filter when SetFilter
    ''' runs.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    ''' <summary>
    ''' Checking the box after load opens the company picker straight away; unchecking only hides
    ''' the panel, and the old company is discarded at the next search.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only a chosen ID above 0 updates the filter and label; cancelling or choosing nothing keeps
    ''' the previous company.
    ''' </summary>
    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New DRATATO.frm_BASE_CompanyList(1, True, False)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region

End Class

' Shows a read-only grid of sales figures (article count, wholesale, discount, tax and retail
' amounts, keyed by importer) that the finance data layer returns for one shared BASE_FILTER. The
' constructor stores the filter and mirrors it into the checkboxes. Load styles the form and runs
' the search at once when the filter carries a contact or company. Each search goes btnFind →
' SetFilter → DAL_DB_FINANCE → grid → SetHeader. The picker dialogs write their choices straight
' into m_Filter, and SetFilter later zeroes the choices whose checkbox is off. An ART_COUNT cell
' opens a per-article report with a copy of the filter, and the grid can be exported to an Excel
' workbook.
Imports DRATATO

Public Class frm_IZV_FIN_PRODAJA_UVOZNIK
    ''' <summary>
    ''' Readable summary of the active filter, one condition per line. SetFilter rebuilds it, and
    ''' both lblResult and the first cell of the Excel export show it.
    ''' </summary>
    Private m_FilterIspis As String
    Private m_dtResult, m_dtResultTotal As DataTable
    Private m_UserId, m_CompanyId, m_ProjectId As Integer
    ''' <summary>
    ''' Filter object shared by every picker, SetFilter and the data-layer call. An id of 0 or a
    ''' Date.MinValue date marks a condition as unused.
    ''' </summary>
    Private m_Filter As BASE_FILTER
    Private m_DY As Infragistics.Win.UltraWinSchedule.Day
    Private m_dtRadniSati, m_dtRadniSatiTotal As DataTable
    ''' <summary>
    ''' Stays False until Load finishes, so checkbox changes made by LoadFilter during construction
    ''' only show or hide panels and do not open picker dialogs.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Private FILTER_ACTIVE As Boolean = False

#Region "FORM Properties"
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'POSTAVI IZGLED FORME
        'SET LOOK
        grdItems.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        grdItems.Font = mod_Global.Var_Font_Mode_Edit
        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan4.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground

        'POSTAVI IZGLED KONTROLA
        'SET GUI CONTROL'S LOOK
        mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
        mod_GUI.SET_GUI_LABEL_LINK(lblArtikl, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblGrupa, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblNadGrupa, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblResult, True)

        mod_GUI.SET_GUI_LABEL_VALUE(LBLNU, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblPoslovniProstor, False)

        SetControls()

        'SET FILTER
        If Not m_Filter.ContactID.Equals(Guid.Empty) Or m_Filter.CompanyID > 0 Then
            btnFind_Click(Nothing, Nothing)
        End If
        m_FORM_LOADED = True

    End Sub
    Public Sub SetControls()
        Try

            ' Default range runs from midnight on the 1st of the current month to the present
            ' moment. For example, at 14:30 on the 17th the range is the 1st 00:00 to the 17th
            ' 14:30.
            Me.dtEnd.Value = Now
            Me.dtStart.Value = New Date(Now.Year, Now.Month, 1)


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form. Every other key goes to the shared shortcut handler.
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        Else
            mod_Functions.ShowPrecaci(e)

        End If
    End Sub
    Public Sub New(ByVal oFilter As BASE_FILTER, Optional ByVal sTitle As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.lblTitle.Text = sTitle
        Me.m_Filter = oFilter
        ' Runs before Load, while m_FORM_LOADED is still False, so setting cbNU.Checked here does
        ' not open the device picker.
        LoadFilter()
        Me.WindowState = FormWindowState.Maximized

    End Sub
    Public Sub LoadFilter()
        Try
            ' Date.MinValue means no date condition. This matches what SetFilter writes when
            ' cbDate is unchecked.
            If Not m_Filter.DateFrom.Equals(Date.MinValue) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                cbPoslovniProstor.Checked = True
                panPoslovniProstor.Visible = True
                lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR

            Else
                cbPoslovniProstor.Checked = False
                panPoslovniProstor.Visible = False
            End If

            If m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                cbNU.Checked = True
                panNU.Visible = True
                LBLNU.Text = m_Filter.NAPLATNI_UREDJAJ

            Else
                cbNU.Checked = False
                panNU.Visible = False
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds UltraCalendarInfo2 from m_dtResult, with one locked all-day appointment per row and
    ''' GX_DATE as both start and end. Each row has its own Try, so a row that fails shows a message
    ''' and the loop goes on with the next row.
    ''' </summary>
    Public Sub LoadJournalItems()
        UltraCalendarInfo2.Appointments.Clear()



        For iCount As Integer = 0 To m_dtResult.Rows.Count - 1
            Try

                Dim appt As New Infragistics.Win.UltraWinSchedule.Appointment(GetValue(m_dtResult.Rows(iCount), "GX_DATE"), GetValue(m_dtResult.Rows(iCount), "GX_DATE"))

                ' With GX_HOURS 8 and PT_ART_NAZIV "X", the subject reads "( 8) - X".
                appt.Subject = "( " + GetValue(m_dtResult.Rows(iCount), "GX_HOURS").ToString + ") - " + GetValue(m_dtResult.Rows(iCount), "PT_ART_NAZIV")
                appt.Location = GetValue(m_dtResult.Rows(iCount), "GX_HOURS")
                appt.Description = GetValue(m_dtResult.Rows(iCount), "GX_DESCRIPTION")
                appt.AllDayEvent = True
                appt.DataKey = GetValue(m_dtResult.Rows(iCount), "GX_ID")

                appt.Locked = True

                UltraCalendarInfo2.Appointments.Add(appt)
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Next
    End Sub
#End Region
#Region "FILTER"
    ''' <summary>
    ''' Turns checkbox state into m_Filter values and builds the readable summary. For a condition
    ''' whose checkbox is off, the id is reset to 0 and the label is cleared, so a value picked
    ''' earlier does not reach the query. Business premises and billing device are not handled here,
    ''' so their m_Filter values pass through as LoadFilter or the pickers left them.
    ''' </summary>
    Public Sub SetFilter()
        Try

            m_FilterIspis = ""


            If cbArtikal.Checked And m_Filter.ARTIKL_ID > 0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)

            Else
                m_Filter.ARTIKL_ID = 0
                lblArtikl.Text = ""
            End If

            If Me.cbNadGrupa.Checked And m_Filter.GROUP_MAIN_ID > 0 Then
                SetIspisFilter(Me.cbNadGrupa.Text & ": " & m_Filter.GROUP_MAIN)

            Else
                m_Filter.GROUP_MAIN_ID = 0
                m_Filter.GROUP_MAIN = ""
                lblNadGrupa.Text = ""
            End If

            If Me.cbGrupaArtikala.Checked And m_Filter.GROUP_ID > 0 Then
                ' The summary takes the group name from the label, not from m_Filter.GROUP. The
                ' group picker fills both with the same value.
                SetIspisFilter("Grupa: " & lblGrupa.Text)

            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If

            If Me.cbDate.Checked Then
                ' The range is normalised through Mod_Main helpers before it is stored. The same
                ' values then appear in the summary line.
                m_Filter.DateFrom = Mod_Main.DateToMinHour(dtStart.Value)
                m_Filter.DateTo = Mod_Main.DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Računi od " & Mod_Main.DateToString(m_Filter.DateFrom, False) & " do " & Mod_Main.DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Date.MinValue
                m_Filter.DateTo = Date.MinValue
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Adds a line to the summary, starting with a CRLF only when earlier text exists. After
    ''' "Artikl: A" and then "Grupa: B", the result is "Artikl: A" &amp; vbCrLf &amp; "Grupa: B".
    ''' Text made only of spaces counts as empty.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis & vbCrLf
            m_FilterIspis = m_FilterIspis & sMessage

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            ' SetFilter must run first so that m_Filter and m_FilterIspis match the controls
            ' before the query.
            SetFilter()

            Dim m_DBFinance As New DAL_DB_FINANCE(mod_Global.G_ConString)
            Dim m_DS As DataSet = m_DBFinance.IZV_FIN_PRODAJA_UVOZNIK(m_Filter)

            ' Only the first table of the returned DataSet is bound. Any other tables are ignored.
            m_dtResult = m_DS.Tables(0)

            lblResult.Text = m_FilterIspis
            grdItems.DataSource = m_dtResult
            ' Shows the row count in the grid caption once the new data source is in place.
            SetHeader()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetTotals()
        Try

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the row in m_dtRadniSatiTotal whose CJ_CNT_ID equals the contract id, using a
    ''' linear scan. If none matches, it appends a row and fills in name, id and colour. The
    ''' Add(False) call puts False in the first column and leaves the columns not set here as
    ''' DBNull. On an exception it returns Nothing.
    ''' </summary>
    Public Function Get_RS_TOTAL_ROW(ByVal iCONTRACT_ID As Integer, ByVal sCONTRACT As String, ByVal iColor As Integer) As DataRow
        Try

            For i As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                Dim iID As Integer = GetValue(m_dtRadniSatiTotal.Rows(i), "CJ_CNT_ID")

                If iID = iCONTRACT_ID Then
                    Return m_dtRadniSatiTotal.Rows(i)
                End If
            Next

            Dim dr As DataRow = Nothing
            dr = m_dtRadniSatiTotal.Rows.Add(False)
            dr.Item("CNT_NAME") = sCONTRACT
            dr.Item("CJ_CNT_ID") = iCONTRACT_ID
            dr.Item("CNT_COLOR") = iColor

            Get_RS_TOTAL_ROW = dr
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Get_RS_TOTAL_ROW = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same find-or-append pattern on m_dtRadniSati, keyed by ZAPOSLENIK_ID. A match exits without
    ''' a change. A new row is followed by grdItems.UpdateData.
    ''' </summary>
    Public Sub InsertUserROW_IfNotExists(ByVal iUSER_ID As Integer, ByVal sUSER As String)
        Try
            Dim iID As Integer
            Dim bExists As Boolean = False

            For i As Integer = 0 To m_dtRadniSati.Rows.Count - 1
                iID = GetValue(m_dtRadniSati.Rows(i), "ZAPOSLENIK_ID")

                If iID = iUSER_ID Then
                    Exit Sub
                End If
            Next

            Dim dr As DataRow = Nothing
            dr = m_dtRadniSati.Rows.Add(False)
            dr.Item("ZAPOSLENIK_ID") = iUSER_ID
            dr.Item("ZAPOSLENIK") = sUSER
            grdItems.UpdateData()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Adds a Double column whose key joins the id and the name, with the name as caption. For
    ''' example, 999999 and "SUM" give the key "999999SUM". Calling it again with the same pair does
    ''' nothing.
    ''' </summary>
    Public Sub InsertContractColumn_If_not_exists(ByVal iID As Integer, ByVal sNAME As String)
        Try
            If Not m_dtRadniSatiTotal.Columns.Contains(iID.ToString & sNAME) Then
                Dim column As DataColumn = m_dtRadniSatiTotal.Columns.Add(iID.ToString & sNAME, GetType(Double))
                column.Caption = sNAME
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Pivots m_dtResultTotal into m_dtRadniSatiTotal, with one row per contract and one column per
    ''' user, adding HOURS_SUM into the matching cell. For example, two source rows for user 5 on
    ''' contract 7 with 3.5 and 2 hours leave 5.5 in that cell.
    ''' </summary>
    Public Sub LoadRadnaListaTOTALData()
        Try
            Dim iUSER_ID As Integer
            Dim sUSER_NAME As String
            Dim dHOURS_SUM As Double
            Dim iCOLOR As Integer
            Dim iCONTRACT_ID As Integer
            Dim sCONTRACT As String
            Dim dr As DataRow

            For iCount As Integer = 0 To m_dtResultTotal.Rows.Count - 1
                iUSER_ID = mod_Global.GetValue(m_dtResultTotal.Rows(iCount), "CJ_USER_ID")
                sUSER_NAME = mod_Global.GetValue(m_dtResultTotal.Rows(iCount), "USER_ART_NAZIV")
                dHOURS_SUM = mod_Global.GetValue(m_dtResultTotal.Rows(iCount), "HOURS_SUM")
                iCOLOR = mod_Global.GetValue(m_dtResultTotal.Rows(iCount), "CNT_COLOR")
                iCONTRACT_ID = mod_Global.GetValue(m_dtResultTotal.Rows(iCount), "CJ_CNT_ID")
                sCONTRACT = mod_Global.GetValue(m_dtResultTotal.Rows(iCount), "CNT_NAME")

                InsertContractColumn_If_not_exists(iUSER_ID, sUSER_NAME)
                '*********** RADNI SATI ********************
                dr = Get_RS_TOTAL_ROW(iCONTRACT_ID, sCONTRACT, iCOLOR)
                ' A new cell is DBNull, so the first value is stored as is, and later values are
                ' added to what is there.
                If dr.Item(iUSER_ID.ToString & sUSER_NAME).Equals(DBNull.Value) Then
                    dr.Item(iUSER_ID.ToString & sUSER_NAME) = dHOURS_SUM
                Else
                    Dim hPrev As Double = dr.Item(iUSER_ID.ToString & sUSER_NAME)
                    hPrev = hPrev + dHOURS_SUM
                    dr.Item(iUSER_ID.ToString & sUSER_NAME) = hPrev
                End If
                '*************************************

            Next

            '*********** RADNI SATI ********************
            InsertContractColumn_If_not_exists(999999, "SUM")
            Dim dHour As Double
            Dim dHour_sum As Double
            Dim I As Integer
            ' Adds columns from index 3 onward for each row and skips DBNull cells. The first
            ' three columns are never summed.
            For Y As Integer = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                dHour_sum = 0
                For I = 3 To m_dtRadniSatiTotal.Columns.Count - 1
                    If m_dtRadniSatiTotal.Rows(Y).Item(I).Equals(DBNull.Value) Then

                    Else
                        dHour = m_dtRadniSatiTotal.Rows(Y).Item(I)
                        dHour_sum = dHour_sum + dHour

                    End If
                Next
                m_dtRadniSatiTotal.Rows(Y).Item(I - 1) = dHour_sum
            Next
            '*************************************


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Looks up the month name in the hr-HR culture, where MonthNames is zero-based, so month 3
    ''' reads entry 2. It returns that name, a space and the year, or an empty string if an
    ''' exception occurs.
    ''' </summary>
    Public Function GetCroatianMonth_year(ByVal sImput As Date) As String
        GetCroatianMonth_year = ""
        Try

            Dim dt As Date = sImput
            Dim hrCulture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("hr-HR", False)
            Dim hrDateTimeFormat As System.Globalization.DateTimeFormatInfo = hrCulture.DateTimeFormat
            Dim sMonth As String = hrDateTimeFormat.MonthNames(dt.Month - 1).ToString

            Dim arTest As String() = hrDateTimeFormat.ShortestDayNames
            Dim sDay As String = hrDateTimeFormat.ShortestDayNames(dt.DayOfWeek).ToString

            GetCroatianMonth_year = sMonth & " " & dt.Year.ToString
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Public entry point that repeats the search with the current controls, for example after data
    ''' changes elsewhere.
    ''' </summary>
    Public Sub UpdateData()
        Try
            btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdRS_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            Select Case e.Cell.Column.Key
                Case "BL_LABEL"
                    ' Opens a bill only when the cell has a value. The bill id comes from the
                    ' row's BL_ID, not from the clicked cell.
                    If Not e.Cell.Value.Equals(DBNull.Value) Then
                        mod_Functions.ShowBillDetail(mod_Global.GetValue(e.Cell.Row, "BL_ID"))
                    End If
                Case "ART_COUNT"
                    ' Users without the recapitulation-report right get nothing from this click,
                    ' with no message.
                    If Not mod_Global.G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub

                    ' A new filter is built so the drill-down dialog cannot change this form's
                    ' m_Filter. It narrows to the clicked row's importer and keeps every other
                    ' condition.
                    Dim oFILTER As New BASE_FILTER


                    oFILTER.CompanyID_Uvoznik = mod_Global.GetValue(e.Cell.Row, "UVOZNIK_ID")
                    oFILTER.CompanyName_Uvoznik = mod_Global.GetValue(e.Cell.Row, "UVOZNIK")

                    oFILTER.DateFrom = m_Filter.DateFrom
                    oFILTER.DateTo = m_Filter.DateTo

                    oFILTER.GROUP_ID = m_Filter.GROUP_ID
                    oFILTER.POSLOVNI_PROSTOR_ID = m_Filter.POSLOVNI_PROSTOR_ID
                    oFILTER.POSLOVNI_PROSTOR = m_Filter.POSLOVNI_PROSTOR
                    oFILTER.NAPLATNI_UREDJAJ_ID = m_Filter.NAPLATNI_UREDJAJ_ID
                    oFILTER.NAPLATNI_UREDJAJ = m_Filter.NAPLATNI_UREDJAJ
                    oFILTER.ARTIKL = m_Filter.ARTIKL
                    oFILTER.ARTIKL_ID = m_Filter.ARTIKL_ID
                    oFILTER.GROUP_MAIN_ID = m_Filter.GROUP_MAIN_ID
                    oFILTER.GROUP_MAIN = m_Filter.GROUP_MAIN
                    oFILTER.GROUP_ID = m_Filter.GROUP_ID
                    oFILTER.GROUP = m_Filter.GROUP

                    ' Shown modally and disposed as soon as it closes.
                    Dim oFrm As New frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI(oFILTER, True)
                    oFrm.ShowDialog()
                    oFrm.Dispose()


            End Select

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdRS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            ' Hit-tests the cursor position in grid coordinates, then walks from that element up
            ' through its parents until none is left. The type checks along the way take no
            ' action.
            Dim pt As Point = Cursor.Position
            pt = Me.grdItems.PointToClient(pt)
            Dim uie As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(pt)
            If Not uie Is Nothing Then
                While Not uie Is Nothing
                    If uie.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                    ElseIf uie.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf uie.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    uie = uie.Parent
                End While
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the row count in the caption matched to the rows left after the user filters.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    Public Sub SetHeader()
        Try

            ' Counts only rows that pass the row filter and are not group-by rows. Any error is
            ' swallowed, so the caption just stays as it was.
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString

        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdRS_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            ' Applies the shared grid colours first, then sets up each column by key. Keys the
            ' query does not return are simply not configured here.
            mod_GUI.GridSettingsColors(grdItems, True)

            mod_GUI.GridSettingsColumns(grdItems, "UVOZNIK", mod_Language.SetControlStatic("Uvoznik", "ART_UVOZNIK", False), 200, 0, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "ART_SASTAV", mod_Language.SetControlStatic("Sastav", "ART_SASTAV", True), 80, 1, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "ART_COUNT", "Broj artikala", 70, 5, Infragistics.Win.HAlign.Right, "#,##0.##", True, True, 0, False, False, True, False)

            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_VPC", "VP iznos", 50, 6, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_POPUST", "Popust", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_PDV", "PDV ", 70, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_PNP", "PNP", 70, 9, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_IZNOS", "MP iznos", 70, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)

            ' The HONORAR column is set up only when the company's OIB equals this one fixed
            ' value.
            If mod_Global.G_Postavke_DB.COMPANY.OIB = "12345678903" Then
                mod_GUI.GridSettingsColumns(grdItems, "HONORAR", "Honorar", 70, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, True)
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdRS_sum_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            ' Gives the Label cell a background from CNT_COLOR, read as a packed ARGB integer. A
            ' value of 0 or Nothing leaves the default appearance.
            If Not GetValue(e.Row, "CNT_COLOR") Is Nothing Then
                If Not GetValue(e.Row, "CNT_COLOR") = 0 Then
                    e.Row.Cells.Item("Label").Appearance.BackColor = System.Drawing.Color.FromArgb(GetValue(e.Row, "CNT_COLOR"))
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub
#End Region
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try

            ' Users without the export right get nothing from this button, with no message.
            If Not mod_Global.G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.DefaultExt = ".xls"
            saveFileDialog1.Filter = "xls Files|*.xls"

            Dim sFileName As String

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                sFileName = saveFileDialog1.FileName
            Else
                Exit Sub
            End If

            Dim Workbook As New Infragistics.Documents.Excel.Workbook()
            ' Row 0, cell 0 holds the filter summary as a title. The grid is exported from row 2,
            ' so row 1 stays empty between them.
            Dim Worksheet As Infragistics.Documents.Excel.Worksheet = Workbook.Worksheets.Add("Obracun")
            Worksheet.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            Worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            Worksheet.Rows(0).Cells(0).Value = m_FilterIspis
            Me.UltraGridExcelExporter1.Export(grdItems, Worksheet, 2, 0)
            Workbook.Save(sFileName)


            Windows.Forms.Cursor.Current = Cursors.Default

            Dim msg As MsgBoxResult = MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case msg
                Case Windows.Forms.DialogResult.Yes
                    ' Starting a process with the file path as FileName opens the workbook in
                    ' whatever program the shell associates with .xls.
                    Dim myProcess As New Process
                    myProcess.StartInfo.Arguments = """" & sFileName & """ /e"
                    myProcess.StartInfo.FileName = sFileName
                    myProcess.Start()
            End Select

        Catch ex As Exception
            ' Export errors are shown in an information box instead of the shared exception
            ' dialog.
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#Region "Lists"

    Private Sub btnListArtikli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListArtikli.Click
        Try
            Dim oFrm As New frm_FIN_ArticleList(True)


            ' The filter changes only when the dialog returns OK and has an active row. Cancelling
            ' keeps the earlier article.
            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then


                If Not oFrm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.ARTIKL = mod_Global.GetValue(oFrm.grdItems.ActiveRow, "ART_NAZIV")
                    lblArtikl.Text = mod_Global.GetValue(oFrm.grdItems.ActiveRow, "ART_NAZIV")
                    m_Filter.ARTIKL_ID = mod_Global.GetValue(oFrm.grdItems.ActiveRow, "ART_ID")
                End If

            End If
            oFrm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListGrupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListGrupe.Click
        Try
            Dim oFrm As New frm_FIN_ArtikalGrupaLista(True)

            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then

                If Not oFrm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.GROUP_ID = mod_Global.GetValue(oFrm.grdItems.ActiveRow, "AG_ID")
                    m_Filter.GROUP = mod_Global.GetValue(oFrm.grdItems.ActiveRow, "AG_NAME")
                    lblGrupa.Text = mod_Global.GetValue(oFrm.grdItems.ActiveRow, "AG_NAME")
                End If


            End If
            oFrm.Dispose()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub cbArtikal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbArtikal.CheckedChanged
        panArtical.Visible = cbArtikal.Checked
        ' Ticking the box after load opens the article picker at once. Unticking only hides the
        ' panel, and SetFilter then clears the id.
        If cbArtikal.Checked And m_FORM_LOADED Then
            btnListArtikli_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbGrupaArtikala_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
        panGroup.Visible = cbGrupaArtikala.Checked
        If cbGrupaArtikala.Checked And m_FORM_LOADED Then
            btnListGrupe_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    Private Sub lblCompanyKupac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DRATATO.mod_Functions.ShowCompanyDetail(m_Filter.CompanyID)
    End Sub

    Private Sub lblArtikl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArtikl.Click
        mod_Functions.ShowArticalDetail(m_Filter.ARTIKL_ID, 0)
    End Sub
    Private Sub btnColapse_Click(sender As Object, e As EventArgs)
        Try
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnExpand_Click(sender As Object, e As EventArgs)
        Try
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try


            ' Each press flips filtering. Turning it on shows a filter row with Contains as the
            ' default operator. Turning it off disables row filtering and clears the column
            ' filters in every band, so hidden rows come back.
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else

                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                For Each band As Infragistics.Win.UltraWinGrid.UltraGridBand In grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListNU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNU.Click
        Try
            Dim m_FRM As New frm_FIS_NaplatniUredjajLista(True, Nothing)
            ' Stores the chosen device whenever the dialog returns OK, with no check that an id
            ' was chosen, unlike the premises picker below.
            If m_FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                LBLNU.Text = m_FRM.CHOSED_OZNAKA_NU
                m_Filter.NAPLATNI_UREDJAJ_ID = m_FRM.CHOSED_NU_ID
                m_Filter.NAPLATNI_UREDJAJ = m_FRM.CHOSED_OZNAKA_NU

            End If
            m_FRM.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListaPoslovniProstori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaPoslovniProstori.Click
        Try
            Dim oFrm As New frm_FIS_PoslovniProstorLista(True)
            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive id replaces the current business-premises choice.
                If oFrm.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = oFrm.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = oFrm.CHOSED_NAME
                    lblPoslovniProstor.Text = oFrm.CHOSED_NAME
                End If
            End If
            oFrm.Dispose()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbPoslovniProstor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPoslovniProstor.CheckedChanged
        panPoslovniProstor.Visible = cbPoslovniProstor.Checked
    End Sub

    Private Sub cbNU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNU.CheckedChanged
        panNU.Visible = cbNU.Checked
        If cbNU.Checked And m_FORM_LOADED Then
            btnListNU_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not m_Filter.ContactID.Equals(Guid.Empty) Then
                DRATATO.mod_Functions.ShowContactDetail(m_Filter.ContactID, CONSTANTS.CONTACT_TYPE.CONTACT_PERSON, False)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbNadGrupa_CheckedChanged(sender As Object, e As EventArgs) Handles cbNadGrupa.CheckedChanged
        panNadGrupa.Visible = cbNadGrupa.Checked
        ' Same pattern as the article box. After load, ticking it opens the picker and unticking
        ' only hides the panel.
        If cbNadGrupa.Checked And m_FORM_LOADED Then
            btnListNadGroups_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListNadGroups_Click(sender As Object, e As EventArgs) Handles btnListNadGroups.Click
        Try
            Dim oFrm As New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)

            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The filter is taken from the dialog's CHOSED_ID and CHOSED_NAME, but only when
                ' its grid has an active row.
                If Not oFrm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.GROUP_MAIN_ID = oFrm.CHOSED_ID
                    m_Filter.GROUP_MAIN = oFrm.CHOSED_NAME
                    lblNadGrupa.Text = oFrm.CHOSED_NAME
                End If


            End If
            oFrm.Dispose()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

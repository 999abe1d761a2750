' Shows a maximized, read-only grid of detail rows grouped by contact, with totals for the
' ZAD_IZNOS and OTVORENO columns, loaded through the shared fetch dialog according to a
' BASE_FILTER. The constructor stores the filter and mirrors its membership type into the check
' box, and Load styles the controls and calls SetControls, which sets the default date range,
' loads missing lookup lists and runs the first search. Every search goes through btnFind_Click,
' which first calls SetFilter to copy the check box choices into m_Filter and rebuild the
' m_FilterIspis text, then fetches and binds the result. Printing and Excel export reuse the
' stored m_dtResult and m_FilterIspis, so they reflect the last successful search. The picker
' dialogs behind the check boxes only open once m_FORM_LOADED is set, so setup code can change
' check boxes without prompting.
Imports DRATATO

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors

Public Class frm_MEM_IZV_CLANOVI_ZADUZENJA_DETAIL

    ''' <summary>
    ''' Human-readable list of the active criteria, one per line separated by CRLF, rebuilt from
    ''' empty by every SetFilter call; it is shown in lblResult, passed to the printed report and
    ''' written into the first Excel cell.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' Last DataTable returned by a successful fetch; it is the grid's data source and the print
    ''' source, and stays Nothing until a search succeeds, which btnIspis_Click checks before
    ''' printing.
    ''' </summary>
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Criteria sent to the fetch dialog; the pickers fill the membership type and company fields,
    ''' and SetFilter clears any criterion whose check box is not checked so a stale pick is never
    ''' sent.
    ''' </summary>
    Private m_Filter As BASE_FILTER

#Region "LOAD "

    ''' <summary>
    ''' Stays False through the constructor and Load, so the CheckedChanged handlers only toggle
    ''' panels while the form is being set up and do not open the picker dialogs; it is set True as
    ''' the last step of Load.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Styles panels, titles, labels and the grid, then calls SetControls, which runs the first
    ''' search before the flag below is raised.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '----
        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        BackColor = mod_Global.Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        Me.BackColor = Var_Color_FormBackground
        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit
        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        SET_GUI_LABEL_VALUE(lblCompany, False)

        cbVrsta.Text = mod_Language.var_MEM_MembershipType

        SetControls()
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Prepares the date panel and default range, makes sure the global membership lookups exist,
    ''' then searches once so the form opens with results; any exception is shown and the form stays
    ''' open.
    ''' </summary>
    Sub SetControls()
        Try

            ' Called directly because CheckedChanged only fires on a change, so panDate's
            ' visibility would otherwise not match the initial state of cbDate.
            Call cbDate_CheckedChanged(Nothing, Nothing)
            ' Default range runs from today to three months ahead; AddMonths clamps to the month's
            ' last day, so starting on the 31st can end on the 30th. The range only matters when
            ' cbDate is checked.
            dtEnd.Value = Now.AddMonths(3)
            dtStart.Value = Now

            ' If either global list is still Nothing, the fetch dialog is run with action 413 to
            ' load them; a failure only shows the dialog's error text, and the search below still
            ' runs.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim ofrm As New frm_BASE_DB_Get
                Call ofrm.SetAction(413, Nothing)
                Call ofrm.ShowDialog()
                If ofrm.isOK = False Then MessageBox.Show(ofrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ofrm.Dispose()
            End If


            ' The first search uses whatever LoadFilter set in the constructor plus the default
            ' dates above.
            Call btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "FORM FUNCTIONS"

    ''' <summary>
    ''' Escape closes the form, F5 or Insert opens the add dialog, and any Ctrl combination goes to
    ''' ShowPrecaci. For other keys, when ControlAceptText reports True for the active control the
    ''' key is left to it; otherwise Up and Down move focus into the grid. Any exception here is
    ''' silently ignored.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                Call btnADD_Click(Nothing, Nothing)
            ElseIf e.Control = True Then
                Call mod_Functions.ShowPrecaci(e)
            Else
                If ControlAceptText(Me.ActiveControl) = True Then Return

                If e.KeyCode = Keys.Down Then
                    ' Only acts when the grid is not already focused, so the grid handles its own
                    ' arrow keys and does not move two rows for one press.
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.BelowCell)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.AboveCell)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes the activated row also the selected row, so activation and selection highlight the
    ''' same line.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As System.EventArgs)
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hit-tests the cursor position, then walks from the element under the cursor up through its
    ''' parents; only when a cell element is found on that chain is the detail dialog opened, so
    ''' double-clicks on headers or empty grid area do nothing.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(sender As Object, e As EventArgs)
        Try
            Dim pndl As Point = Windows.Forms.Cursor.Position
            pndl = Me.grdItems.PointToClient(pndl)

            Dim uiElement As UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pndl)


            If Not uiElement Is Nothing Then
                Do While Not uiElement Is Nothing
                    If uiElement.GetType() Is GetType(CellUIElement) Then
                        Call btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    ElseIf uiElement.GetType() Is GetType(HeaderUIElement) Then
                    ElseIf uiElement.Control.GetType() Is GetType(UltraGrid) Then
                    End If
                    uiElement = uiElement.Parent
                Loop
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Down moves focus to the grid and Enter runs a new search.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            Call btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Each criterion counts only when its check box is checked and, for membership type and
    ''' company, an ID above zero has been picked. For example, cbCompany checked with no company
    ''' chosen leaves CompanyID at 0, so the company fields are cleared and no text line is added.
    ''' </summary>
    Sub SetFilter()
        Try
            m_FilterIspis = ""

            If cbVrsta.Checked = True And m_Filter.CLANARINA_TIP_ID > 0 Then
                Call SetIspisFilter(mod_Language.var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If

            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                Call SetIspisFilter(mod_Language.var_MEM_UmbrellaOrganisation & ": " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If


            ' The date range uses both pickers as they are, after passing through DateToMinHour
            ' and DateToMaxHour, and the text line shows both dates without time.
            If cbDate.Checked = True Then

                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                Call SetIspisFilter(mod_Language.var_MEM_DatumZaduzenja & ": " & DateToString(dtStart.Value, False) & " - " & DateToString(dtEnd.Value, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a line to m_FilterIspis, inserting CRLF only when text is already present, so two
    ''' criteria "A" and "B" give "A" CRLF "B" with no leading or trailing break.
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & Chr(13) & Chr(10)
            End If
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region " INIT LANGUAGE "

    ''' <summary>
    ''' InitializeComponent must run first because LoadFilter and LoadStaticStrings write to the
    ''' controls; m_FORM_LOADED is still False here, so checking cbVrsta in LoadFilter does not open
    ''' the picker.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER)
        InitializeComponent()
        m_Filter = oFilter
        Call LoadFilter()

        Call LoadStaticStrings()
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Fills captions from mod_Language; on error the message box title also comes from
    ''' mod_Language, using "Greška" and "BASE_ERROR" as its arguments.
    ''' </summary>
    Sub LoadStaticStrings()

        Try
            lblTitle.Text = mod_Language.var_MEM_IZV_Zaduzenja_Detaljni
            cbVrsta.Text = mod_Language.var_MEM_MembershipType
            cbCompany.Text = mod_Language.var_MEM_UmbrellaOrganisation
            cbDate.Text = mod_Language.var_MEM_DatumZaduzenja
            lblTitle1.Text = mod_Language.var_TIT_PostavkePretrage
            lblTitle2.Text = mod_Language.var_TIT_Rezultat

            btnClose.Text = mod_Language.var_BASE_BTN_CLOSE
            btnIspis.Text = mod_Language.var_BASE_BTN_PRINT
            btnExcel.Text = mod_Language.var_button_EXCEL
            btnFind.Text = mod_Language.var_BASE_BTN_FIND

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Only the membership type from the incoming filter is shown in the form; the company and date
    ''' check boxes are not touched here.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.CLANARINA_TIP_ID > 0 Then
                cbVrsta.Checked = True
                panVrsta.Visible = True
                lblClanarinaTip.Text = m_Filter.CLANARINA_TIP
            Else
                cbVrsta.Checked = False
                panVrsta.Visible = False
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "GRID GLAVNA"
    ''' <summary>
    ''' Hides every column of band 0, then shows and captions a fixed set of company contact
    ''' columns; COMPANY_MB gets a caption but is not unhidden. Any missing column key raises an
    ''' exception, which is shown to the user.
    ''' </summary>
    Private Sub grdAccount_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)

        Try

            grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            grdItems.DisplayLayout.Bands(0).HeaderVisible = False
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = True

            grdItems.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black

            grdItems.DisplayLayout.CaptionAppearance.BackColor = SystemColors.Control
            grdItems.DisplayLayout.CaptionAppearance.ForeColor = SystemColors.Desktop

            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(36, 77, 113)
            grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            grdItems.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon

            grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black

            grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold

            ' Hiding every column first means only the columns unhidden below appear.
            For Each col As UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                col.CellActivation = Activation.NoEdit
                col.CellAppearance.TextHAlign = HAlign.Left
                col.Hidden = True
            Next

            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Header.VisiblePosition = 0
            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Header.Caption = "Naziv firme"
            grdItems.DisplayLayout.Bands(0).Columns("EMAIL").Header.Caption = "e-Mail"
            grdItems.DisplayLayout.Bands(0).Columns("PHONE").Header.Caption = "Telefon"
            grdItems.DisplayLayout.Bands(0).Columns("COMPANY_MB").Header.Caption = "Matični broj"
            grdItems.DisplayLayout.Bands(0).Columns("WEB").Header.Caption = "WEB"
            grdItems.DisplayLayout.Bands(0).Columns("FAX").Header.Caption = "FAX"
            grdItems.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Header.Caption = "Ulica"
            grdItems.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Header.Caption = "Grad"

            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("EMAIL").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("PHONE").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("WEB").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("FAX").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Hidden = False

            grdItems.UseOsThemes = DefaultableBoolean.False
            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360

            grdItems.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdImputs_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "ZAD_ID" Then
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same hit-test walk as the handler above, attached to grdItems.DoubleClick: a double-click on
    ''' a cell opens the member detail.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pndl As Point = Windows.Forms.Cursor.Position
            pndl = Me.grdItems.PointToClient(pndl)

            Dim uiElement As UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pndl)

            If Not uiElement Is Nothing Then
                Do While Not uiElement Is Nothing
                    If uiElement.GetType() Is GetType(CellUIElement) Then
                        Call btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    ElseIf uiElement.GetType() Is GetType(HeaderUIElement) Then
                    ElseIf uiElement.Control.GetType() Is GetType(UltraGrid) Then
                    End If
                    uiElement = uiElement.Parent
                Loop
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the detail dialog for the active row.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the item count in the grid caption in step with the rows that pass the row filter.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        Call SetHeader()
    End Sub

    ''' <summary>
    ''' Any failure while counting is ignored, so the caption simply keeps its previous text.
    ''' </summary>
    Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Runs whenever the grid gets a new layout, such as after a new DataSource is bound. It sets
    ''' colours, switches to Outlook group-by view, groups and sorts by ContactName, adds sums for
    ''' the two amount columns and sets column captions, widths and formats.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            Call GridSettingsColors(grdItems, True)

            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.GroupByBox.Hidden = True
            grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            ' SummaryDisplayArea is assigned twice; the later value, BottomFixed, is the one in
            ' effect once this handler finishes.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.InGroupByRows
            ' The contact name already appears in the group row description, so the column is
            ' hidden inside the groups.
            grdItems.DisplayLayout.Bands(0).Columns("ContactName").HiddenWhenGroupBy = DefaultableBoolean.True
            grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy

            ' Adding ContactName with descending False and groupBy True sorts contacts ascending
            ' and creates one group row per contact.
            grdItems.DisplayLayout.Bands(0).SortedColumns.Add("ContactName", False, True)
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed

            ' Clearing the summaries first, together with the Exists checks below, means each sum
            ' is added exactly once per layout.
            grdItems.DisplayLayout.Bands(0).Summaries.Clear()

            grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
            grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
            grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow

            Dim sTextOPT1 As String = G_POSTAVKE_MEMBERSHIP.OPTION_1_TEXT
            sTextOPT1 = sTextOPT1.Replace(" ", Chr(13) & Chr(10))
            Dim sSumKey As String
            sSumKey = "ZAD_IZNOS"

            ' The sum is only added when the result table has the column, so a result without it
            ' does not make Columns(sSumKey) throw. The format "{0:#,##0.00}" shows 1234.5 as
            ' 1,234.50 under a culture with comma grouping and a dot decimal separator, with the
            ' symbols swapped under cultures that use them the other way.
            If (grdItems.DisplayLayout.Bands(0).Summaries.Exists(sSumKey) = False) And (grdItems.DisplayLayout.Bands(0).Columns.Exists(sSumKey) = True) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sSumKey, SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sSumKey), SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sSumKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sSumKey).Appearance.FontData.Bold = DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sSumKey).Appearance.TextHAlign = HAlign.Right
            End If


            sSumKey = "OTVORENO"

            If (grdItems.DisplayLayout.Bands(0).Summaries.Exists(sSumKey) = False) And (grdItems.DisplayLayout.Bands(0).Columns.Exists(sSumKey) = True) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(sSumKey, SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sSumKey), SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sSumKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sSumKey).Appearance.FontData.Bold = DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sSumKey).Appearance.TextHAlign = HAlign.Right
            End If

            GridSettingsColumns(grdItems, "ZAD_ID", "ID", 60, 0, HAlign.Left, Nothing, False, True, 0, False, False, False, False)

            GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", mod_Language.var_MEM_MemberCardNumber, 100, 1, HAlign.Left, Nothing, False, True, 0, False, False, False, False)

            ' The caption comes from My.Settings.CLAN_MEM_CONTACT, the same text
            ' grdItems_InitializeGroupByRow uses as the prefix of each group row.
            GridSettingsColumns(grdItems, "ContactName", My.Settings.CLAN_MEM_CONTACT, 200, 2, HAlign.Left, Nothing)
            ' Captions split by CRLF rely on ColHeaderLines = 2 to show both lines.
            GridSettingsColumns(grdItems, "ZAD_DATE", "Datum" & Chr(13) & Chr(10) & "zaduženja", 100, 3, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "MTY_NAZIV", "Grupa", 200, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ZAD_DATUM_VALUTE", "Datum" & Chr(13) & Chr(10) & "valute", 100, 5, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "ZAD_POZIV_NA_BROJ", "Poziv" & Chr(13) & Chr(10) & "na broj", 120, 7, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ZAD_IZNOS", "Iznos", 100, 8, HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "OTVORENO", "Otvoreno", 100, 10, HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "ADD / EDIT / DELETE ACCOUNT"

    ''' <summary>
    ''' SetFilter has to run first so that m_Filter and m_FilterIspis match the current check boxes.
    ''' The fetch dialog runs with action 427 and m_Filter; on failure only its error text is shown,
    ''' and the previous m_dtResult and grid contents stay as they were.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            Call SetFilter()

            Dim oFrmDataGet As New frm_BASE_DB_Get
            oFrmDataGet.SetAction(427, m_Filter)
            oFrmDataGet.ShowDialog()

            If oFrmDataGet.isOK = True Then
                m_dtResult = oFrmDataGet.ResObj
                ' Assigning DataSource raises InitializeLayout, so grouping, summaries and
                ' captions are applied again for each new result.
                grdItems.DataSource = m_dtResult

                lblResult.Text = m_FilterIspis
                ' Counts the charge rows that pass the row filter. The group rows per contact are
                ' not included.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
            Else
                Call MessageBox.Show(oFrmDataGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            oFrmDataGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The date pickers are visible only while the date criterion is on.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the card editor from settings: MEM_CARD_TYPE = 1 takes precedence, then
    ''' MEM_HAVE_ZADUZENJA, otherwise the plain editor, each opened with SetMode(3). When the editor
    ''' reports a change, the list is searched again, the row whose MEM_ID equals the card's ID is
    ''' selected and the global b_MEMBERSHIPS_CHANGED flag is set.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try
            If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                Dim ofrm As New frm_MEM_ClanskaIskaznica_TELRETRA
                Call ofrm.SetMode(3)
                Call ofrm.ShowDialog()
                If ofrm.IsChanged = True Then
                    Call btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, ofrm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If

            ElseIf G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA = True Then
                Dim ofrm As New frm_MEM_ClanskaIskaznicaZaduzenja
                Call ofrm.SetMode(3)
                Call ofrm.ShowDialog()
                If ofrm.IsChanged = True Then
                    Call btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, ofrm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            Else
                Dim ofrm As New frm_MEM_ClanskaIskaznica
                Call ofrm.SetMode(3)
                Call ofrm.ShowDialog()
                If ofrm.IsChanged = True Then
                    Call btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, ofrm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads MEM_ID from the active row and opens the card detail; a True result means something
    ''' changed, so the list is refreshed and the same member selected again. With no active row
    ''' nothing happens.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs)
        Try

            If grdItems.ActiveRow Is Nothing = False Then

                Dim MEM_ID As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")
                If ShowMembershipCardlDetail(MEM_ID) = True Then
                    Call btnFind_Click(Nothing, Nothing)
                    ' Reselection is needed because the refresh rebinds the grid and the previous
                    ' active row is lost.
                    GridRowSelect(grdItems, MEM_ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the whole m_dtResult with the current filter text and title, not the grid's grouped
    ''' view. My.Settings.ShowReportPreview decides between a preview dialog and direct printing
    ''' through a separate LocalReport. An empty or missing result only shows an info message.
    ''' </summary>
    Private Sub btnIspis_Click(sender As Object, e As EventArgs) Handles btnIspis.Click

        Try

            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim fReport As New FIN_REPORT
            fReport.DT_TIMPUT = m_dtResult
            fReport.FILTER_ISPIS = m_FilterIspis
            fReport.REPORT_TITLE = lblTitle.Text

            Dim ofrmRepor As New frm_Report
            If My.Settings.ShowReportPreview = True Then
                Call ofrmRepor.MEM_IZV_ZADUZENJA_DETALJNI(ofrmRepor.rptViewer.LocalReport, fReport)
                Call ofrmRepor.ShowDialog()
            Else
                Dim LocalReport As New Microsoft.Reporting.WinForms.LocalReport
                Call ofrmRepor.MEM_IZV_ZADUZENJA_DETALJNI(LocalReport, fReport)
                Dim ofrm As New BASE_PrintReport
                Call ofrm.PrintReport(LocalReport, 1, "", "")
            End If
            ofrmRepor.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exits silently when the logged-in user may not export. The filter text goes into cell A1 and
    ''' the grid is exported from row 1, column 0, so the grid's grouping and hidden columns carry
    ''' into the sheet. Any error resets the cursor and is shown as an info message.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim FileName As String
            Dim saveFileDialog1 As New SaveFileDialog()
            With saveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                FileName = saveFileDialog1.FileName
            Else
                Exit Sub
            End If

            Dim workBook As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()
            Dim workSheet As Infragistics.Documents.Excel.Worksheet = workBook.Worksheets.Add("clanovi")

            workSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' 300 twips divided by 20 gives a 15-point font for the filter text.
            workSheet.Rows(0).Cells(0).CellFormat.Font.Height = 300   ' in twips	
            workSheet.Rows(0).Cells(0).Value = m_FilterIspis

            Me.UltraGridExcelExporter1.Export(grdItems, workSheet, 1, 0)
            workBook.Save(FileName)

            Windows.Forms.Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & Chr(13) & Chr(10) & FileName & Chr(13) & Chr(10) & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Starts the saved file path itself, so the system opens it with the application
                ' registered for .xls files.
                Dim Proc As New Process

                Proc.StartInfo.Arguments = Chr(34) & FileName & Chr(34) & " /e"
                Proc.StartInfo.FileName = FileName
                Proc.Start()
            End If
        Catch ex As Exception
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the membership card whose ID is in the active row's MEM_ID
    ''' and refreshes the list; errors are passed through GetErrorMessage before being shown.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        Try
            If grdItems.ActiveRow Is Nothing = False Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                Dim MEM_ID As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")
                Dim oMem As New MEM_MembershipCard(MEM_ID)
                oMem.Delete()
                Call btnFind_Click(Nothing, Nothing)
                b_MEMBERSHIPS_CHANGED = True
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens the membership type picker only after load, so a user ticking the box is asked to
    ''' choose at once. If the picker is cancelled the box stays checked with no ID, and SetFilter
    ''' then drops the criterion.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(sender As Object, e As EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        If cbVrsta.Checked = True And m_FORM_LOADED = True Then
            Call btnListaClanarinaTip_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The filter is updated only when the dialog returns OK and has an active row; otherwise the
    ''' earlier choice, if any, is kept.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click(sender As Object, e As EventArgs) Handles btnListaClanarinaTip.Click
        Try
            Dim ofrm As New frm_MEM_ClanarinaTipLista(True)
            If ofrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ofrm.grdImputs.ActiveRow Is Nothing = False Then
                    m_Filter.CLANARINA_TIP = ofrm.CHOSED_NAME
                    lblClanarinaTip.Text = ofrm.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = ofrm.CHOSED_ID
                End If
            End If
            ofrm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as cbVrsta_CheckedChanged, for the umbrella organisation picker.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked = True And m_FORM_LOADED = True Then
            Call btnListComp_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Only a returned company ID above zero replaces the current choice, so OK without a valid
    ''' pick keeps the previous company.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try

            Dim ofrm As New frm_BASE_CompanyList(3, True, False)
            If ofrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If ofrm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = ofrm.CHOSED_COMPANY_NAME
                    lblCompany.Text = ofrm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = ofrm.CHOSED_COMPANY_ID
                End If
            End If
            ofrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Collapses every contact group, including nested rows.
    ''' </summary>
    Private Sub btnColapse_Click(sender As Object, e As EventArgs) Handles btnColapse.Click
        Try
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Expands every contact group, including nested rows.
    ''' </summary>
    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        Try
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' For contact groups, the description becomes the settings caption followed by the ContactName
    ''' of the group's first child row. Any exception, such as a group with no child row, is
    ''' ignored, and the grid's default description stays in place.
    ''' </summary>
    Private Sub grdItems_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow
        Try
            If e.Row.Column.Key = "ContactName" Then
                e.Row.Description = My.Settings.CLAN_MEM_CONTACT + ": " + e.Row.GetChild(ChildRow.First).Cells("ContactName").Value

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class

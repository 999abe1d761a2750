' Implements a report form that filters members' charges and lists them. Filter criteria are
' status, membership type, umbrella organisation and a date range. A modal frm_BASE_DB_Get fetches
' the rows, and the resulting DataTable is bound to an UltraGrid with sum footers; from there it
' can be printed through frm_Report or exported to an Excel workbook. The BASE_FILTER given to the
' constructor is copied into the controls by LoadFilter and written back from them by SetFilter
' and the two picker dialogs. SetFilter also builds the readable criteria text in m_FilterIspis,
' which later labels the result, the report and the Excel sheet. SetFilter must run before each
' fetch, and handlers that change a member card re-run the search through btnFind_Click.
Imports DRATATO.mod_GUI
Imports DRATATO.mod_GlobalDirboard


Imports DRATATO.frm_DB_Lista
Imports DRATATO
Imports DRATATO.mod_Functions
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Public Class frm_MEM_IZV_CLANOVI_ZADUZENJA_GROUP

    ''' <summary>
    ''' Readable list of the active criteria, one per line. SetFilter rebuilds it; lblResult shows
    ''' it only after a successful search, and it is also passed to the report and written to the
    ''' top-left cell of the Excel sheet.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' Result of the last successful search; Nothing until one succeeds, which is why printing
    ''' checks it before building a report.
    ''' </summary>
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Filter supplied by the constructor; SetFilter and the membership type and company pickers
    ''' write into it, and the search passes it on as the fetch parameter.
    ''' </summary>
    Private m_Filter As BASE_FILTER

    ''' <summary>
    ''' Stays False until Load has finished, so CheckedChanged events raised while LoadFilter sets
    ''' the checkboxes only toggle panels and do not open picker dialogs.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Applies the global colours, fonts and title styles, then calls SetControls; the loaded flag
    ''' is set last, so later checkbox changes open the pickers.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles Me.Load
        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground

        mod_GUI.SET_GUI_TITLE_MAIN(Me.lblTitle)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle2)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle1)
        Me.BackColor = mod_Global.Var_Color_FormBackground
        Me.grdItems.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        'PANEL

        Me.grdItems.Font = mod_Global.Var_Font_Mode_Edit

        mod_GUI.SET_GUI_LABEL_VALUE(lblResult, True)
        mod_GUI.SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblCompany, False)

        cbVrsta.Text = mod_Language.var_MEM_MembershipType
        SetControls()

        m_FORM_LOADED = True
    End Sub
    ''' <summary>
    ''' Prepares the search controls and loads the membership titles and types into globals when
    ''' either is still Nothing.
    ''' </summary>
    Public Sub SetControls()
        Try
            ' Calls the handler directly so panDate visibility matches cbDate even though no
            ' CheckedChanged event has fired yet.
            cbDate_CheckedChanged(Nothing, Nothing)
            ' Default range runs from now to three months ahead; AddMonths keeps the day of month
            ' and clamps it to the last day when the target month is shorter.
            dtEnd.Value = Now().AddMonths(3)
            dtStart.Value = Now()
            ' Or evaluates both tests, and the fetch runs if either global is missing.
            If mod_Global_FIN.G_MEMBERSHIPS_TITLES Is Nothing Or mod_Global_FIN.G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim dbGet As New frm_BASE_DB_Get
                dbGet.SetAction(413, Nothing)
                dbGet.ShowDialog()
                ' On failure only the error text is shown; the form keeps loading, and the globals
                ' may still be Nothing.
                If dbGet.isOK = False Then
                    MessageBox.Show(dbGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                dbGet.Dispose()
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form, Ctrl combinations go to ShowPrecaci, and Up or Down move focus into
    ''' the grid and step one row.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.Control = True Then
                mod_Functions.ShowPrecaci(e)
            Else
                ' When the active control takes text input, arrow keys are left to it and the grid
                ' is not touched.
                If DRATATO.mod_Functions.ControlAceptText(Me.ActiveControl) Then Exit Try
                If e.KeyCode = Keys.Down Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        ' Focus and a row step happen together, so a single key press both enters
                        ' the grid and moves the selection.
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                    End If

                ElseIf e.KeyCode = Keys.Up Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Selecting the newly activated row keeps the selection highlight on the same row as the
    ''' activation.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs)
        Try
            Me.grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the UI element under the cursor and walks up its parents; a cell anywhere in that
    ''' chain opens the member detail, while headers and empty grid space do nothing.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(sender As Object, e As EventArgs)
        Try
            Dim point As Point = Cursor.Position
            Dim relativePoint As Point = grdItems.PointToClient(point)
            Dim element As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(relativePoint)
            If Not element Is Nothing Then

                Do While Not element Is Nothing
                    If element.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit Try
                    ElseIf element.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf element.Control.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    element = element.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Down moves focus to the grid and Enter runs the search as if btnFind was clicked.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Copies the control values into m_Filter and rebuilds m_FilterIspis; it must run before every
    ''' fetch, because the fetch reads only m_Filter.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""

            ' The raw combo index is stored; it is -1 when nothing is selected.
            m_Filter.INDEX = cmbStatus.SelectedIndex
            Me.SetIspisFilter("Status: " & cmbStatus.Text)

            ' A checked box with no type chosen (ID 0) takes the else branch, so the criterion is
            ' cleared instead of applied and the label is blanked.
            If cbVrsta.Checked And m_Filter.CLANARINA_TIP_ID > 0 Then
                SetIspisFilter(mod_Language.var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If
            ' Same rule as the membership type: a company is applied only when the box is checked
            ' and a positive ID was picked.
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter(mod_Language.var_MEM_UmbrellaOrganisation & ": " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbDate.Checked = True Then
                ' Both bounds go through Mod_Main helpers before entering the filter, while the
                ' readable text uses the picker values as shown.
                m_Filter.DateFrom = Mod_Main.DateToMinHour(dtStart.Value)
                m_Filter.DateTo = Mod_Main.DateToMaxHour(dtEnd.Value)
                SetIspisFilter(mod_Language.var_MEM_DatumZaduzenja & ": " & Mod_Main.DateToString(dtStart.Value, False) & " - " & Mod_Main.DateToString(dtEnd.Value, False))
            Else
                ' Unchecking resets both bounds to Nothing, so a range from an earlier search does
                ' not carry over.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one line to m_FilterIspis, putting a CRLF before it only when the existing text is not
    ''' blank. For example, "Status: A" followed by "X: B" gives the two parts joined by one line
    ''' break. SetFilter sets the field to an empty string before the first call.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis + vbCrLf

            m_FilterIspis = m_FilterIspis + sMessage
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before LoadFilter writes to them.
    ''' LoadFilter runs while m_FORM_LOADED is False, so setting cbVrsta.Checked here does not open
    ''' the picker.
    ''' </summary>
    Public Sub New(oFilter As BASE_FILTER)
        Me.InitializeComponent()
        m_Filter = oFilter
        LoadFilter()

        LoadStaticStrings()
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Sets the captions of the title, checkboxes and buttons from mod_Language; an error shows a
    ''' message box and leaves the remaining captions unchanged.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Me.lblTitle.Text = mod_Language.var_MEM_IZV_Zaduzenja_Grupni
            cbVrsta.Text = mod_Language.var_MEM_MembershipType
            cbCompany.Text = mod_Language.var_MEM_UmbrellaOrganisation
            cbDate.Text = mod_Language.var_MEM_DatumZaduzenja
            lblTitle1.Text = mod_Language.var_TIT_Rezultat
            lblTitle2.Text = mod_Language.var_TIT_PostavkePretrage

            btnClose.Text = mod_Language.var_BASE_BTN_CLOSE
            btnIspis.Text = mod_Language.var_BASE_BTN_PRINT
            Me.btnExcel.Text = mod_Language.var_button_EXCEL

            btnFind.Text = mod_Language.var_BASE_BTN_FIND


        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restores only the status index and the membership type from m_Filter; company and dates
    ''' start from the control defaults. A SelectedIndex outside the combo's range throws, is
    ''' caught, and skips the membership type part.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            cmbStatus.SelectedIndex = m_Filter.INDEX


            ' A positive type ID checks the box and shows the stored name; otherwise the box and
            ' panel are turned off.
            If m_Filter.CLANARINA_TIP_ID > 0 Then
                cbVrsta.Checked = True
                panVrsta.Visible = True
                lblClanarinaTip.Text = m_Filter.CLANARINA_TIP
            Else
                cbVrsta.Checked = False
                panVrsta.Visible = False
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Formats the grid for company columns: it hides every column, then shows a fixed set by key.
    ''' A key missing from the bound table throws, which stops the rest of the setup and shows the
    ''' message.
    ''' </summary>
    Private Sub grdAccount_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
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
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            grdItems.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon

            grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold

            ' Hiding every column first means only the keys listed below become visible;
            ' COMPANY_MB gets a caption but stays hidden.
            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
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


            grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360


            grdItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Only the button in the MEM_IDENTIFICATION column opens the detail view, and it acts on the
    ''' grid's active row.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "MEM_IDENTIFICATION" Then
                btnDetail_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same parent walk as grdUsers_DoubleClick: a double-click resolved to a cell opens the
    ''' detail, and other parts of the grid are ignored.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim point As Point = Cursor.Position
            Dim relativePoint As Point = grdItems.PointToClient(point)
            Dim element As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(relativePoint)
            If Not element Is Nothing Then

                Do While Not element Is Nothing
                    If element.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit Try
                    ElseIf element.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf element.Control.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    element = element.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enter inside the grid opens the detail of the active row.
    ''' </summary>
    Private Sub grdAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when a new DataSource is bound. It sets Outlook-style grouping with the group-by box
    ''' hidden, turns off row filtering, and rebuilds the sum footers for the amount columns.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            mod_GUI.GridSettingsColors(Me.grdItems, True)

            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.GroupByBox.Hidden = True
            Me.grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            ' Summaries are cleared on every bind, so repeated searches do not stack footers;
            ' after this the Columns.Exists test decides whether each footer is added, which
            ' avoids errors on result sets without that column.
            grdItems.DisplayLayout.Bands(0).Summaries.Clear()
            grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
            grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

            Dim title As String = G_POSTAVKE_MEMBERSHIP.OPTION_1_TEXT
            title = title.Replace(" ", vbCrLf)

            Dim col As String = "ZAD_IZNOS"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(col) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(col) = True Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(col, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(col), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' Example: a column total of 1234567.5 is shown as 1,234,567.50 under a culture
                ' with comma grouping and dot decimals.
                grdItems.DisplayLayout.Bands(0).Summaries(col).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(col).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(col).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            col = "OTVORENO"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(col) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(col) = True Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(col, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(col), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(col).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(col).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(col).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            col = "PLACENO"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(col) = False And grdItems.DisplayLayout.Bands(0).Columns.Exists(col) = True Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(col, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(col), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(col).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(col).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(col).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' Fixes the caption, width and order of the member and amount columns; the three
            ' amount columns pass MEM_HAVE_ZADUZENJA, so their setup follows that setting.
            mod_GUI.GridSettingsColumns(Me.grdItems, "MEM_IDENTIFICATION", mod_Language.var_MEM_MemberCardNumber, 100, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "ContactName", My.Settings.CLAN_MEM_CONTACT, 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdItems, "ZAD_COUNT", "Broj zaduženja", 80, 3, Infragistics.Win.HAlign.Right, "#,##0")

            mod_GUI.GridSettingsColumns(Me.grdItems, "ZAD_IZNOS", "Iznos", 100, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, mod_Global.G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "PLACENO", "Plaćeno", 100, 9, Infragistics.Win.HAlign.Right, "#,##0.00", False, mod_Global.G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdItems, "OTVORENO", "Otvoreno", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, mod_Global.G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter, runs the fetch modally, and binds the returned table. On failure the
    ''' previous result stays in m_dtResult and the grid, and lblResult keeps its old text.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            Me.SetFilter()

            Dim dbGet As New frm_BASE_DB_Get
            dbGet.SetAction(428, m_Filter)
            dbGet.ShowDialog()
            If dbGet.isOK = True Then
                ' The cast throws if ResObj is not a DataTable; the outer Catch then reports it,
                ' and the grid is left unchanged.
                m_dtResult = CType(dbGet.ResObj, DataTable)
                ' Binding raises InitializeLayout, which sets up the columns and footers before
                ' the row count is read for the grid caption.
                grdItems.DataSource = m_dtResult
                Me.lblResult.Text = m_FilterIspis
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString

            Else
                MessageBox.Show(dbGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            dbGet.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the date pickers only while the date criterion is checked.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        Me.panDate.Visible = Me.cbDate.Checked
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the card form according to MEM_HAVE_ZADUZENJA. After a change it re-runs the search,
    ''' reselects the new card by MEM_ID and raises the global b_MEMBERSHIPS_CHANGED flag.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try

            If mod_Global.G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                Dim frm = New frm_MEM_ClanskaIskaznicaZaduzenja
                frm.SetMode(3)
                frm.ShowDialog()
                If frm.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    DRATATO.mod_Functions.GridRowSelect(grdItems, frm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            Else
                Dim frm = New frm_MEM_ClanskaIskaznica
                frm.SetMode(3)
                frm.ShowDialog()
                If frm.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    DRATATO.mod_Functions.GridRowSelect(grdItems, frm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With no active row nothing happens. Otherwise the MEM_ID of the active row is used to open
    ''' the detail, and a True result re-runs the search.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs)
        Try
            Dim findID As Integer
            If grdItems.ActiveRow IsNot Nothing Then
                findID = CInt(mod_Global.GetValue(grdItems.ActiveRow, "MEM_ID"))
                If mod_Functions.ShowMembershipCardlDetail(findID) = True Then
                    ' The search rebinds the grid and loses the active row, so the row is found
                    ' again by its MEM_ID.
                    btnFind_Click(Nothing, Nothing)
                    DRATATO.mod_Functions.GridRowSelect(grdItems, findID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to print when there is no result or it is empty. Otherwise it packs the table, the
    ''' filter text and the title into a FIN_REPORT. ShowReportPreview chooses between a preview
    ''' dialog and printing a new LocalReport directly.
    ''' </summary>
    Private Sub btnIspis_Click(sender As Object, e As EventArgs) Handles btnIspis.Click
        Try
            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Try
            End If
            Dim item As New FIN_REPORT

            item.DT_TIMPUT = m_dtResult
            item.FILTER_ISPIS = m_FilterIspis
            item.REPORT_TITLE = Me.lblTitle.Text

            Dim frm = New frm_Report
            If My.Settings.ShowReportPreview = True Then

                frm.MEM_IZV_ZADUZENJA_GROUP(frm.rptViewer.LocalReport, item)
                frm.ShowDialog()
            Else
                Dim rpt As New Microsoft.Reporting.WinForms.LocalReport
                frm.MEM_IZV_ZADUZENJA_GROUP(rpt, item)

                Dim rptPrint As New BASE_PrintReport
                rptPrint.PrintReport(rpt, 1, "", "")
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves silently when the logged-in user may not export, or when the save dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click

        Try
            If mod_Global.G_Korisnik_Logged.CanExportToExcell = False Then Exit Try
            Dim saveFileDialog1 As New SaveFileDialog()
            With saveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim fileName As String
            If saveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Try
            fileName = saveFileDialog1.FileName
            Dim workbook As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()
            Dim worksheet As Infragistics.Documents.Excel.Worksheet = workbook.Worksheets.Add("clanovi")
            ' Row 0 holds the filter text in a larger dark blue font, above the exported grid.
            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' Export starts at row 1, column 0, so the grid lands directly under the filter line.
            Me.UltraGridExcelExporter1.Export(Me.grdItems, worksheet, 1, 0)

            workbook.Save(fileName)
            Cursor.Current = System.Windows.Forms.Cursors.Default

            Dim result As Integer = MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fileName & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                Dim p As New Process()

                ' The file name is set as the program to start, with its quoted path and /e passed
                ' as arguments.
                p.StartInfo.Arguments = """" & fileName & """ /e"
                p.StartInfo.FileName = fileName
                p.Start()
            End If
        Catch ex As Exception
            ' Any failure while building, saving or opening the workbook restores the cursor and
            ' shows the exception text as an information message.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, loads the card by the active row's MEM_ID, deletes it, re-runs the
    ''' search and raises b_MEMBERSHIPS_CHANGED; errors are passed through GetErrorMessage before
    ''' display.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        Try
            If grdItems.ActiveRow IsNot Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Try

                Dim findID As Integer = CInt(mod_Global.GetValue(grdItems.ActiveRow, "MEM_ID"))
                Dim item As New MEM_MembershipCard(findID)
                item.Delete()
                btnFind_Click(Nothing, Nothing)
                b_MEMBERSHIPS_CHANGED = True
            End If

        Catch ex As Exception
            MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' After Load, checking the box opens the type picker at once. Unchecking leaves m_Filter as it
    ''' is; the next SetFilter clears it.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(sender As Object, e As EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        If cbVrsta.Checked And m_FORM_LOADED Then btnListaClanarinaTip_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The choice is copied only on OK with an active row; cancelling keeps the previous choice, or
    ''' ID 0, which SetFilter then drops.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click(sender As Object, e As EventArgs) Handles btnListaClanarinaTip.Click
        Try

            Dim frm As New frm_MEM_ClanarinaTipLista(True)
            If frm.ShowDialog() = DialogResult.OK Then
                If frm.grdImputs.ActiveRow IsNot Nothing Then
                    m_Filter.CLANARINA_TIP = frm.CHOSED_NAME
                    lblClanarinaTip.Text = frm.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = frm.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the membership type: the panel follows the checkbox, and checking it after
    ''' Load opens the company picker.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then btnListComp_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only a positive CHOSED_COMPANY_ID replaces the stored company; cancelling or an empty choice
    ''' keeps the earlier one.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try

            Dim frm As New frm_BASE_CompanyList(3, True, False)

            If frm.ShowDialog() = DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Collapses every group row, passing True so nested rows collapse too.
    ''' </summary>
    Private Sub btnColapse_Click(sender As Object, e As EventArgs)
        Try
            grdItems.Rows.CollapseAll(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Expands every group row, passing True so nested rows expand too.
    ''' </summary>
    Private Sub btnExpand_Click(sender As Object, e As EventArgs)
        Try
            grdItems.Rows.ExpandAll(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' When rows are grouped by ContactName, the group caption becomes the CLAN_MEM_CONTACT setting
    ''' label followed by the first child's ContactName. For example, a group whose contact is "ABC"
    ''' reads as that label, a colon, then "ABC". Errors are ignored, so the default caption stays.
    ''' </summary>
    Private Sub grdItems_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow
        Try
            If e.Row.Column.Key = "ContactName" Then
                e.Row.Description = My.Settings.CLAN_MEM_CONTACT + ": " + e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells.Item("ContactName").Value
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class

' Lists journal records in a grouped, read-only grid and lets the user narrow, add, edit, delete,
' export and print them. Checkboxes and picker dialogs store IDs and names in the shared
' BASE_FILTER m_Filter. btnFind_Click calls SetFilter to drop criteria that are unchecked or have
' nothing picked and to build the m_FilterIspis summary text. It then runs a frm_BASE_DB_Get query
' with that filter and binds the returned DataTable to the grid. Add, edit and delete go through
' frm_SER_JOURNAL or SER_JournalItem; after a change the search is run again and, for add and
' edit, the row is reselected by SNOJ_ID. A constructor fills the controls before Load runs the
' first search, and m_FORM_LOADED stays False until then so checkbox changes made in code don't
' open pickers.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_Reporting
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Functions
Imports Microsoft.Reporting.WinForms


Public Class frm_SER_JOURNAL_Lista

    ''' <summary>
    ''' Readable text of the active filter conditions, one condition per line. SetFilter rebuilds it
    ''' through SetIspisFilter; it is shown in lblResult after a successful search and passed to the
    ''' report as FILTER_ISPIS.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' DataTable returned by the last successful search and bound to grdItems. It stays Nothing
    ''' until a search succeeds, and btnPrint_Click reads its row count.
    ''' </summary>
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Holds every search criterion. Pickers write IDs and names into it, SetFilter clears any part
    ''' whose checkbox is off, btnFind_Click passes it to the query, and btnAdd_Click hands it to
    ''' the journal form.
    ''' </summary>
    Private m_Filter As BASE_FILTER
    ''' <summary>
    ''' Public so the caller can see, after the form closes, that an add, edit or delete changed
    ''' data.
    ''' </summary>
    Public bIsChanged As Boolean = False
    ''' <summary>
    ''' Set together with m_AddedItem, and only in btnAdd_Click, when the add dialog reports a
    ''' change.
    ''' </summary>
    Public bIsItemAdded As Boolean = False
    Public m_AddedItem As SER_JournalItem
    ''' <summary>
    ''' False while the form is being built and loaded. The CheckedChanged handlers open their
    ''' picker dialogs only once this is True, so checkboxes set from the constructor or LoadFilter
    ''' just toggle their panels.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Toggled by btnFilter_Click. It starts False, so the first click switches the grid's filter
    ''' row on.
    ''' </summary>
    Private FILTER_ACTIVE As Boolean

    '---------------------------- FORM LOAD ---------------------------
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'CONTROL APPEARENCE
        ' --------------- Postavke boje panela controla -------------
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        ' --------------- Naslovi na panelu -------------
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        Me.BackColor = Var_Color_FormBackground
        'grid - pozadina
        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit


        SET_GUI_LABEL_VALUE(lblResult, True)

        SET_GUI_LABEL_VALUE(lblNalog, False)
        SET_GUI_LABEL_VALUE(lblUserAssign, False)
        SET_GUI_LABEL_VALUE(lblOperacija, False)
        SET_GUI_LABEL_VALUE(lblArtikl, False)
        SET_GUI_LABEL_VALUE(lblTehnologija, False)
        SET_GUI_LABEL_VALUE(lblSO, False)

        ' The text in this box becomes m_Filter.FindString in SetFilter.
        SET_GUI_TEXTBOX(txtPartner, True, True, False)

        ' On the constructor path that takes a filter, SetControls has already run once; this is a
        ' second call.
        SetControls()

        ' First search, run before m_FORM_LOADED is set. SetFilter reads controls the constructor
        ' has already filled, so the first list reflects the filter passed in.
        btnFind_Click(Nothing, Nothing)

        ' The tooltip names the same shortcuts that frm_KeyDown maps to btnAdd_Click.
        ttInfo.SetToolTip(btnADD, "Nova prijava (F5 ili Insert)")

        ' Set last, so checkbox events raised during loading never open a picker.
        m_FORM_LOADED = True

    End Sub


    '---------------------------- INIT CONTROLS ------------------------------
    Sub SetControls()
        Try


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally

        End Try
    End Sub

    '--------------------------------------- KEY DOWN  All Form --------------------------------------
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Escape closes the form, F5 or Insert adds a record, and any Ctrl combination is
            ' passed to ShowPrecaci. Other keys fall through to arrow-key grid navigation.
            If e.KeyCode = Keys.Escape Then 'close form
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then 'Add
                btnAdd_Click(Nothing, Nothing)
            ElseIf e.Control Then


                ShowPrecaci(e)
            Else
                ' When ControlAceptText returns True for the focused control, arrow handling and
                ' row activation are skipped for this key.
                If ControlAceptText(ActiveControl) Then Exit Sub
                If e.KeyCode = Keys.Down Then

                    ' Acts only when the grid isn't focused, so the grid's own arrow navigation
                    ' isn't applied twice.
                    If Not grdItems.Focused Then

                        Call grdItems.Focus()
                        Call grdItems.PerformAction(UltraWinGrid.UltraGridAction.NextRow)
                    End If


                ElseIf e.KeyCode = Keys.Up Then
                    ' Same as Down, but moves to the previous row.
                    If Not grdItems.Focused Then
                        Call grdItems.Focus()
                        grdItems.PerformAction(UltraWinGrid.UltraGridAction.PrevRow)

                    End If


                End If
                ' Ensures there is an active row whenever the grid has rows, so Enter and
                ' btnDetail_Click have a row to open.
                If grdItems.ActiveRow Is Nothing And grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
            End If

        Catch ex As Exception

        End Try

    End Sub

    '--------------------------------------- LOST FOCUS ROW GRID ----------------------------------------

    '------------------
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Makes the activated row also selected, so the selected-row colour follows the active
            ' row.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    '--------------------- DOUBLE CLICK GRID ROW
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Hit test: converts the cursor's screen position to grid client coordinates and finds
            ' the innermost UI element under it. The loop then climbs the parent chain and opens
            ' the detail only when some ancestor is a cell. A double-click on a header or an empty
            ' area opens nothing.
            Dim pt As Point = Cursor.Position
            pt = grdItems.PointToClient(pt)
            Dim elem As Infragistics.Win.UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pt)
            If Not elem Is Nothing Then
                While Not elem Is Nothing
                    If elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        Call btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    ElseIf elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf elem.Control.GetType Is GetType(UltraWinGrid.UltraGrid) Then 'User ID
                    End If
                    ' Header and grid elements have no action, so the walk simply continues to the
                    ' parent until Nothing is reached.
                    elem = elem.Parent
                End While
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    '---------------------------- FIND TEXT KEY DOWN --------------------------------------
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Down moves focus into the grid, and Enter runs the search with the current controls.
        If e.KeyCode = Keys.Down Then
            Call grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds m_FilterIspis and normalises m_Filter. Each criterion is kept only when its
    ''' checkbox is checked and an ID above 0 has been picked; otherwise its ID, name and label are
    ''' cleared. For example, cbArtikal checked with ARTIKL_ID 0 clears ARTIKL and lblArtikl and
    ''' adds no text line.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' Reset here so each search starts the summary text empty.
            m_FilterIspis = ""

            ' Text that is only whitespace counts as empty and clears FindString.
            If txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = txtPartner.Text.Trim
                SetIspisFilter(statSearch.Text & " '" & m_Filter.FindString & "'")

            Else
                m_Filter.FindString = ""

            End If

            ' For users without admin rights the constructor fixes KorisnikID to their own ID and
            ' checks cbUser with AutoCheck off, so this branch always keeps their own user filter.
            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Korisnik:  " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                m_Filter.Korisnik = ""
                lblUserAssign.Text = ""
            End If

            If cbArtikal.Checked And m_Filter.ARTIKL_ID > 0 Then
                ' Uses the label text rather than a filter name field, because
                ' btnListArtikli_Click stores only ARTIKL_ID and the label.
                SetIspisFilter(cbArtikal.Text & ":  " & lblArtikl.Text)
            Else
                m_Filter.ARTIKL_ID = 0
                m_Filter.ARTIKL = ""
                lblArtikl.Text = ""
            End If

            ' The technology picker stores only the ID and the label, so only those two are
            ' cleared here.
            If cbTehnologija.Checked And m_Filter.TEHNOLOGIJA_ID > 0 Then
                SetIspisFilter(cbTehnologija.Text & ":  " & lblTehnologija.Text)
            Else
                m_Filter.TEHNOLOGIJA_ID = 0
                lblTehnologija.Text = ""
            End If

            If cbNalog.Checked And m_Filter.SERVISNI_NALOG_ID > 0 Then
                SetIspisFilter("Nalog:  " & m_Filter.SERVISNI_NALOG)
            Else
                m_Filter.SERVISNI_NALOG_ID = 0
                m_Filter.SERVISNI_NALOG = ""
                lblNalog.Text = ""
            End If

            If cbOperacija.Checked And m_Filter.OPERACIJA_ID > 0 Then
                SetIspisFilter("Operacija:  " & m_Filter.OPER_TEH)
            Else
                m_Filter.OPERACIJA_ID = 0
                m_Filter.OPER_TEH = ""
                lblOperacija.Text = ""
            End If

            If cbSO.Checked And m_Filter.SO_ID > 0 Then
                SetIspisFilter("Prodajni nalog: " & lblSO.Text)
            Else
                m_Filter.SO_ID = 0
                m_Filter.SO_LABEL = ""
                lblSO.Text = ""
            End If

            ' DateFrom and DateTo are passed through DateToMinHour and DateToMaxHour, while the
            ' summary text shows only the two picker dates.
            If cbDate.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Datum prijave od " & DateToString(dtStart.Value, False) & " do " & DateToString(dtEnd.Value, False))
            Else
                ' Nothing marks "no date range". LoadFilter tests for this value to decide whether
                ' the date panel is shown.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one condition, adding a line break only when text already exists. "Korisnik: A"
    ''' followed by "Nalog: B" gives those two strings joined by vbNewLine, with no leading blank
    ''' line.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis &= vbNewLine
            m_FilterIspis &= sMessage

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts with an empty filter and applies no user restriction or title. Checkbox states are
    ''' whatever the designer set.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Filter = New BASE_FILTER

    End Sub
    ''' <summary>
    ''' Takes an existing filter, shows it in the controls through LoadFilter, and then applies
    ''' permissions. Admins and users with USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE may choose any user;
    ''' everyone else is fixed to their own ID and full name, overriding any KorisnikID in the
    ''' passed filter.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblTitle.Text = "Lista prijava / odjava"
        m_Filter = oFilter
        SetControls()
        ' Runs before the permission block, so the user checkbox and label it sets are overwritten
        ' by the block below.
        LoadFilter()

        If G_Korisnik_Logged.IsAdmin Or G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE Then
            cbUser.AutoCheck = True
            btnListUsers.Visible = True
        Else
            m_Filter.KorisnikID = G_Korisnik_Logged.ID
            m_Filter.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

            ' With AutoCheck off, clicking cbUser doesn't toggle it, so the user filter can't be
            ' removed, and the user picker button is hidden.
            cbUser.AutoCheck = False
            btnListUsers.Visible = False
        End If


        ' Re-syncs the user checkbox, panel and label after the permission step. m_FORM_LOADED is
        ' still False, so the CheckedChanged handler only toggles the panel.
        If m_Filter.KorisnikID > 0 Then
            cbUser.Checked = True
            panUser.Visible = True
            lblUserAssign.Text = m_Filter.Korisnik
        Else
            cbUser.Checked = False
            panUser.Visible = False
        End If

        btnADD.Enabled = True

    End Sub

    ''' <summary>
    ''' Pushes the date, user and operation parts of m_Filter into the controls and shows or hides
    ''' their panels. The other criteria keep their initial control state and are handled by
    ''' SetFilter at the next search.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            ' Compares against Nothing, the value SetFilter writes when the date box is off; any
            ' other DateFrom turns the date panel on.
            If Not m_Filter.DateFrom.Equals(Nothing) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False

            End If

            If m_Filter.KorisnikID > 0 Then
                cbUser.Checked = True
                panUser.Visible = True
                lblUserAssign.Text = m_Filter.OPER_TEH
            Else
                cbUser.Checked = False
                panUser.Visible = False
            End If

            If m_Filter.OPERACIJA_ID > 0 Then
                cbOperacija.Checked = True
                panOperacija.Visible = True
                lblOperacija.Text = m_Filter.OPER_TEH
            Else
                cbOperacija.Checked = False
                panOperacija.Visible = False
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    '----------------- FORMATIRANJE LAYOUT-a za USERS
    Private Sub grdAccount_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        Try
            grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            grdItems.DisplayLayout.Bands(0).HeaderVisible = False
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = True

            'gird appearence
            grdItems.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black

            grdItems.DisplayLayout.CaptionAppearance.BackColor = SystemColors.Control
            grdItems.DisplayLayout.CaptionAppearance.ForeColor = SystemColors.Desktop

            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
            grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            'GRID BAND 0
            grdItems.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon

            grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black

            grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold

            ' make all the columns in band 0 read only
            Dim oCol As UltraWinGrid.UltraGridColumn
            ' Walks every column of band 0 so that only the columns shown explicitly below stay
            ' visible.
            Dim ienum As UltraWinGrid.ColumnEnumerator = grdItems.DisplayLayout.Bands(0).Columns.GetEnumerator()
            While (ienum.MoveNext())
                oCol = CType(ienum.Current, UltraWinGrid.UltraGridColumn)
                oCol.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                oCol.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                oCol.Hidden = True

            End While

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


            ' COMPANY_MB receives a caption above but is not un-hidden, so it stays hidden.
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Cell buttons: a click in SNOJ_ID opens the detail of the active row through btnDetail_Click.
    ''' A click in OPER_TEH opens the operation detail for the clicked row's SNOJ_SNO_ID.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "SNOJ_ID" Then  'SHOW MEMBERSHIP CARD DETAIL WINDOW
                Call btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "OPER_TEH" Then
                Dim nSER As Integer = CInt(GetValue(e.Cell.Row, "SNOJ_SNO_ID"))
                ShowOperacijaDetail(nSER)
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
        End Try
    End Sub

    '-------------------------- DOUBLE CLICK GRID ROW ------------------
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pt As Point = Cursor.Position
            pt = grdItems.PointToClient(pt)
            ' Same hit test as the other double-click handler: climbs from the element under the
            ' cursor and opens the detail only when a cell is among the ancestors.
            Dim elem As Infragistics.Win.UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pt)
            If Not elem Is Nothing Then
                While Not elem Is Nothing
                    If elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        Call btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    ElseIf elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf elem.Control.GetType Is GetType(UltraWinGrid.UltraGrid) Then 'User ID
                    End If
                    elem = elem.Parent
                End While
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    '-------------------------- Grid Accounts key down
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown

        ' Enter in the grid opens the active row, the keyboard equivalent of double-clicking a
        ' cell.
        If e.KeyCode = Keys.Enter Then
            Call btnDetail_Click(Nothing, Nothing)
        End If

    End Sub

    '----------------- FORMATIRANJE ROW-a
    Private Sub grdAccount_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Layout for the journal columns. It applies the shared colours, switches to OutlookGroupBy
    ''' with a visible group-by box, adds a TIME_ELAPSED sum shown in group rows, and then sets
    ''' caption, width, position and alignment for each column through GridSettingsColumns.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            GridSettingsColors(grdItems, True)

            With grdItems.DisplayLayout

                .Bands(0).ColHeaderLines = 2

                .Bands(0).GroupHeadersVisible = False
                .GroupByBox.Hidden = False

                'ENABLE SUMMARY TOTAL OPTION
                .ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
                .Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.InGroupByRows
                .Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
                Dim key As String = "TIME_ELAPSED"
                ' Adds the summary only when it doesn't exist yet and the result actually has a
                ' TIME_ELAPSED column. This avoids a duplicate key if the layout is initialised
                ' again, and avoids a missing column.
                If Not .Bands(0).Summaries.Exists(key) And .Bands(0).Columns.Exists(key) Then
                    .Bands(0).Summaries.Add(key, Infragistics.Win.UltraWinGrid.SummaryType.Sum, .Bands(0).Columns(key), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    ' Shows totals with thousands grouping and two decimals; under an English
                    ' culture 1234.5 is displayed as 1,234.50.
                    .Bands(0).Summaries(key).DisplayFormat = "{0:#,##0.00}"
                    .Bands(0).Summaries(key).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Bands(0).Summaries(key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If
                'END //

                GridSettingsColumns(grdItems, "SNOJ_ID", "ID", 50, 0, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
                GridSettingsColumns(grdItems, "USER_NAZIV", "Korisnik", 120, 1, HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "OPER_TEH", "Operacija", 150, 2, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
                GridSettingsColumns(grdItems, "TEH_NAZIV", "Tehnologija", 170, 3, HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "SN_PROIZVOD_OPREMA", "Prednet naloga", 200, 4, HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "SO_NAZIV", "Stroj", 100, 5, HAlign.Left, Nothing)
                ' vbNewLine splits the caption across the two header lines set by ColHeaderLines.
                GridSettingsColumns(grdItems, "SNOJ_STROJ_MINUTES_WORKED", "Trajanje" & vbNewLine & "rada stroja (min)", 100, 6, HAlign.Right, Nothing, False, True, 0, False, False, True, False)
                GridSettingsColumns(grdItems, "SNOJ_DESCRIPTION", "Napomena", 200, 7, HAlign.Left, Nothing)
                GridSettingsColumns(grdItems, "SNOJ_DATE_START", "Prijava", 120, 8, HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdItems, "SNOJ_DATE_STOP", "Odjava", 120, 9, HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdItems, "TIME_ELAPSED", "Trajanje" & vbNewLine & "sati", 100, 10, HAlign.Right, Nothing)
                GridSettingsColumns(grdItems, "SNOJ_COUNT", "Količina", 100, 11, HAlign.Right, Nothing, False, True, 0, False, False, True, False)
                GridSettingsColumns(grdItems, "SNOJ_IS_CHACKED", "Odobreno", 60, 12, HAlign.Center, Nothing)
                ' Lets long notes wrap across lines and rows grow to fit them instead of being cut
                ' off.
                .Bands(0).Columns("SNOJ_DESCRIPTION").AutoSizeEdit = DefaultableBoolean.True
                .Bands(0).Columns("SNOJ_DESCRIPTION").Layout.Override.RowSizing = RowSizing.AutoFree
                .Bands(0).Columns("SNOJ_DESCRIPTION").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
                .Bands(0).Columns("SNOJ_DESCRIPTION").CellMultiLine = DefaultableBoolean.True
            End With

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Search: SetFilter first brings m_Filter and m_FilterIspis in line with the controls. Action
    ''' 114 is then run in a modal frm_BASE_DB_Get with that filter. On success the table is bound,
    ''' the filter text shown and the row count written to the grid caption; on failure the dialog's
    ''' error text is shown and the grid keeps its previous data.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try

            SetFilter()

            Dim frmDB As New frm_BASE_DB_Get

            frmDB.SetAction(114, m_Filter)

            ' ShowDialog blocks until the query dialog closes, so isOK and ResObj are final when
            ' read below.
            frmDB.ShowDialog()

            If frmDB.isOK Then
                m_dtResult = frmDB.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString

            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

            frmDB.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub


    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        ' Only shows or hides the date pickers; dates are read at the next search.
        panDate.Visible = cbDate.Checked
    End Sub

    '------------------------------- CLOSE FRM -----------------------------------------
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    '------------------------ ADD FROM BUTTON -----------------------------------------------
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnADD.Click
        Try


            Dim frmAdd As New frm_SER_JOURNAL
            If G_Postavke_LOCAL.SER_STAR_FORM_OPERACIJE_ACTIVITY Then 'START OPERACIJE
                frmAdd.SetMode(EDIT_MODE.INSERT, True, m_Filter)
            Else
                frmAdd.SetMode(EDIT_MODE.INSERT, False, m_Filter)
            End If

            frmAdd.ShowDialog()

            If frmAdd.ISChanged Then
                m_AddedItem = frmAdd.m_JOURNAL
                bIsChanged = True
                bIsItemAdded = True
                ' Reload first: the new record reaches the grid only after the search runs again,
                ' and only then can GridRowSelect find its ID.
                btnFind_Click(Nothing, Nothing)

                GridRowSelect(grdItems, frmAdd.m_JOURNAL.ID, "SNOJ_ID")
            End If
            frmAdd.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    '------------------------------- EDIT FROM BTN --------------------------------------------------
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetail.Click

        Try

            ' With no active row nothing happens, so Enter or double-click on an empty grid is
            ' harmless.
            If Not grdItems.ActiveRow Is Nothing Then
                ' Only the SNOJ_ID of the row is taken. A SER_JournalItem is built from that ID
                ' and handed to the edit form, rather than using the grid values.
                Dim nSER As Integer = CType(GetValue(grdItems.ActiveRow, "SNOJ_ID"), Integer)

                Dim oSERVISNI_NALOG As New SER_JournalItem(nSER)
                Dim frmEdit As New frm_SER_JOURNAL
                frmEdit.LoadData(oSERVISNI_NALOG)
                frmEdit.ShowDialog()

                If frmEdit.ISChanged = True Then
                    bIsChanged = True
                    btnFind_Click(Nothing, Nothing)

                    ' The reload replaces the data source, so the edited row is found again by its
                    ' ID in SNOJ_ID.
                    GridRowSelect(grdItems, frmEdit.m_JOURNAL.ID, "SNOJ_ID")
                End If
                frmEdit.Dispose()

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Users without export permission get no dialog and no message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub
            Dim saveFileDialog As New SaveFileDialog
            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim sPfad As String
            If saveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                sPfad = saveFileDialog.FileName
            Else
                Exit Sub
            End If

            ' Exports the grid as it is currently shown, with its visible columns, grouping and
            ' any filter row applied.
            UltraGridExcelExporter1.Export(grdItems, sPfad)
            Cursor.Current = Cursors.Default

            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & sPfad, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Export errors are reported in an Info box with the raw exception message.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Delete needs an active row, admin or USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE rights (the same
    ''' test the constructor uses), and a Yes confirmation. The record is then built from SNOJ_ID,
    ''' deleted, and the list reloaded. Errors are shown after passing through GetErrorMessage.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            If Not grdItems.ActiveRow Is Nothing Then

                'HERE CHECK RUBS ACCESS

                If Not (G_Korisnik_Logged.IsAdmin Or G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE) Then
                    MessageBox.Show("Korisnik nema ovlasti za odabranu operaciju!" & vbCrLf & "Oobratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Any answer other than Yes, including closing the box, cancels the delete.
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If

                Dim n_Id As Integer = CInt(GetValue(grdItems.ActiveRow, "SNOJ_ID"))

                Dim oLocation As New SER_JournalItem(n_Id)

                oLocation.Delete()
                bIsChanged = True
                btnFind_Click(Nothing, Nothing)

            End If
        Catch ex As Exception
            MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub lblCLANSKA_ISKAZNICA_Click(sender As Object, e As EventArgs)

        Try
            ' Uses the ID held in the filter, not a grid value; any exception is swallowed.
            Dim nUserID As Integer = m_Filter.CLANSKA_ISKAZNICA_ID
            Call ShowMembershipCardlDetail(nUserID)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Needs a result table with rows. It builds a FIN_REPORT from the table, filter text and
    ''' title. With ShowReportPreview set, MEM_POSJETE fills the viewer's report and a preview
    ''' opens; otherwise it fills a standalone LocalReport, which BASE_PrintReport prints. Both
    ''' paths act only when MEM_POSJETE returns True.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs)
        Try
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oReport As New FIN_REPORT

            With oReport
                .DT_TIMPUT = m_dtResult
                .FILTER_ISPIS = m_FilterIspis
                .REPORT_TITLE = lblTitle.Text
            End With


            Dim frmReport As New frm_Report
            If My.Settings.ShowReportPreview Then
                If frmReport.MEM_POSJETE(frmReport.rptViewer.LocalReport, oReport) Then
                    Call frmReport.ShowDialog()
                End If
            Else
                Dim rptCustomer As New LocalReport
                If frmReport.MEM_POSJETE(rptCustomer, oReport) Then
                    Dim printClass As New BASE_PrintReport
                    Call printClass.PrintReport(rptCustomer, 1, "", "")
                End If

            End If
            frmReport.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' User picker: on OK with an ID above 0 it stores the ID and name and updates the label. Like
    ''' the other pickers it doesn't search; the choice takes effect at the next Find.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try

            Dim frmList As New frm_BASE_UserList_1(True, True, False)

            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmList.CHOSED_USER_ID > 0 Then

                    m_Filter.KorisnikID = frmList.CHOSED_USER_ID
                    m_Filter.Korisnik = frmList.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnListNalog_Click(sender As Object, e As EventArgs) Handles btnListNalog.Click
        Try
            ' The picker gets a new empty BASE_FILTER, so its list is not narrowed by this form's
            ' criteria.
            Dim frmList As New frm_SER_ServisniNalogList_Administration_AUTO(New BASE_FILTER, True, 4, False)

            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmList.CHOSED_ID > 0 Then

                    m_Filter.SERVISNI_NALOG_ID = frmList.CHOSED_ID
                    m_Filter.SERVISNI_NALOG = frmList.CHOSED_NAME
                    lblNalog.Text = frmList.CHOSED_NAME

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Pattern shared by all criterion checkboxes: the panel follows the checkbox, and checking it
    ''' after load opens the picker at once. If the picker is cancelled, the box stays checked with
    ''' ID 0, and SetFilter treats it as off.
    ''' </summary>
    Private Sub cbNalog_CheckedChanged(sender As Object, e As EventArgs) Handles cbNalog.CheckedChanged
        panNalog.Visible = cbNalog.Checked
        If cbNalog.Checked And m_FORM_LOADED Then btnListNalog_Click(Nothing, Nothing)
    End Sub

    Private Sub cbUser_CheckedChanged(sender As Object, e As EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked
        If cbUser.Checked And m_FORM_LOADED Then btnListUsers_Click(Nothing, Nothing)
    End Sub

    Private Sub cbOperacija_CheckedChanged(sender As Object, e As EventArgs) Handles cbOperacija.CheckedChanged
        panOperacija.Visible = cbOperacija.Checked
        If cbOperacija.Checked And m_FORM_LOADED Then btnListOperacija_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListOperacija_Click(sender As Object, e As EventArgs) Handles btnListOperacija.Click
        Try

            ' The operation picker also receives its own empty filter rather than m_Filter.
            Dim filter As New BASE_FILTER

            Dim frmList As frm_SER_OperacijeList
            frmList = New frm_SER_OperacijeList(filter, True, False)

            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmList.CHOSED_ID > 0 Then
                    lblOperacija.Text = frmList.CHOSED_NAME
                    m_Filter.OPERACIJA_ID = frmList.CHOSED_ID
                    m_Filter.OPER_TEH = frmList.CHOSED_NAME

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnListArtikli_Click(sender As Object, e As EventArgs) Handles btnListArtikli.Click
        Try
            ' The article picker stores only the ID and the label text; SetFilter builds the
            ' summary line from that label.
            Dim frmList As New frm_ITEM_LIST(True, 43, False, 800, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmList.CHOSED_ID > 0 Then
                    lblArtikl.Text = frmList.CHOSED_NAME
                    m_Filter.ARTIKL_ID = frmList.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbArtikal_CheckedChanged(sender As Object, e As EventArgs) Handles cbArtikal.CheckedChanged
        panArtical.Visible = cbArtikal.Checked
        If cbArtikal.Checked And m_FORM_LOADED Then btnListArtikli_Click(Nothing, Nothing)

    End Sub

    Private Sub cbTehnologija_CheckedChanged(sender As Object, e As EventArgs) Handles cbTehnologija.CheckedChanged
        panTehnologija.Visible = cbTehnologija.Checked
        If cbTehnologija.Checked And m_FORM_LOADED Then btnListTehnologija_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListTehnologija_Click(sender As Object, e As EventArgs) Handles btnListTehnologija.Click
        Try
            ' Same picker form as for articles, opened with different arguments; only the
            ' technology ID and label are stored.
            Dim frmList As New frm_ITEM_LIST(True, 10, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmList.CHOSED_ID > 0 Then
                    lblTehnologija.Text = frmList.CHOSED_NAME
                    m_Filter.TEHNOLOGIJA_ID = frmList.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnColapse_Click(sender As Object, e As EventArgs) Handles btnColapse.Click
        Try
            ' The True argument makes the collapse reach nested group rows too; ExpandAll below
            ' mirrors it.
            grdItems.Rows.CollapseAll(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        Try
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Toggles the grid's filter row, which defaults to "contains" matching. Switching it off also
    ''' clears the column filters in every band, so all loaded rows show again. Exceptions here are
    ''' swallowed.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL

                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.[True]
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.[False]
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = UltraWinGrid.FilterUIType.FilterRow
                Dim band As UltraWinGrid.UltraGridBand
                For Each band In grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next band
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbSO_CheckedChanged(sender As Object, e As EventArgs) Handles cbSO.CheckedChanged
        panSO.Visible = cbSO.Checked
        If cbSO.Checked And m_FORM_LOADED Then btnSO_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sales-order picker with a filter that sets no user, IS_PLACANJE True and PLACANJE_INDEX 1.
    ''' Unlike the other pickers it accepts the choice when the picker's grid has an active row, not
    ''' when CHOSED_ID is above 0; an SO_ID of 0 is then dropped by SetFilter.
    ''' </summary>
    Private Sub btnSO_Click(sender As Object, e As EventArgs) Handles btnSO.Click
        Try
            Dim filter As New BASE_FILTER
            filter.KorisnikID = 0
            filter.Korisnik = ""
            filter.IS_PLACANJE = True
            filter.PLACANJE_INDEX = 1

            Dim frmSO As New frm_FIN_SellerOrderList_Administration(filter, True)
            If frmSO.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmSO.grdItems.ActiveRow Is Nothing Then
                    m_Filter.SO_ID = frmSO.CHOSED_ID
                    m_Filter.SO_LABEL = frmSO.CHOSED_NAME
                    lblSO.Text = frmSO.CHOSED_NAME

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

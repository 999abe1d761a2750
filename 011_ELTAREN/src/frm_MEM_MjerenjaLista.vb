' Lists members' measurement records, filtered by contact search text, member card, membership
' type, measurement type and date range, and lets the user add, open, delete, export or print
' them. The constructor takes a BASE_FILTER, fills the criterion controls from it and shows either
' the select panel or the normal button panel. The Load event styles the controls and runs the
' first search. Each search first copies the controls into m_Filter through SetFilter, which also
' builds the readable filter text, then fetches rows through frm_BASE_DB_Get into m_dtResult,
' which becomes the grid's data source. In select mode, double click, Enter or OK store the chosen
' MM_ID in CHOSED_ID and close the form with DialogResult.OK.
Imports DRATATO
Imports DRATATO.BASE_FILTER
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Public Class frm_MEM_MjerenjaLista

    ''' <summary>
    ''' Rebuilt from empty on every SetFilter call, one line per active criterion. It is shown in
    ''' lblResult after a successful search and passed to the printed report.
    ''' </summary>
    Private m_FilterIspis As String ' varijabla za ispis selektiranog filtera
    ''' <summary>
    ''' Holds the last successful search result and is bound to grdItems. The print handler reads it
    ''' directly, so it also decides what gets printed.
    ''' </summary>
    Private m_dtResult As DataTable 'tabela sa rezultatima
    ''' <summary>
    ''' Search criteria received in the constructor. The picker handlers write IDs and names into
    ''' it, and SetFilter clears any criterion whose checkbox is off or whose ID is not positive.
    ''' </summary>
    Private m_Filter As BASE_FILTER 'filter sa rezultatima
    ''' <summary>
    ''' Set from the constructor's bSelectMode flag. It decides whether double click and Enter on a
    ''' row return the row (btnOK_Click) or open its details (btnDetail_Click).
    ''' </summary>
    Private bIsSelectActive As Boolean = False
    Public CHOSED_ID As Integer 'selektovani ID
    ''' <summary>
    ''' The grid's selected rows when OK was pressed, for callers that accept more than one row;
    ''' CHOSED_ID holds only the active row's MM_ID.
    ''' </summary>
    Public CHOSED_ROWS As SelectedRowsCollection
    ''' <summary>
    ''' Stays False through the constructor and the first search in Load. The checkbox handlers
    ''' check it so that ticking a box while the filter is loaded does not open a picker list.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Public ISChanged As Boolean = False 'Bool, ako se desila bilo kakva promjena na formi

    ''' <summary>
    ''' Runs after the constructor, so the controls already hold the filter values. It applies
    ''' colours and control styles, then searches once before marking the form as loaded.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '''''''''''''''''''''''''''
        ' DEFINISANJE IZGLEDA FORME
        '''''''''''''''''''''''''''
        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        '''''''''''''''''''''''''
        ' DEFINISANJE IZGLEDA KONTROLA
        '''''''''''''''''''''''''
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TEXTBOX(txtSearch, True, True, False)
        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblCLANSKA_ISKAZNICA, False)
        SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        SET_GUI_LABEL_VALUE(lblMjerenjeTip, False)
        ' Overwrites the localized label that LoadStaticStrings set in the constructor, so this
        ' search label matches the contact column caption, which comes from the same setting.
        statSearchZaduzenja.Text = My.Settings.CLAN_MEM_CONTACT
        ' The first search runs while m_FORM_LOADED is still False. SetFilter sees the checkbox
        ' states that LoadFilter set, and no picker dialogs can open.
        btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Replaces designer captions with the localized strings held in module variables. The
    ''' constructor calls it after LoadFilter.
    ''' </summary>
    Sub LoadStaticStrings()
        ' UMETANJE STATIČKOG TEKSTA
        Try
            statSearchZaduzenja.Text = var_MEM_ZaduzenjaLista_Search
            cbClanskaIskaznica.Text = var_MEM_MemberCard
            cbVrstaClanarine.Text = var_MEM_MembershipType
            lblTitle1.Text = var_TIT_PostavkePretrage
            lblTitle2.Text = var_TIT_Rezultat
            btnADD.Text = var_BASE_BTN_ADD
            btnClose.Text = var_BASE_BTN_CLOSE
            btnDelete.Text = var_BASE_BTN_DELETE
            btnDetail.Text = var_BASE_BTN_DETAIL
            btnExcel.Text = var_button_EXCEL
            btnFind.Text = var_BASE_BTN_FIND
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Called from the constructor before LoadFilter. It sets both date pickers to today as
    ''' defaults, which LoadFilter replaces when the filter has a date range.
    ''' </summary>
    Public Sub SetControls()
        ' POMOĆNE KONTROLE
        Try
            ' Hides or shows the date panel to match the checkbox before any filter is applied.
            cbDate_CheckedChanged(Nothing, Nothing)
            dtEnd.Value = Now
            dtStart.Value = Now
            ' Membership titles and types are kept in globals, so the database action runs only
            ' while one of them is still Nothing. A failure shows an error but the form still
            ' opens.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                'učitaj vrste i tipove članarina
                Dim db_Comand As New frm_BASE_DB_Get
                db_Comand.SetAction(413, Nothing)
                db_Comand.ShowDialog()
                If db_Comand.isOK = False Then
                    MessageBox.Show(db_Comand.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                db_Comand.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shortcut keys are checked in this order: Esc closes, F5/Insert adds, any Ctrl combination
    ''' goes to ShowPrecaci. If the focused control accepts text, the key is left to it. Otherwise
    ''' arrow keys move into the grid, and a search key typed elsewhere is sent to the search box.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' NA KEY DOWN
        Try
            ' ESC
            If e.KeyCode = Keys.Escape Then
                Me.Close()
                Exit Sub
            End If
            ' F5 / INSERT
            If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnADD_Click(Nothing, Nothing)
                Exit Sub
            End If
            ' CTRL
            If e.Control Then
                ShowPrecaci(e)
                Exit Sub
            End If
            ' Once focus is in a text-accepting control, the arrow and typing redirection below is
            ' skipped, so editing in that control is not taken over.
            If ControlAceptText(Me.ActiveControl) Then
                Exit Sub
            End If
            'STRELICA DOLJE
            If e.KeyCode = Keys.Down Then
                ' Focuses the grid and steps one cell down only when focus comes from elsewhere;
                ' once the grid has focus it handles the arrow itself.
                If Not grdItems.Focused Then
                    grdItems.Focus()
                    grdItems.PerformAction(UltraGridAction.BelowCell)
                Else
                End If
                Exit Sub
            End If
            'STRELICA GORE
            If e.KeyCode = Keys.Up Then
                If Not grdItems.Focused Then
                    grdItems.Focus()
                    grdItems.PerformAction(UltraGridAction.AboveCell)
                Else
                End If
                Exit Sub
            End If
            'NUMERIČKI PRITISAK
            If SearchKeyText(e) <> "" Then
                ' The typed key becomes the whole search text, and the caret goes to the end so
                ' typing continues after it. For example, pressing "5" with the grid focused
                ' leaves txtSearch holding "5" with the caret after it.
                If Not txtSearch.Focused Then
                    txtSearch.Focus()
                    txtSearch.Text = SearchKeyText(e)
                    txtSearch.Select(txtSearch.Text.Length, 0)
                    Exit Sub
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim p As Point = System.Windows.Forms.Cursor.Position
            p = grdItems.PointToClient(p)
            Dim elem As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)
            If Not elem Is Nothing Then
                While Not elem Is Nothing
                    If elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    ElseIf elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf elem.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    elem = elem.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Down moves focus to the results, and Enter runs the search with the current text and
    ''' checkboxes.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Copies the incoming filter into the controls: a positive card or membership type ID ticks
    ''' its checkbox and shows its panel and name, and a DateFrom other than the default date ticks
    ''' the date box and loads both dates. Measurement type is not restored here.
    ''' </summary>
    Public Sub LoadFilter()
        ' UČITAVANJE NADREĐENOG FILTERA
        Try
            ' Setting Checked here raises cbClanskaIskaznica_CheckedChanged, but m_FORM_LOADED is
            ' still False, so the card picker does not open.
            If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                cbClanskaIskaznica.Checked = True
                panCLANSKA_ISKAZNICA.Visible = True
                lblCLANSKA_ISKAZNICA.Text = m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION
            Else
                cbClanskaIskaznica.Checked = False
                panCLANSKA_ISKAZNICA.Visible = False
            End If

            If m_Filter.CLANARINA_TIP_ID > 0 Then
                cbVrstaClanarine.Checked = True
                panVrstaClanarine.Visible = True
                lblClanarinaTip.Text = m_Filter.CLANARINA_TIP
            Else
                cbVrstaClanarine.Checked = False
                panVrstaClanarine.Visible = False
            End If

            If m_Filter.DateFrom <> Nothing Then
                cbDateZaduzenja.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDateZaduzenja.Checked = False
                panDate.Visible = False
            End If
            ' Trim assumes FindString is not Nothing; an exception here is caught and shown like
            ' any other.
            txtSearch.Text = m_Filter.FindString.Trim
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the controls into m_Filter before each search. Each criterion is kept only if its
    ''' checkbox is ticked and, for the picker criteria, a positive ID was chosen; otherwise its ID
    ''' and name are reset to 0 and "". For example, ticking the card box and then cancelling the
    ''' card picker leaves ID 0, so the card criterion is dropped here and its label cleared.
    ''' </summary>
    Public Sub SetFilter()
        ' AŽURIRANJE FILTERA
        Try
            ' Cleared first so the text lists only this call's criteria, not those of an earlier
            ' search.
            m_FilterIspis = ""
            If txtSearch.Text.Trim <> "" Then
                m_Filter.FindString = txtSearch.Text.Trim
                SetIspisFilter(My.Settings.CLAN_MEM_CONTACT & "  '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            ' The membership type line uses the localized caption, while the measurement type line
            ' below uses the checkbox's own text as its caption.
            If cbVrstaClanarine.Checked = True And m_Filter.CLANARINA_TIP_ID > 0 Then
                SetIspisFilter(var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If

            If cbVrstaMjerenja.Checked = True And m_Filter.VRSTA_ID > 0 Then
                SetIspisFilter(cbVrstaMjerenja.Text & ":  " & m_Filter.VRSTA)
            Else
                m_Filter.VRSTA_ID = 0
                m_Filter.VRSTA = ""
                lblMjerenjeTip.Text = ""
            End If

            If cbClanskaIskaznica.Checked = True And m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                SetIspisFilter(var_MEM_MemberCardNumber & ":  " & m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION)
            Else
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
                lblCLANSKA_ISKAZNICA.Text = ""
            End If

            ' Start and end go through DateToMinHour and DateToMaxHour before being stored. The
            ' readable text uses the plain picker dates, e.g. "Datum od <start> do <end>".
            If cbDateZaduzenja.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Datum od " & DateToString(dtStart.Value, False) & " do " & DateToString(dtEnd.Value, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one criterion line, adding a line break first only when text already exists. For
    ''' example, a search text followed by a date range gives "&lt;label&gt;  'Ana'" then, on a new
    ''' line, "Datum od … do …".
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        'POSTAVI ISPIS FILTERA
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbNewLine
            End If
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The order matters: SetControls sets default dates and loads global membership data,
    ''' LoadFilter then applies the caller's criteria over those defaults, and LoadStaticStrings
    ''' sets the captions. Select mode then swaps the OK/Cancel panel in place of the normal
    ''' buttons.
    ''' </summary>
    Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        SetControls()
        LoadFilter()
        LoadStaticStrings()
        bIsSelectActive = bSelectMode

        If bSelectMode Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

    End Sub

    Private Sub grdAccount_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        'FORMATIRANJE TABELE ZA PRIKAZ REZULTATA
        Try
            Me.grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            Me.grdItems.DisplayLayout.Bands(0).HeaderVisible = False
            Me.grdItems.DisplayLayout.Bands(0).ColHeadersVisible = True
            Me.grdItems.DisplayLayout.Override.CellAppearance.BorderColor = System.Drawing.Color.Black
            Me.grdItems.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Black
            Me.grdItems.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.SystemColors.Control
            Me.grdItems.DisplayLayout.CaptionAppearance.ForeColor = System.Drawing.SystemColors.Desktop
            Me.grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
            Me.grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = System.Drawing.Color.White
            Me.grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = CType(10, Single)
            Me.grdItems.DisplayLayout.Override.RowAppearance.ForeColor = System.Drawing.Color.Black
            Me.grdItems.DisplayLayout.Override.RowAppearance.BackColor = System.Drawing.Color.LemonChiffon
            Me.grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = System.Drawing.Color.Gold
            Me.grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = System.Drawing.Color.Black
            Me.grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = System.Drawing.Color.Black
            Me.grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = System.Drawing.Color.Gold
            Dim c As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim ColEnum As Infragistics.Win.UltraWinGrid.ColumnEnumerator = Me.grdItems.DisplayLayout.Bands(0).Columns.GetEnumerator()
            While ColEnum.MoveNext
                c = ColEnum.Current
                c.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                c.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                c.Hidden = True
            End While
            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            'PRIKAŽI KOLONE KOJE ZELIM PRIKAZATI NA GRIDU
            Me.grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Header.VisiblePosition = 0

            Me.grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Header.Caption = "Naziv firme"
            Me.grdItems.DisplayLayout.Bands(0).Columns("EMAIL").Header.Caption = "e-Mail"
            Me.grdItems.DisplayLayout.Bands(0).Columns("PHONE").Header.Caption = "Telefon"
            Me.grdItems.DisplayLayout.Bands(0).Columns("COMPANY_MB").Header.Caption = "Matični broj"
            Me.grdItems.DisplayLayout.Bands(0).Columns("WEB").Header.Caption = "WEB"
            Me.grdItems.DisplayLayout.Bands(0).Columns("FAX").Header.Caption = "FAX"
            Me.grdItems.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Header.Caption = "Ulica"
            Me.grdItems.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Header.Caption = "Grad"

            Me.grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Hidden = False
            Me.grdItems.DisplayLayout.Bands(0).Columns("EMAIL").Hidden = False
            Me.grdItems.DisplayLayout.Bands(0).Columns("PHONE").Hidden = False
            Me.grdItems.DisplayLayout.Bands(0).Columns("WEB").Hidden = False
            Me.grdItems.DisplayLayout.Bands(0).Columns("FAX").Hidden = False
            Me.grdItems.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Hidden = False
            Me.grdItems.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Hidden = False
            Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            Me.grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360
            Me.grdItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The MM_ID column is set up with a cell button, and clicking that button opens the
    ''' measurement's details.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdItems.ClickCellButton
        'KLIK NA GRID DUGME>>> PRIKAŽI DETALJE
        Try
            If e.Cell.Column.Key = "MM_ID" Then
                btnDetail_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the UI element under the cursor and walks up its parent chain. Only when a cell
    ''' element is found does it act, returning the row in select mode or opening details otherwise.
    ''' Double clicks on headers or empty grid space reach the top of the chain without a cell and
    ''' do nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        ' DUPLI KLIK NA STAVKU
        ' ODABIR ILI DETALJI MJERENJA
        Try
            Dim p As Point = System.Windows.Forms.Cursor.Position
            p = grdItems.PointToClient(p)
            Dim elem As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)
            If Not elem Is Nothing Then
                While Not elem Is Nothing
                    If elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive = True Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Sub
                    ElseIf elem.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf elem.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    elem = elem.Parent
                End While
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter on a row does the same as double clicking a cell, so the keyboard can pick or open a
    ''' row.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        'NA KEY DOWN
        '>> ODABIR ILI DETALJI MJERENJA
        If e.KeyCode = Keys.Enter Then
            If bIsSelectActive = True Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time a data source is bound. GridSettingsColumns sets each column's caption,
    ''' width, display position, alignment and format. MM_ID comes first and the amount column is
    ''' placed at position 8.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        'FORMATIRANJE TABELE ZA PRIKAZ REZULTATA
        Try
            'FORMATIRANJE KOLONA I REDOVA 
            GridSettingsColors(grdItems, True)
            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            Me.grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            'PRIKAŽI KOLONE KOJE ZELIM PRIKAZATI NA GRIDU
            GridSettingsColumns(grdItems, "MM_ID", "ID", 60, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            ' The contact column caption comes from the same setting as the search label, so both
            ' show the same name.
            GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", var_MEM_MemberCardNumber, 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "ContactName", My.Settings.CLAN_MEM_CONTACT, 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "MM_DATE", "Datum" & vbNewLine & "MJERENJA", 100, 3, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "MMT_NAME", "Vrsta mjerenja", 200, 4, Infragistics.Win.HAlign.Left, Nothing)
            ' The eighth argument for the amount column follows the MEM_HAVE_ZADUZENJA setting,
            ' while the ID and card columns pass True there, so the amount column's handling
            ' changes with that setting.
            GridSettingsColumns(grdItems, "MM_IZNOS", "Iznos", 100, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The only search path: SetFilter refreshes m_Filter and the readable text, then database
    ''' action 435 runs modally with that filter.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' TRAŽI STAVKE
        Try
            SetFilter()
            Dim db_Get As New frm_BASE_DB_Get
            db_Get.SetAction(435, m_Filter)
            db_Get.ShowDialog()
            ' On failure the error is shown and m_dtResult, the grid and the result label keep the
            ' previous search.
            If db_Get.isOK Then
                m_dtResult = db_Get.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                ' The row count is read after binding, so the caption reflects the new result set.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString
            Else
                MessageBox.Show(db_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            db_Get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only toggles the panel. Whether dates apply is decided in SetFilter from the checkbox
    ''' itself.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDateZaduzenja.CheckedChanged
        panDate.Visible = cbDateZaduzenja.Checked
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' IZLAZ IZ EKRANA
        Me.Close()
        Exit Sub
    End Sub



    ''' <summary>
    ''' Opens the measurement editor in mode 3, prefilled with the current card filter. The
    ''' measurement type comes from the type filter when one is set; otherwise the type list asks
    ''' for one first. After a save the list is searched again and the new record's MM_ID row is
    ''' selected.
    ''' </summary>
    Private Sub btnADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD.Click
        'NOVO MJERENJE
        Try
            Dim oDlg As frm_MEM_Mjerenje
            oDlg = New frm_MEM_Mjerenje
            oDlg.SetMode(3)
            ' The member card is loaded from the filter ID so a new measurement starts on the card
            ' being viewed.
            If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                Dim oMem As New MEM_MembershipCard(m_Filter.CLANSKA_ISKAZNICA_ID)
                oDlg.LoadClanskaIskaznica(oMem)
            End If
            If m_Filter.VRSTA_ID > 0 Then
                oDlg.m_Mjerenje.MMT_ID = m_Filter.VRSTA_ID
                oDlg.lblVrstaMjerenja.Text = m_Filter.VRSTA
                oDlg.m_Mjerenje.MEASUERMENT_TYPE = m_Filter.VRSTA
                oDlg.ShowDialog()
                If oDlg.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oDlg.m_Mjerenje.ID, "MM_ID")
                End If
                oDlg.Dispose()
            Else
                ' Type picker with the same arguments as btnListaMjerenjaTip_Click. Cancelling it
                ' goes to the Else branch and leaves without opening the editor.
                Dim frm As New frm_ITEM_LIST(True, 63, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' An OK with no active row in the picker opens nothing.
                    If Not frm.grdItems.ActiveRow Is Nothing Then
                        oDlg.m_Mjerenje.MMT_ID = frm.CHOSED_ID
                        oDlg.lblVrstaMjerenja.Text = frm.CHOSED_NAME
                        oDlg.m_Mjerenje.MEASUERMENT_TYPE = frm.CHOSED_NAME
                        oDlg.ShowDialog()
                        If oDlg.IsChanged Then
                            btnFind_Click(Nothing, Nothing)
                            GridRowSelect(grdItems, oDlg.m_Mjerenje.ID, "MM_ID")
                        End If
                        frm.Dispose()
                        oDlg.Dispose()
                    End If
                Else
                    frm.Dispose()
                    oDlg.Dispose()
                    Exit Sub
                End If
                frm.Dispose()
                oDlg.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the active row's measurement through ShowMjerenjaDetail. A True result means something
    ''' changed, so the list is searched again and the same MM_ID is reselected to keep the user's
    ''' place.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        'DETALJI MJERENJA
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim Selected_ID As Integer = CInt(GetValue(grdItems.ActiveRow, "MM_ID"))
                If ShowMjerenjaDetail(Selected_ID) = True Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, Selected_ID, "MM_ID")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnIspis_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dbGet As New frm_BASE_DB_Get
            dbGet.SetAction(425, m_Filter)
            dbGet.ShowDialog()
            If dbGet.isOK = True Then
                Dim dtReport As DataTable = dbGet.ResObj
                Dim ofrm As New frm_Report
                If My.Settings.ShowReportPreview Then
                    If ofrm.FIN_ISPIS_Uplatnice(ofrm.rptViewer.LocalReport, dtReport, False) Then
                        ofrm.ShowDialog()
                    End If
                Else
                    Dim oReport As New Microsoft.Reporting.WinForms.LocalReport
                    If ofrm.FIN_ISPIS_Uplatnice(oReport, dtReport, False) Then
                        Dim oBasePrint As New BASE_PrintReport
                        oBasePrint.PrintReport(oReport, 1, "", "")
                    End If
                End If

            Else
                MessageBox.Show(dbGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dbGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stops without a message when the logged-in user lacks export permission, and also when the
    ''' save dialog is cancelled. The grid is exported to an .xls file chosen by the user.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click

        Try
            If G_Korisnik_Logged.CanExportToExcell() = False Then
                Exit Sub
            End If
            Dim SaveMyFileDialog As New SaveFileDialog
            Dim FileWStr As String
            With SaveMyFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If SaveMyFileDialog.ShowDialog() = DialogResult.OK Then
                FileWStr = SaveMyFileDialog.FileName
            Else
                Exit Sub
            End If
            ' The grid control is exported rather than m_dtResult, so the file follows the grid's
            ' columns and layout.
            UltraGridExcelExporter1.Export(grdItems, FileWStr)
            Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & FileWStr, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the measurement with the active row's MM_ID through
    ''' MEM_Measurement.Delete, then searches again. Errors go through GetErrorMessage and are shown
    ''' as an information box.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim ret As DialogResult = MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ret <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                Dim Selected_ID As Integer = CInt(GetValue(grdItems.ActiveRow, "MM_ID"))
                Dim oMem As New MEM_Measurement(Selected_ID)
                oMem.Delete()
                btnFind_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses when the membership module licence is not registered. An OK with a positive ID
    ''' stores that card's ID and name in the filter. Cancelling clears the card criterion, but the
    ''' checkbox stays ticked, so SetFilter then drops the criterion because the ID is 0.
    ''' </summary>
    Private Sub btnList_CLANSKA_ISKAZNICA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click
        'LISTA CLAN ISKAZNICA
        Try
            If G_LicenceStruct.IS_Clanarine_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    lblCLANSKA_ISKAZNICA.Text = frm.CHOSED_NAME
                    m_Filter.CLANSKA_ISKAZNICA_ID = frm.CHOSED_ID
                    m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = frm.CHOSED_NAME
                End If
            Else
                lblCLANSKA_ISKAZNICA.Text = ""
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the card panel and, once the form is loaded, opens the card list when ticked. The
    ''' print button is enabled only while the card box is ticked, because the printed report is
    ''' built around one member's card.
    ''' </summary>
    Private Sub cbClanskaIskaznica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbClanskaIskaznica.CheckedChanged
        'ČLANSKA ISKAZNICA
        panCLANSKA_ISKAZNICA.Visible = cbClanskaIskaznica.Checked
        If cbClanskaIskaznica.Checked = True And m_FORM_LOADED = True Then 'AKO SE FORMA JOŠ UČITAVA NEĆE OTVARATI LISTU 
            btnList_CLANSKA_ISKAZNICA_Click(Nothing, Nothing)
        End If
        If cbClanskaIskaznica.Checked = True Then
            btnIspis.Enabled = True
        Else
            btnIspis.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without an active row. Otherwise it stores the chosen MM_ID and the selected
    ''' rows; setting DialogResult closes the modal form and returns OK to the caller.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' AZURIRANJE VARIJABLE CHOSED_ID = ID ODABRANE STAVKE
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "MM_ID"))
                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Setting DialogResult closes the modal form with Cancel, and CHOSED_ID keeps whatever value
    ''' it already had.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' OTKAZI
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnAutoZaduzenja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' AUTOMATIKO KREIRANJE ZADUŽENJA
        Try
            Dim ofrm As New frm_MEM_ZaduzenjaAutomatic
            ofrm.ShowDialog()
            ofrm.Dispose()
            btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Stores the chosen membership type's name and ID in the filter only on OK with an active row
    ''' in the list. Cancelling keeps the previous choice.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaClanarinaTip.Click
        'LISTA VRSTA CLANARINA
        Try
            Dim icmTip As New frm_MEM_ClanarinaTipLista(True)
            If icmTip.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not icmTip.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.CLANARINA_TIP = icmTip.CHOSED_NAME
                    lblClanarinaTip.Text = icmTip.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = icmTip.CHOSED_ID
                End If
            End If
            icmTip.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the membership type panel, and once the form is loaded opens the type list when the
    ''' box is ticked. Unticking does not clear the filter; SetFilter does that at the next search.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVrstaClanarine.CheckedChanged
        'VRSTA CLANARINA
        panVrstaClanarine.Visible = cbVrstaClanarine.Checked
        If cbVrstaClanarine.Checked = True And m_FORM_LOADED = True Then 'AKO SE FORMA JOŠ UČITAVA NEĆE OTVARATI LISTU 
            btnListaClanarinaTip_Click_1(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Measurement type picker. Only OK with an active row changes m_Filter.VRSTA and VRSTA_ID, so
    ''' cancelling keeps the previous type.
    ''' </summary>
    Private Sub btnListaMjerenjaTip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListaMjerenjaTip.Click
        ' MJERENJA TIP
        Dim frm As New frm_ITEM_LIST(True, 63, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not frm.grdItems.ActiveRow Is Nothing Then
                m_Filter.VRSTA = frm.CHOSED_NAME
                lblMjerenjeTip.Text = frm.CHOSED_NAME
                m_Filter.VRSTA_ID = frm.CHOSED_ID
            End If
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as the other criteria: panel visibility follows the box, and the picker opens
    ''' only after load and only when the box is ticked.
    ''' </summary>
    Private Sub cbVrstaMjerenja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVrstaMjerenja.CheckedChanged
        panVrstaMjerenja.Visible = cbVrstaMjerenja.Checked
        If cbVrstaMjerenja.Checked = True And m_FORM_LOADED = True Then 'AKO SE FORMA JOŠ UČITAVA NEĆE OTVARATI LISTU 
            btnListaMjerenjaTip_Click(Nothing, Nothing)
        End If
    End Sub



    Private Sub grdItems_InitializeLogicalPrintPage(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableLogicalPrintPageEventArgs) Handles grdItems.InitializeLogicalPrintPage

    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click

    End Sub

    ''' <summary>
    ''' Builds the member measurement report from the current results. If a card filter is set, the
    ''' card's data is attached. The filter text and form title are passed along, together with a
    ''' line chart image of MM_IZNOS over MM_DATE for one measurement type.
    ''' </summary>
    Private Sub btnIspis_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspis.Click
        'ISPIS MJERENJA
        Try
            ' m_dtResult is the last successful search, so the report prints what the grid was
            ' bound to, not a new query.
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim obj As New FIN_REPORT
            obj.DT_TIMPUT = m_dtResult
            If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                Dim oMemCard As New MEM_MembershipCard(m_Filter.CLANSKA_ISKAZNICA_ID)
                obj.DT_TIMPUT_2 = oMemCard.dtDATA
            End If
            obj.FILTER_ISPIS = m_FilterIspis
            obj.REPORT_TITLE = lblTitle.Text


            Dim dv As New DataView(m_dtResult)
            ' Only rows of the default measurement type from local settings feed the chart. For
            ' example, a default type ID of 7 gives the row filter "MM_MMT_ID=7".
            dv.RowFilter = "MM_MMT_ID=" & G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID.ToString
            Dim _UltraChart As New Infragistics.Win.UltraWinChart.UltraChart
            Dim oClass As New cls_CHART(_UltraChart)

            obj.DV_IMPUT = dv
            ' The chart is drawn off screen on a new UltraChart at 900 by 250 pixels and passed to
            ' the report as an image.
            obj.IMAGE_1 = oClass.GetReport_LINE(900, 250, dv, "MM_DATE", "MM_IZNOS")

            Dim ofrm As New frm_Report
            ' With preview enabled the report is shown in the report form's viewer; otherwise it
            ' is rendered into a separate LocalReport and sent straight to BASE_PrintReport with 1
            ' as the count argument.
            If My.Settings.ShowReportPreview Then
                If ofrm.MEM_IZV_MJERENJA_CLAN(ofrm.rptViewer.LocalReport, obj) Then
                    ofrm.ShowDialog()
                End If
            Else
                Dim oReport As New Microsoft.Reporting.WinForms.LocalReport
                If ofrm.MEM_IZV_MJERENJA_CLAN(oReport, obj) Then
                    Dim oBasePrint As New BASE_PrintReport
                    oBasePrint.PrintReport(oReport, 1, "", "")
                End If
            End If
            ofrm.Dispose()
            _UltraChart.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

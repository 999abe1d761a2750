' Shows a searchable list of records keyed by ZAD_ID, with their amounts, and lets the user open,
' add, delete, print, export or e-mail them, or pick one when the form is opened in select mode.
' The constructor takes a BASE_FILTER, and SetControls and LoadFilter copy its values into the
' checkboxes and panels. Load then calls btnFind_Click. btnFind_Click runs SetFilter to read the
' controls back into m_Filter, fetches rows through a modal frm_BASE_DB_Get, and binds them to
' grdItems. The picker dialogs write their choices straight into m_Filter, and SetFilter later
' keeps or clears them. m_FORM_LOADED keeps those pickers from opening while the constructor ticks
' checkboxes.
Imports DRATATO
Public Class frm_MEM_ZaduzenjaLista
    ''' <summary>
    ''' Readable summary of the active criteria, one criterion per line. SetFilter rebuilds it
    ''' through SetIspisFilter, and it is copied to lblResult only when a search succeeds.
    ''' </summary>
    Dim m_FilterIspis As String
    ''' <summary>
    ''' Holds the DataTable from the last successful search and is also the grid's data source.
    ''' btnSendMail_Click walks these rows directly, so the grid's sorting or grouping does not
    ''' affect it.
    ''' </summary>
    Dim m_dtResult As DataTable
    ''' <summary>
    ''' Criteria used for every fetch and print. The pickers fill the ID and name fields, and
    ''' SetFilter clears any criterion whose checkbox is unticked.
    ''' </summary>
    Dim m_Filter As BASE_FILTER
    ''' <summary>
    ''' Fixed by the constructor. True makes Enter and double-click on a row call btnOK_Click. False
    ''' makes them open the detail view.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False
    ''' <summary>
    ''' ZAD_ID of the active row, set by btnOK_Click just before the dialog returns OK. It stays 0
    ''' if no row was chosen.
    ''' </summary>
    Public CHOSED_ID As Integer

    ''' <summary>
    ''' Set to True only by btnADD_Click after its editor reports a change. Detail edits, deletes
    ''' and automatic runs leave it alone.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

#Region "Base Items"
    ''' <summary>
    ''' Stays False while the constructor's LoadFilter ticks checkboxes, so their CheckedChanged
    ''' handlers only show panels and do not open picker dialogs. Load sets it to True after the
    ''' first search.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False
#End Region

    ''' <summary>
    ''' Runs after the constructor has already applied the filter and captions. It styles the panels
    ''' and labels, then performs the first search.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)

        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_TEXTBOX(txtSearch, True, True, False)
        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblCLANSKA_ISKAZNICA, False)
        SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        SET_GUI_LABEL_VALUE(lblCompany, False)

        ' Load runs after LoadStaticStrings, so this settings value replaces the caption the
        ' constructor gave this control.
        statSearchZaduzenja.Text = My.Settings.CLAN_MEM_CONTACT


        ' The first search runs before m_FORM_LOADED becomes True, so the checkbox state left by
        ' LoadFilter is read without any picker opening.
        btnFind_Click(Nothing, Nothing)

        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Fills captions from the global text variables. If an assignment fails, the message box title
    ''' uses the localized error text from SetControlStatic.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Me.Text = var_MEM_ZaduzenjaLista_Title

            lblTitle.Text = var_MEM_ZaduzenjaLista_Title
            statSearchZaduzenja.Text = var_MEM_ZaduzenjaLista_Search

            cbDateZaduzenja.Text = var_MEM_DatumZaduzenja
            cbClanskaIskaznica.Text = var_MEM_MemberCard
            cbOtvoreneZatvorene.Text = var_FILT_Otvoren_Zatvoren
            cbVrsta.Text = var_MEM_MembershipType
            cbCompany.Text = var_MEM_UmbrellaOrganisation

            lblTitle1.Text = var_TIT_PostavkePretrage
            lblTitle2.Text = var_TIT_Rezultat

            btnADD.Text = var_BASE_BTN_ADD
            btnClose.Text = var_BASE_BTN_CLOSE
            btnDelete.Text = var_BASE_BTN_DELETE
            btnDetail.Text = var_BASE_BTN_DETAIL
            btnIspis.Text = var_button_PRINT_HUB_3A
            btnExcel.Text = var_button_EXCEL
            btnFind.Text = var_BASE_BTN_FIND

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#Region "Base Items"
    ''' <summary>
    ''' Called from the constructor before LoadFilter, so the defaults set here are the ones
    ''' LoadFilter may overwrite.
    ''' </summary>
    Public Sub SetControls()
        Try
            ' Syncs the date panel with the checkbox before any filter is loaded.
            cbDate_CheckedChanged(Nothing, Nothing)

            ' Both pickers default to today. LoadFilter replaces them only when the filter carries
            ' a start date.
            dtEnd.Value = Now
            dtStart.Value = Now

            '*****************************************************
            '****DOHVAT TIPOVA, VIDI FORM FORM_BASE_DB_Get  ******
            '*****************************************************
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                ' Loads the global title and type tables only when either one is still Nothing. A
                ' failure is reported, but the form still opens.
                Dim m_DataGet As New frm_BASE_DB_Get
                m_DataGet.SetAction(DB_Action.BASE_LoadClanarineTip, Nothing)
                m_DataGet.ShowDialog()

                If m_DataGet.isOK = False Then
                    MessageBox.Show(m_DataGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                m_DataGet.Dispose()
            End If

        Catch ex As System.Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form. F5 or Insert starts an add. Ctrl combinations go to ShowPrecaci.
    ''' Other keys are redirected to the grid or the search box unless a text-accepting control has
    ''' focus.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnADD_Click(Nothing, Nothing)
            ElseIf e.Control = True Then
                ShowPrecaci(e)
            Else
                '***************************************
                'NE DIRAJ '13','40','38'
                '***************************************

                'do not override on texts
                If ControlAceptText(Me.ActiveControl) Then Exit Sub

                ' Moves focus into the grid and one row down, but only when the grid does not
                ' already have focus. Once the grid has focus, it handles the arrow keys itself.
                If e.KeyCode = Keys.Down Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowRow)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveRow)
                    End If
                ElseIf SearchKeyText(e) <> "" Then
                    If txtSearch.Focused = False Then
                        txtSearch.Focus()
                        txtSearch.Text = SearchKeyText(e)
                        txtSearch.Select(txtSearch.Text.Length, 0)
                    End If
                End If
            End If

        Catch ex As System.Exception
            ' Any failure while routing a key is ignored silently.
            Exit Sub
        End Try
    End Sub
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim p As System.Drawing.Point = Cursor.Position
            p = grdItems.PointToClient(p)

            Dim o As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)
            If Not o Is Nothing Then
                Do While Not o Is Nothing
                    If o.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    ElseIf o.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf o.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    o = o.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In the search box, Down hands focus to the grid and Enter runs the search with the current
    ''' control state.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Copies m_Filter into the controls. The inverse is SetFilter. Each criterion counts as active
    ''' when its ID is above 0, when DateFrom is not DateTime.MinValue, or when IS_OZ is True.
    ''' Ticking a checkbox here also fires its CheckedChanged handler, which only sets panel
    ''' visibility because m_FORM_LOADED is still False.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            '*********************************************************
            'LOOK CONTROLS
            If m_Filter.IS_OZ = True Then
                cbOtvoreneZatvorene.Checked = True
                cmbOtvoreneZatvorene.Visible = True
                ' Restores the combo position that SetFilter saved in OZ_INDEX.
                cmbOtvoreneZatvorene.SelectedIndex = m_Filter.OZ_INDEX
            Else
                cbOtvoreneZatvorene.Checked = False
                cmbOtvoreneZatvorene.Visible = False
            End If

            If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                cbClanskaIskaznica.Checked = True
                panCLANSKA_ISKAZNICA.Visible = True
                lblCLANSKA_ISKAZNICA.Text = m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION
            Else
                cbClanskaIskaznica.Checked = False
                panCLANSKA_ISKAZNICA.Visible = False
            End If

            If m_Filter.CLANARINA_TIP_ID > 0 Then
                cbVrsta.Checked = True
                panVrsta.Visible = True
                lblClanarinaTip.Text = m_Filter.CLANARINA_TIP
            Else
                cbVrsta.Checked = False
                panVrsta.Visible = False
            End If

            ' DateTime.MinValue is treated as "no date range". SetFilter stores Nothing when the
            ' date box is unticked, and Nothing for a Date is that value.
            If m_Filter.DateFrom.Equals(System.DateTime.MinValue) = False Then
                cbDateZaduzenja.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDateZaduzenja.Checked = False
                panDate.Visible = False
            End If
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If
            ' Fills the search box so that the first search repeats the caller's text criterion.
            txtSearch.Text = m_Filter.FindString.Trim

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs at the start of every search, so each search reflects the current controls, not the
    ''' state of the last search. The type, card and company criteria are kept only if the box is
    ''' ticked and a picker has set an ID above 0. Otherwise the ID, name and label are all cleared.
    ''' For example, with the company box ticked and CompanyID 17, a summary line is added.
    ''' Unticking the box and searching sets CompanyID to 0, and ticking it again after load opens
    ''' the picker.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' Starts an empty summary so lines from earlier searches do not pile up.
            m_FilterIspis = ""

            '*********GLOBAL SEARCH VALUE*********
            If txtSearch.Text.Trim <> "" Then
                m_Filter.FindString = txtSearch.Text.Trim
                ' Uses the same settings caption as the search label for the search-text line.
                SetIspisFilter(My.Settings.CLAN_MEM_CONTACT & "  '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If
            '*************************************

            If cbVrsta.Checked And m_Filter.CLANARINA_TIP_ID > 0 Then
                SetIspisFilter(var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If

            If cbClanskaIskaznica.Checked And m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                SetIspisFilter(var_MEM_MemberCardNumber & ":  " & m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION)
            Else
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
                lblCLANSKA_ISKAZNICA.Text = ""
            End If

            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter(var_MEM_UmbrellaOrganisation & ": " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            '*****************************
            'CHECKED IS TRUE
            If cbOtvoreneZatvorene.Checked = True Then
                ' Saves the combo position so LoadFilter can restore it if the filter is reused.
                m_Filter.IS_OZ = True
                m_Filter.OZ_INDEX = cmbOtvoreneZatvorene.SelectedIndex
                SetIspisFilter("Otvorene / Zatvorene: " & cmbOtvoreneZatvorene.Text)
            Else
                m_Filter.IS_OZ = False
            End If

            '*******DATUM ZADUZENJA*************
            If cbDateZaduzenja.Checked Then
                ' The filter stores the picker values passed through DateToMinHour and
                ' DateToMaxHour. The summary line prints only the dates from DateToString.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Datum od " & DateToString(dtStart.Value, False) & " do " & DateToString(dtEnd.Value, False))
            Else
                ' Nothing turns these into the empty date, which LoadFilter's MinValue test reads
                ' as "no date range".
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If
            '*************************************

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one line to the criteria summary, with CRLF only between non-blank entries. For
    ''' example, adding "A" to "" gives "A", and then adding "B" gives "A" followed by CRLF and "B".
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbCrLf
            End If
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub



    ''' <summary>
    ''' The order of calls matters here. InitializeComponent must create the controls, and m_Filter
    ''' must be set before SetControls and LoadFilter read it. The captions come last. bSelectMode
    ''' chooses which of two panels is visible and how Enter and double-click act on a row.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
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


#Region "Grid requirements"
    Private Sub grdAccount_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        Try
            grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            grdItems.DisplayLayout.Bands(0).HeaderVisible = False
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = True

            grdItems.DisplayLayout.Override.CellAppearance.BorderColor = System.Drawing.Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Black

            grdItems.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.SystemColors.Control
            grdItems.DisplayLayout.CaptionAppearance.ForeColor = System.Drawing.SystemColors.Desktop

            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = System.Drawing.Color.FromArgb(36, 77, 113)
            grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = System.Drawing.Color.White
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            grdItems.DisplayLayout.Override.RowAppearance.ForeColor = System.Drawing.Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BackColor = System.Drawing.Color.LemonChiffon
            grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = System.Drawing.Color.Gold
            grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = System.Drawing.Color.Black

            grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = System.Drawing.Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = System.Drawing.Color.Gold

            For Each c As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                c.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                c.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

                c.Hidden = True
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



            '**************************************
            'STANDARDS SETTINGS
            grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360

            grdItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A cell button acts only in the ZAD_ID column, where it opens the detail view the same way
    ''' btnDetail does.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "ZAD_ID" Then
                btnDetail_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Converts the cursor's screen position to grid coordinates, finds the deepest UI element
    ''' there, and walks up its parents until the chain ends. Only a double-click inside a cell
    ''' triggers an action: selection in select mode, detail otherwise. Headers and empty grid space
    ''' reach the top of the chain without finding a CellUIElement, so they do nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim p As System.Drawing.Point = Cursor.Position
            p = grdItems.PointToClient(p)

            Dim o As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)
            If Not o Is Nothing Then
                Do While Not o Is Nothing
                    If o.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Sub
                    ElseIf o.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf o.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    o = o.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enter on the grid does the same as a double-click on a cell, using the active row.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Raised when the grid's layout is initialized for a bound data source. It sets colours, sum
    ''' summaries and the visible columns.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            '********SUMMARY*****************************************
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.TopFixed

            Dim sKey As String = "ZAD_IZNOS"
            ' The Exists check means a repeated layout initialization never adds a second summary
            ' with the same key. Each summary adds up its column's values. For example, amounts
            ' 1200.5 and 300 show as 1,500.50 in the fixed top area, using the current culture's
            ' separators.
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey) = False Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' The OTVORENO column gets the same top-fixed sum and format as ZAD_IZNOS.
            sKey = "OTVORENO"
            If grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey) = False Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            '************************************************************

            Mod_GUI.GridSettingsColumns(grdItems, "ZAD_ID", "ID", 60, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            Mod_GUI.GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", var_MEM_MemberCardNumber, 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            Mod_GUI.GridSettingsColumns(grdItems, "ContactName", My.Settings.CLAN_MEM_CONTACT, 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            Mod_GUI.GridSettingsColumns(grdItems, "ZAD_DATE", "Datum" & vbCrLf & "zaduženja", 100, 3, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Mod_GUI.GridSettingsColumns(grdItems, "ZAD_DATUM_VALUTE", "Datum" & vbCrLf & "valute", 100, 5, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Mod_GUI.GridSettingsColumns(grdItems, "ZAD_POZIV_NA_BROJ", "Poziv" & vbCrLf & "na broj", 120, 7, Infragistics.Win.HAlign.Left, Nothing)
            ' The two amount columns pass G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA into one of their
            ' column options. btnADD_Click branches on the same setting.
            Mod_GUI.GridSettingsColumns(grdItems, "ZAD_IZNOS", "Iznos", 100, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)

            'MEMBERSHIP
            Mod_GUI.GridSettingsColumns(grdItems, "OTVORENO", "Otvoreno", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)

        Catch ex As System.Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Central refresh, used on load, on Enter in the search box, and after add, detail, delete and
    ''' automatic runs. It rebuilds the criteria, runs the fetch modally with m_Filter, and binds
    ''' ResObj on success. On failure it shows the error, and the grid keeps its previous rows.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            SetFilter()

            Dim m_DataGet As New frm_BASE_DB_Get
            m_DataGet.SetAction(DB_Action.MEM_ZaduzenjeList, m_Filter)
            m_DataGet.ShowDialog()

            If m_DataGet.isOK = True Then
                m_dtResult = m_DataGet.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                ' The caption count is taken after binding, so it matches the rows just loaded.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString
            Else
                MessageBox.Show(m_DataGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            m_DataGet.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only shows or hides the date pickers. The date criterion takes effect on the next search,
    ''' when SetFilter reads the checkbox.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDateZaduzenja.CheckedChanged
        panDate.Visible = cbDateZaduzenja.Checked
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has two paths, chosen by MEM_HAVE_ZADUZENJA. With it on, a type must be settled before the
    ''' editor opens, and any failure or cancel on the way exits without opening it. With it off,
    ''' the editor opens with no preset type. In both paths, a reported change triggers a refresh
    ''' and reselects the new ID.
    ''' </summary>
    Private Sub btnADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD.Click
        Try
            If G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                '****************************************************
                '*********DOHVAT ZADUŽENJA TIPOVA************
                If G_ZADUZENJA_TIPOVI Is Nothing Then
                    Dim m_DataGet As New frm_BASE_DB_Get
                    m_DataGet.SetAction(DB_Action.MEM_Dohvat_TIPOVI_ZADUZENJA, Nothing)
                    m_DataGet.ShowDialog()
                    If m_DataGet.isOK = False Then
                        MessageBox.Show(m_DataGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        m_DataGet.Dispose()
                        Exit Sub
                    End If
                    m_DataGet.Dispose()
                End If
                '************************************************

                Dim NEW_ZT_ID As Integer
                Dim NEW_ZT_NAZIV As String
                Dim NEW_ZT_IZNOS As Double
                ' With exactly one type, the picker is skipped and that row's ID, name and amount
                ' are used. Zero or several rows go to the list picker.
                If G_ZADUZENJA_TIPOVI.Rows.Count = 1 Then
                    NEW_ZT_ID = GetValue(G_ZADUZENJA_TIPOVI.Rows(0), "ZT_ID")
                    NEW_ZT_NAZIV = GetValue(G_ZADUZENJA_TIPOVI.Rows(0), "ZT_NAZIV")
                    NEW_ZT_IZNOS = GetValue(G_ZADUZENJA_TIPOVI.Rows(0), "ZT_IZNOS")
                Else
                    Dim my_List As New frm_ITEM_LIST(True, 50, False, 500, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)

                    Dim rez As System.Windows.Forms.DialogResult = my_List.ShowDialog()
                    ' Cancel, or OK without a positive ID, ends the add with nothing created.
                    If rez = Windows.Forms.DialogResult.OK Then
                        If my_List.CHOSED_ID > 0 Then
                            NEW_ZT_ID = my_List.CHOSED_ID
                            NEW_ZT_NAZIV = my_List.CHOSED_NAME
                            NEW_ZT_IZNOS = my_List.CHOSED_IZNOS
                        Else
                            my_List.Dispose()
                            Exit Sub
                        End If
                    Else
                        my_List.Dispose()
                        Exit Sub
                    End If
                    my_List.Dispose()
                End If


                Dim m_Upis As New frm_MEM_Zaduzenje
                m_Upis.SetMode(3)
                m_Upis.SetType(NEW_ZT_ID, NEW_ZT_NAZIV, NEW_ZT_IZNOS)
                ' Passes the card currently in the filter. That is 0 when the last SetFilter ran
                ' with the card box unticked, or when no card was ever picked.
                m_Upis.LoadClanskaIskaznica(m_Filter.CLANSKA_ISKAZNICA_ID)

                m_Upis.ShowDialog()

                If m_Upis.IsChanged Then
                    ' The grid is refreshed before GridRowSelect because the new ID only appears
                    ' in the grid after the reload.
                    btnFind_Click(Nothing, Nothing)

                    GridRowSelect(grdItems, m_Upis.m_Zaduzenje.ID, "ZAD_ID")


                    '*******************************
                    b_MEMBERSHIPS_CHANGED = True
                    ISChanged = True


                    'PROVJERITI CLANSKU ISKAZNICI?
                    If m_Upis.m_Zaduzenje.TIP_ID = 1 And m_Upis.m_Zaduzenje.MEM_ID > 0 Then
                        Dim m_TMP_CARD As New MEM_MembershipCard(m_Upis.m_Zaduzenje.MEM_ID)
                        ' The update is offered only when the card belongs to the same contact as
                        ' the new record. Answering Yes writes DATE_PERIOD_STOP as the card's
                        ' validity date and saves it with Update.
                        If m_TMP_CARD.CONTACT_ID = m_Upis.m_Zaduzenje.CONTACT_ID Then
                            Dim rez As System.Windows.Forms.DialogResult = MessageBox.Show("Da li želite datum valjanosti iskaznice postaviti na '" & DateToString(m_Upis.m_Zaduzenje.DATE_PERIOD_STOP, False) & "'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If rez = Windows.Forms.DialogResult.Yes Then
                                m_TMP_CARD.DATE_VALIDITY = m_Upis.m_Zaduzenje.DATE_PERIOD_STOP
                                m_TMP_CARD.Update()
                            End If
                        End If
                    End If
                End If
                m_Upis.Dispose()
            Else

                ' Without the setting, the editor opens in the same mode 3 but gets no type or
                ' card preset.
                Dim m_Upis As New frm_MEM_Zaduzenje
                m_Upis.SetMode(3)
                m_Upis.ShowDialog()

                If m_Upis.IsChanged Then
                    ISChanged = True
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, m_Upis.m_Zaduzenje.ID, "ZAD_ID")
                End If

                m_Upis.Dispose()
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when there is no active row. ShowZaduzenjeDetail returns True when the record
    ''' changed, and only then are the list refreshed and the same ZAD_ID reselected.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim MX_ID As Integer = GetValue(grdItems.ActiveRow, "ZAD_ID")

                If ShowZaduzenjeDetail(MX_ID) Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, MX_ID, "ZAD_ID")
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches print data with the current m_Filter without calling SetFilter first. Checkbox
    ''' changes made since the last search are therefore not applied, but IDs set by pickers since
    ''' then are.
    ''' </summary>
    Private Sub btnIspis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspis.Click
        Try
            Dim m_DataGet As New frm_BASE_DB_Get
            m_DataGet.SetAction(DB_Action.FIN_Ispis_uplatnica, m_Filter)
            m_DataGet.ShowDialog()

            If m_DataGet.isOK = True Then
                Dim m_DataSource As DataTable = m_DataGet.ResObj

                Dim m_Report As New frm_Report
                ' With preview on, the report is rendered into the viewer and shown. Otherwise it
                ' goes into a standalone LocalReport that BASE_PrintReport prints directly. A
                ' report is shown or printed only when FIN_ISPIS_Uplatnice returns True.
                If My.Settings.ShowReportPreview = True Then
                    If m_Report.FIN_ISPIS_Uplatnice(m_Report.rptViewer.LocalReport, m_DataSource, False) = True Then
                        m_Report.ShowDialog()
                    End If
                Else
                    Dim oRePor As New Microsoft.Reporting.WinForms.LocalReport
                    Dim b_Print As Boolean = m_Report.FIN_ISPIS_Uplatnice(oRePor, m_DataSource, False)

                    If b_Print = True Then
                        Dim m_PrintReport As New BASE_PrintReport
                        m_PrintReport.PrintReport(oRePor, 1, "", "")
                    End If
                End If
                m_Report.Dispose()

            Else
                MessageBox.Show(m_DataGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            m_DataGet.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exits quietly unless the logged-in user may export. Cancelling the save dialog also exits,
    ''' before anything is written.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            If Not G_Korisnik_Logged.CanExportToExcell() Then
                Exit Sub
            End If

            Dim saveFileDialog = New SaveFileDialog()
            Dim Strfilename As String

            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            'Show the dialog and get result.
            If saveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Strfilename = saveFileDialog.FileName Else Exit Sub

            ' Exports from grdItems itself, so the file follows the grid's current rows and layout
            ' rather than m_dtResult.
            Me.UltraGridExcelExporter1.Export(grdItems, Strfilename)

            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & Strfilename, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Errors are shown with the Info icon, not the error style used elsewhere in this
            ' form.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the record by ZAD_ID, deletes it and refreshes the list. Errors
    ''' pass through GetErrorMessage before display, and ISChanged is not set.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim ask As System.Windows.Forms.DialogResult = MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ask <> Windows.Forms.DialogResult.Yes Then Exit Sub

                Dim MX_ID As Integer = GetValue(grdItems.ActiveRow, "ZAD_ID")

                Dim m_Delete As MEM_Zaduzenja = New MEM_Zaduzenja(MX_ID)

                m_Delete.Delete()
                btnFind_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Requires the membership module licence. OK with a positive ID stores the card in the filter
    ''' and the label. Any non-OK result clears the card criterion. OK without an ID leaves the
    ''' previous choice. No search runs until Find is pressed.
    ''' </summary>
    Private Sub btnList_CLANSKA_ISKAZNICA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click
        Try
            If G_LicenceStruct.IS_Clanarine_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim my_List As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            Dim rez As System.Windows.Forms.DialogResult = my_List.ShowDialog()
            If rez = Windows.Forms.DialogResult.OK Then
                If my_List.CHOSED_ID > 0 Then 'odabrana iskaznica
                    lblCLANSKA_ISKAZNICA.Text = my_List.CHOSED_NAME
                    m_Filter.CLANSKA_ISKAZNICA_ID = my_List.CHOSED_ID
                    m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = my_List.CHOSED_NAME
                End If
            Else
                lblCLANSKA_ISKAZNICA.Text = ""
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
            End If
            my_List.Dispose()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The picker opens only after load, when the user ticks the box. Unticking does not clear the
    ''' stored card here. SetFilter does that on the next search.
    ''' </summary>
    Private Sub cbClanskaIskaznica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbClanskaIskaznica.CheckedChanged
        panCLANSKA_ISKAZNICA.Visible = cbClanskaIskaznica.Checked

        If cbClanskaIskaznica.Checked And m_FORM_LOADED Then
            btnList_CLANSKA_ISKAZNICA_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbOtvoreneZatvorene_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOtvoreneZatvorene.CheckedChanged
        cmbOtvoreneZatvorene.Visible = cbOtvoreneZatvorene.Checked
    End Sub

    ''' <summary>
    ''' Needs an active row, otherwise nothing happens. Setting DialogResult ends the modal dialog,
    ''' and the caller then reads CHOSED_ID and CHOSED_ROWS. Exceptions are ignored, so a failed
    ''' read simply leaves the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                CHOSED_ID = GetValue(grdItems.ActiveRow, "ZAD_ID")
                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Opens the automatic form modally and always refreshes afterwards, whatever that form
    ''' returned.
    ''' </summary>
    Private Sub btnAutoZaduzenja_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoZaduzenja.Click
        Try
            Dim pForm As New frm_MEM_ZaduzenjaAutomatic
            pForm.ShowDialog()
            pForm.Dispose()

            btnFind_Click(Nothing, Nothing)
        Catch ex As System.Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The choice is accepted only when the picker returned OK and its grid has an active row.
    ''' Cancel keeps the previous type, unlike the card picker, which clears it.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaClanarinaTip.Click
        Try
            Dim m_IZBOR As New frm_MEM_ClanarinaTipLista(True)
            Dim rez As System.Windows.Forms.DialogResult = m_IZBOR.ShowDialog()
            If rez = Windows.Forms.DialogResult.OK Then
                If Not m_IZBOR.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.CLANARINA_TIP = m_IZBOR.CHOSED_NAME
                    lblClanarinaTip.Text = m_IZBOR.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = m_IZBOR.CHOSED_ID

                End If
            End If
            m_IZBOR.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbVrsta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        ' The type picker opens automatically only on a user tick after load, not while LoadFilter
        ' sets up the form.
        If cbVrsta.Checked And m_FORM_LOADED Then
            btnListaClanarinaTip_Click_1(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        ' Same rule for the company picker as for the other checkboxes: panel visibility always,
        ' picker only after load.
        If cbCompany.Checked And m_FORM_LOADED Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Company picker in POSLOVNI_PARTNER mode. Only a positive company ID replaces the stored name
    ''' and ID, so cancel keeps the old criterion.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim pFORM As New frm_BASE_CompanyList(COMP_ITEMST_MODE.POSLOVNI_PARTNER, True, False)
            If pFORM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If pFORM.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = pFORM.CHOSED_COMPANY_NAME
                    lblCompany.Text = pFORM.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = pFORM.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds one frm_ALATI_GM entry per row of the last search result, passing the row's name,
    ''' KontaktID, e-mail, ZAD_POZIV_NA_BROJ and ZAD_ID. Then it shows that form modally.
    ''' </summary>
    Private Sub btnSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
        Try
            Dim iCOL_NAME As String
            Dim iCOL_ID As System.Guid
            Dim iCOL_EMAIL As String
            Dim iZAD_BR_TRANS_RACUNA As String
            Dim iZAD_ID As Integer

            Dim mData As New frm_ALATI_GM
            mData.SetType(2, False, "Svakom korisniku automatski će se dodati pdf prilog uplatnice")

            ' Every row is added on its own, so a contact with three rows is passed three times,
            ' each time with that row's ZAD_ID and reference.
            For i As Integer = 0 To m_dtResult.Rows.Count - 1
                iCOL_NAME = GetStringValue(m_dtResult.Rows(i), "ContactName")
                iCOL_ID = GetValue(m_dtResult.Rows(i), "KontaktID")

                iCOL_EMAIL = GetStringValue(m_dtResult.Rows(i), "EMAIL")
                iZAD_BR_TRANS_RACUNA = GetStringValue(m_dtResult.Rows(i), "ZAD_POZIV_NA_BROJ")
                iZAD_ID = GetValue(m_dtResult.Rows(i), "ZAD_ID")

                mData.AddContact(iCOL_NAME, iCOL_ID, iCOL_EMAIL, iZAD_BR_TRANS_RACUNA, iZAD_ID)
            Next

            mData.ShowDialog()
            mData.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

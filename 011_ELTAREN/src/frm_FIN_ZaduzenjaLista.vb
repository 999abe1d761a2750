' Lists records keyed by ZAD_ID, with footer sums of ZAD_IZNOS and OTVORENO, filtered by search
' text, company, the OtvoreneZatvorene choice and a date range. The user can add, open, delete,
' print or export them, or in select mode return the chosen row. The constructor copies a
' BASE_FILTER into the controls through LoadFilter. Every search copies the controls back through
' SetFilter, which also builds the filter summary, before frm_BASE_DB_Get fetches the table bound
' to the grid. m_Filter is the state all actions share; actions that change data rerun the search,
' and add and detail then reselect their row by ZAD_ID.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_DB
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Language
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Functions
Imports Microsoft.Reporting.WinForms
Imports DRATATO.Mod_Main
#End Region

Public Class frm_FIN_ZaduzenjaLista
#Region "Variables"
    ''' <summary>
    ''' Text summary of the active filters, one per line, rebuilt by SetFilter on every search and
    ''' shown in lblResult. SetIspisFilter appends to it, so it relies on SetFilter having reset it
    ''' to an empty string first.
    ''' </summary>
    Dim m_FilterIspis As String
    ''' <summary>
    ''' Table returned by the last successful search and bound to grdItems; a failed search leaves
    ''' the previous table in place.
    ''' </summary>
    Dim m_dtResult As DataTable
    ''' <summary>
    ''' Filter handed in by the caller. LoadFilter reads it into the controls, SetFilter writes the
    ''' controls back into it, and the search, the print and the company picker all work through it.
    ''' </summary>
    Dim m_Filter As BASE_FILTER

    ''' <summary>
    ''' Set from the constructor's select-mode flag; with it on, Enter and double-click on a row
    ''' confirm the selection through btnOK_Click instead of opening the detail.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False
    Public CHOSED_ID As Integer 'cek id od row-a prebacenon u varijabulu
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection 'cek row-e za vise selektovanih

    ''' <summary>
    ''' Stays False until the load handler's first search has run, so that LoadFilter checking
    ''' cbCompany during construction does not pop up the company picker.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
#End Region

#Region "Form Functions"
    ''' <summary>
    ''' Colors and styles the panels, titles and labels, then runs the first search with whatever
    ''' filter the constructor loaded into the controls.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        Call SET_GUI_TITLE_MAIN(lblTitle)
        Call SET_GUI_TITLE_SMALL(lblTitle2)
        Call SET_GUI_TITLE_SMALL(lblTitle1)

        Call SET_GUI_TEXTBOX(txtSearch, True, True, False)
        Call SET_GUI_LABEL_VALUE(lblResult, True)
        Call SET_GUI_LABEL_VALUE(lblCompany, False)

        ' The loaded flag is raised only after this first search, so cbCompany_CheckedChanged
        ' treats only later changes as user actions.
        Call btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True


    End Sub

    ''' <summary>
    ''' Puts the shared text variables onto the form title, labels, checkboxes and buttons; an error
    ''' is shown in a message box rather than stopping construction.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Me.Text = var_MEM_ZaduzenjaLista_Title
            lblTitle.Text = var_MEM_ZaduzenjaLista_Title
            Me.statSearchZaduzenja.Text = var_MEM_ZaduzenjaLista_Search
            Me.cbDateZaduzenja.Text = var_MEM_DatumZaduzenja
            Me.cbOtvoreneZatvorene.Text = var_FILT_Otvoren_Zatvoren
            Me.cbCompany.Text = var_BASE_COMPANY

            lblTitle1.Text = var_TIT_PostavkePretrage
            lblTitle2.Text = var_TIT_Rezultat

            Me.btnADD.Text = var_BASE_BTN_ADD
            Me.btnClose.Text = var_BASE_BTN_CLOSE
            Me.btnDelete.Text = var_BASE_BTN_DELETE
            Me.btnDetail.Text = var_BASE_BTN_DETAIL
            Me.btnIspis.Text = var_BASE_BTN_PRINT
            btnExcel.Text = var_button_EXCEL
            Me.btnFind.Text = var_BASE_BTN_FIND

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before LoadFilter in the constructor, because it sets both date pickers to Now and
    ''' would otherwise overwrite the dates LoadFilter copies from the filter.
    ''' </summary>
    Public Sub SetControls()
        Try
            ' Brings the date panel's visibility in line with the date checkbox's current state.
            Call cbDate_CheckedChanged(Nothing, Nothing)
            dtEnd.Value = Now
            dtStart.Value = Now
            ' When either global list is still Nothing, the fetch form runs action 413 modally
            ' with no filter; a failure is reported in a message box, but the list form still
            ' opens.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim oFrm As New frm_BASE_DB_Get()
                oFrm.SetAction(413, Nothing)
                oFrm.ShowDialog()
                If oFrm.isOK = False Then MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oFrm.Dispose()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form-wide shortcuts: Escape closes, F5 or Insert starts a new entry, and any Ctrl
    ''' combination goes to ShowPrecaci. Other keys are first checked with ControlAceptText against
    ''' the active control, and only when it returns False are arrow and search keys handled here.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then 'zatvori formu
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                Call btnADD_Click(Nothing, Nothing)

            ElseIf e.Control = True Then
                ShowPrecaci(e)
            Else
                If ControlAceptText(Me.ActiveControl) Then Exit Sub

                ' Up and Down act only while the grid is not focused: they move focus into it and
                ' perform one row action there. Once the grid has focus, it handles the arrows
                ' itself.
                If e.KeyCode = Keys.Down Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.AboveRow)

                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.BelowRow)

                    End If
                ElseIf SearchKeyText(e) <> "" Then
                    If txtSearch.Focused = False Then
                        txtSearch.Focus()
                        txtSearch.Text = SearchKeyText(e)
                        txtSearch.Select(txtSearch.Text.Length, 0)

                    End If
                End If


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim mouLocation As Point = Cursor.Position
            Dim clientForMPoint As Point = grdItems.PointToClient(mouLocation)

            Dim elementUnderCursor As UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(clientForMPoint)
            If Not (elementUnderCursor Is Nothing) Then

                While Not (elementUnderCursor Is Nothing)

                    If elementUnderCursor.GetType Is GetType(CellUIElement) Then
                        Call btnDetail_Click(Nothing, Nothing)

                        Exit Sub
                    ElseIf elementUnderCursor.GetType() Is GetType(HeaderUIElement) Then
                    ElseIf elementUnderCursor.Control.GetType Is GetType(UltraGrid) Then
                    End If

                    elementUnderCursor = elementUnderCursor.Parent
                End While

            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In the search box, Down hands focus to the grid and Enter runs the search with the current
    ''' controls.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Copies m_Filter into the controls. Each filter group is checked, and its panel or combo
    ''' shown, only when the filter holds a value for it. For example, a CompanyID of 0 leaves the
    ''' company box unchecked and its panel hidden.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.IS_OZ = True Then
                Me.cbOtvoreneZatvorene.Checked = True
                Me.cmbOtvoreneZatvorene.Visible = True
                Me.cmbOtvoreneZatvorene.SelectedIndex = m_Filter.OZ_INDEX
            Else
                Me.cbOtvoreneZatvorene.Checked = False
                Me.cmbOtvoreneZatvorene.Visible = False
            End If


            ' DateTime.MinValue means no date filter. SetFilter writes that same value when the
            ' date box is unchecked, so the two methods round-trip: MinValue hides panDate, while
            ' any other value checks the box and loads both pickers.
            If Not m_Filter.DateFrom.Equals(DateTime.MinValue) Then
                Me.cbDateZaduzenja.Checked = True
                panDate.Visible = True
                Me.dtStart.Value = m_Filter.DateFrom
                Me.dtEnd.Value = m_Filter.DateTo
            Else
                Me.cbDateZaduzenja.Checked = False
                panDate.Visible = False
            End If

            ' Runs after the IS_OZ block and drives the same checkbox and combo: a set IS_PLACANJE
            ' decides their final state, an unset one leaves what IS_OZ set.
            If m_Filter.IS_PLACANJE = True Then
                Me.cbOtvoreneZatvorene.Checked = True
                Me.cmbOtvoreneZatvorene.Visible = True
                Me.cmbOtvoreneZatvorene.SelectedIndex = m_Filter.PLACANJE_INDEX

            ElseIf Not m_Filter.IS_OZ Then
                Me.cbOtvoreneZatvorene.Checked = False
                Me.cmbOtvoreneZatvorene.Visible = False
            End If

            If m_Filter.CompanyID > 0 Then
                Me.cbCompany.Checked = True
                Me.panCompany.Visible = True
                Me.lblCompany.Text = m_Filter.CompanyName
            Else
                Me.cbCompany.Checked = False
                Me.panCompany.Visible = False
            End If

            ' Trimmed here to match SetFilter, which also stores the trimmed text.
            Me.txtSearch.Text = m_Filter.FindString.Trim


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the controls back into m_Filter before a search and rebuilds m_FilterIspis, adding
    ''' one line per active group in the order search text, company, OtvoreneZatvorene, dates.
    ''' Unchecked groups reset their part of the filter to its empty value, so a later LoadFilter
    ''' shows them switched off.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' Cleared first because SetIspisFilter appends to the current text and calls Trim on
            ' it.
            m_FilterIspis = ""

            ' Example: "  abc " is stored as "abc" and adds a summary line ending in "  'abc'";
            ' whitespace-only input stores an empty search string.
            If Not txtSearch.Text.Trim = "" Then
                m_Filter.FindString = txtSearch.Text.Trim
                SetIspisFilter(My.Settings.CLAN_MEM_CONTACT & "  '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If
            ' END Filter Contact: 
            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                SetIspisFilter(var_MEM_UmbrellaOrganisation & ": " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbOtvoreneZatvorene.Checked = True Then
                m_Filter.IS_OZ = True
                ' Stores the combo's index so LoadFilter can restore the same choice, while the
                ' summary line uses the combo's visible text.
                m_Filter.OZ_INDEX = cmbOtvoreneZatvorene.SelectedIndex
                SetIspisFilter("Otvorene / Zatvorene: " & cmbOtvoreneZatvorene.Text)
            Else
                m_Filter.IS_OZ = False
            End If


            ' The stored dates pass through Mod_Main.DateToMinHour and DateToMaxHour, while the
            ' summary line shows the picker values as formatted by DateToString.
            If cbDateZaduzenja.Checked = True Then
                m_Filter.DateFrom = Mod_Main.DateToMinHour(dtStart.Value)
                m_Filter.DateTo = Mod_Main.DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Datum od " & DateToString(dtStart.Value, False) & " do " & DateToString(dtEnd.Value, False))
            Else
                ' Both dates become MinValue, the value LoadFilter reads as no date filter.
                m_Filter.DateFrom = DateTime.MinValue
                m_Filter.DateTo = DateTime.MinValue
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one line to the filter summary, inserting a line break only when non-blank text is
    ''' already there. Example: starting from "", a call with "A" gives "A", and a second call with
    ''' "B" gives "A", a new line, then "B".
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis & vbNewLine
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The order matters: SetControls resets the controls before LoadFilter fills them from
    ''' oFilter, and the texts come last. The select-mode flag then swaps which button panel is
    ''' visible: panSelect in select mode, pan2 otherwise.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_Filter = oFilter

        ' Add any initialization after the InitializeComponent() call.
        Call SetControls()
        Call LoadFilter()
        Call LoadStaticStrings()

        bIsSelectActive = bSelectMode
        If bSelectMode = True Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

    End Sub

#Region "GRID"
    Private Sub grdAccount_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        Try
            Me.grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            grdItems.DisplayLayout.Bands(0).HeaderVisible = False
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = True
            grdItems.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black
            grdItems.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.SystemColors.Control
            grdItems.DisplayLayout.CaptionAppearance.ForeColor = System.Drawing.SystemColors.Desktop

            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
            grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10.0
            grdItems.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon
            grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold


            For Each oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                oCol.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                oCol.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                oCol.Hidden = True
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


            Me.grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360
            grdItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A cell button in the ZAD_ID column opens the detail form the same way the Detail button
    ''' does, working from the grid's active row.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "ZAD_ID" Then
                Call btnDetail_Click(Nothing, Nothing)

            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hit-tests the mouse position and acts only when a cell element is found, so double-clicks on
    ''' headers or empty grid space do nothing. In select mode it confirms the row; otherwise it
    ''' opens the row's detail.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim mouLocation As Point = Cursor.Position
            Dim clientForMPoint As Point = grdItems.PointToClient(mouLocation)

            Dim elementUnderCursor As UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(clientForMPoint)
            If Not (elementUnderCursor Is Nothing) Then

                While Not (elementUnderCursor Is Nothing)

                    If elementUnderCursor.GetType Is GetType(CellUIElement) Then
                        If bIsSelectActive = True Then
                            Call btnOK_Click(Nothing, Nothing)
                        Else
                            Call btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Sub
                    ElseIf elementUnderCursor.GetType() Is GetType(HeaderUIElement) Then
                    ElseIf elementUnderCursor.Control.GetType Is GetType(UltraGrid) Then
                    End If

                    ' Climbing to the parent lets a click on a child element inside a cell still
                    ' reach its CellUIElement. The loop ends at the top element, whose parent is
                    ' Nothing.
                    elementUnderCursor = elementUnderCursor.Parent
                End While

            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter on the grid does the same as a double-click on a cell: it confirms in select mode and
    ''' opens the detail otherwise.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then

            If bIsSelectActive = True Then
                Call btnOK_Click(Nothing, Nothing)
            Else
                Call btnDetail_Click(Nothing, Nothing)
            End If

            Exit Sub
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the grid's InitializeLayout event, applying the shared colors, two-line headers and
    ''' fixed footer sums, then configuring the visible columns by key.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout

        Try
            Call GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            Dim sSummaryKey As String = "ZAD_IZNOS"
            ' The Exists check keeps a repeated layout pass from adding a second summary under the
            ' same key. Format example: a sum of 1234.5 shows as " 1,234.50", with separators
            ' taken from the current culture.
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sSummaryKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sSummaryKey, SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sSummaryKey), SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries.Item(sSummaryKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries.Item(sSummaryKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries.Item(sSummaryKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            ' Same footer sum, built the same way, for the OTVORENO column.
            sSummaryKey = "OTVORENO"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sSummaryKey) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sSummaryKey, SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sSummaryKey), SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries.Item(sSummaryKey).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries.Item(sSummaryKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries.Item(sSummaryKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' ZAD_ID is the key that detail, delete, select and row reselection all read from the
            ' active row.
            Call GridSettingsColumns(grdItems, "ZAD_ID", "ID", 60, 1, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 250, 2, HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "ZAD_DATE", "Datum" & vbNewLine & "zaduženja", 100, 4, HAlign.Left, "dd.MM.yyyy")
            Call GridSettingsColumns(grdItems, "ZAD_DATUM_VALUTE", "Datum" & vbNewLine & "valute", 100, 5, HAlign.Left, "dd.MM.yyyy")

            Call GridSettingsColumns(grdItems, "ZAD_POZIV_NA_BROJ", "Poziv" & vbNewLine & "na broj", 120, 7, HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "ZAD_IZNOS", "Iznos", 100, 8, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "OTVORENO", "Otvoreno", 100, 10, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "btn_Actions"
    ''' <summary>
    ''' Runs every search. SetFilter first copies the controls into m_Filter, then frm_BASE_DB_Get
    ''' runs action 422 with it modally. On success the returned table is bound to the grid,
    ''' lblResult shows the filter summary and the grid caption shows the row count. On failure the
    ''' error message is shown and the grid keeps its previous rows.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Call SetFilter()
            Dim oFrm As New frm_BASE_DB_Get()
            oFrm.SetAction(422, m_Filter)
            oFrm.ShowDialog()
            If oFrm.isOK = True Then
                m_dtResult = CType(oFrm.ResObj, DataTable)
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString
            Else
                MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Disposed on both paths, once its result has been read.
            oFrm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the date pickers only while the date filter is checked; SetFilter reads the same
    ''' checkbox.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDateZaduzenja.CheckedChanged
        panDate.Visible = cbDateZaduzenja.Checked
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the entry form in mode 3. When the form reports a change, the search is rerun first so
    ''' that the new row exists in the grid before GridRowSelect picks it by ZAD_ID.
    ''' </summary>
    Private Sub btnADD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnADD.Click
        Try
            ' With FIN_HAVE_ZADUZENJA set, the entry form is given the filter's
            ' CLANSKA_ISKAZNICA_ID, and a saved change also raises b_MEMBERSHIPS_CHANGED;
            ' otherwise the form opens without either.
            If G_Postavke_LOCAL.FIN_HAVE_ZADUZENJA = True Then
                Dim oFrm As New frm_FIN_Zaduzenje()
                oFrm.SetMode(3)
                oFrm.LoadClanskaIskaznica(m_Filter.CLANSKA_ISKAZNICA_ID)
                oFrm.ShowDialog()
                If oFrm.IsChanged = True Then
                    Call btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_Zaduzenje.ID, "ZAD_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            Else
                Dim oFrm As New frm_FIN_Zaduzenje()
                oFrm.SetMode(3)
                oFrm.ShowDialog()
                If oFrm.IsChanged = True Then
                    Call btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_Zaduzenje.ID, "ZAD_ID")
                End If
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads ZAD_ID from the active row and, when ShowZaduzenjeDetail returns True, refreshes the
    ''' list and reselects the same ID. With no active row, nothing happens.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try

            If Not grdItems.ActiveRow Is Nothing Then
                Dim lID As Integer = CInt(GetValue(grdItems.ActiveRow, "ZAD_ID"))
                If (ShowZaduzenjeDetail(lID)) Then
                    Call btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, lID, "ZAD_ID")

                End If

            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Printing does not call SetFilter, so it uses m_Filter as the last search left it, ignoring
    ''' unsearched changes in the controls. Action 425 returns the table, and
    ''' My.Settings.ShowReportPreview chooses between the preview window and printing a LocalReport
    ''' directly. In both cases FIN_ISPIS_Uplatnice must return True before anything is shown or
    ''' printed.
    ''' </summary>
    Private Sub btnIspis_Click(sender As Object, e As EventArgs) Handles btnIspis.Click
        Try
            Dim oFrm As New frm_BASE_DB_Get()
            oFrm.SetAction(425, m_Filter)
            oFrm.ShowDialog()
            If oFrm.isOK = True Then
                Dim dt As DataTable = CType(oFrm.ResObj, DataTable)

                Dim frrpt As New frm_Report()
                If My.Settings.ShowReportPreview Then
                    If frrpt.FIN_ISPIS_Uplatnice(frrpt.rptViewer.LocalReport, dt, False) Then
                        frrpt.ShowDialog()
                    End If
                Else
                    Dim oRep As New LocalReport
                    If frrpt.FIN_ISPIS_Uplatnice(oRep, dt, False) Then

                        Dim rptPRINT As New BASE_PrintReport
                        rptPRINT.PrintReport(oRep, 1, "", "")
                    End If

                End If

            Else
                MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oFrm.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Users without CanExportToExcell get no dialog and no message. Cancelling the save dialog
    ''' stops before any export. Otherwise the grid is written as displayed to the chosen file,
    ''' whose default extension is .xls, and errors are shown in an information box.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim SaveFileDialog1 As New SaveFileDialog
            Dim path As String
            With SaveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                path = SaveFileDialog1.FileName
            Else
                Exit Sub
            End If

            Me.UltraGridExcelExporter1.Export(Me.grdItems, path)
            Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & path, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then loads MEM_Zaduzenja with the active row's ZAD_ID, calls Delete
    ''' and reruns the search. Errors pass through GetErrorMessage; without an active row, nothing
    ''' happens.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                Dim lID As Integer = CInt(GetValue(grdItems.ActiveRow, "ZAD_ID"))
                Dim oZaduzenje As New MEM_Zaduzenja(lID)

                oZaduzenje.Delete()

                Call btnFind_Click(Nothing, Nothing)


            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the OtvoreneZatvorene combo only while its checkbox is checked; SetFilter reads both.
    ''' </summary>
    Private Sub cbOtvoreneZatvorene_CheckedChanged(sender As Object, e As EventArgs) Handles cbOtvoreneZatvorene.CheckedChanged
        Me.cmbOtvoreneZatvorene.Visible = Me.cbOtvoreneZatvorene.Checked
    End Sub


    ''' <summary>
    ''' Returns the choice to the caller in select mode: CHOSED_ID comes from the active row and
    ''' CHOSED_ROWS from the grid's selection, then setting DialogResult to OK ends the modal
    ''' dialog. Without an active row, the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "ZAD_ID"))
                CHOSED_ROWS = grdItems.Selected.Rows


                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ends the modal dialog without touching CHOSED_ID or CHOSED_ROWS.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Refreshes the list after the automatic dialog closes, whatever happened in it.
    ''' </summary>
    Private Sub btnAutoZaduzenja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoZaduzenja.Click
        Try
            Dim oFrm As New frm_MEM_ZaduzenjaAutomatic()
            oFrm.ShowDialog()
            oFrm.Dispose()
            Call btnFind_Click(Nothing, Nothing)


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaClanarinaTip_Click_1(sender As Object, e As EventArgs)

        Try
            Dim oFrm As New frm_MEM_ClanarinaTipLista(True)
            If oFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not oFrm.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.CLANARINA_TIP = oFrm.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = oFrm.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the company panel together with its checkbox. After load, checking the box opens the
    ''' company picker at once; LoadFilter checking it during construction does not, because
    ''' m_FORM_LOADED is still False.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked

        If cbCompany.Checked = True And m_FORM_LOADED = True Then
            Call btnListComp_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Only a pick with an ID above 0 changes the filter and the label, so cancelling keeps the
    ''' previous company. The new company applies at the next search, and only while cbCompany is
    ''' checked; a checked box with no company is cleared by SetFilter.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click

        Try
            Dim oFrm As New DRATATO.frm_BASE_CompanyList(3, True, False)
            If oFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oFrm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = oFrm.CHOSED_COMPANY_NAME
                    Me.lblCompany.Text = oFrm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = oFrm.CHOSED_COMPANY_ID

                End If
            End If
            oFrm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region


End Class

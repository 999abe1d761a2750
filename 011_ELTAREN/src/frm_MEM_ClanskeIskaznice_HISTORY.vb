' Shows the change history of membership cards for a filter object handed in by the caller, with
' printing and Excel export. The constructor copies that filter into the checkboxes and date
' pickers. Load then styles the form, makes sure the membership lists are loaded and runs a first
' search. Before each search, SetFilter writes the checkbox state back into m_Filter and builds a
' readable description. btnFind_Click then runs the query through the frm_BASE_DB_Get dialog and
' binds the returned DataTable to grdItems. The add and detail dialogs re-run the search, reselect
' the affected row and raise the global b_MEMBERSHIPS_CHANGED flag.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Language
Imports DRATATO.mod_Functions
Imports Infragistics.Documents.Excel
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Form whose search state is held in m_Filter and whose last result is held in m_dtResult, with
''' grdItems as the single display of that result.
''' </summary>
Public Class frm_MEM_ClanskeIskaznice_HISTORY
    ''' <summary>
    ''' Readable list of the active criteria, one per line, built by SetIspisFilter. It is shown in
    ''' lblResult, written to the top cell of the Excel export and passed to the printed report.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' Table from the last successful search. It stays Nothing until a search succeeds, and
    ''' printing refuses to run while it is Nothing or empty.
    ''' </summary>
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Filter supplied to the constructor. LoadFilter reads it once. SetFilter and the two picker
    ''' dialogs then rewrite its fields before each search.
    ''' </summary>
    Private m_Filter As DRATATO.BASE_FILTER
    ''' <summary>
    ''' Stays False through the constructor and most of Load. While it is False, the CheckedChanged
    ''' handlers fired by LoadFilter only toggle panels and do not open the picker dialogs.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' Styles the panels, titles and grid, runs SetControls, marks the form as loaded, maximizes it
    ''' and then searches once with the incoming filter.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles Me.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        Call SET_GUI_TITLE_MAIN(lblTitle)
        Call SET_GUI_TITLE_SMALL(lblTitle2)
        Call SET_GUI_TITLE_SMALL(lblTitle1)

        Me.BackColor = Var_Color_FormBackground

        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit

        Call SET_GUI_LABEL_VALUE(lblResult, True)
        Call SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        Call SET_GUI_LABEL_VALUE(lblCompany, False)

        ' Sets the same caption that LoadStaticStrings already set in the constructor.
        cbVrsta.Text = var_MEM_MembershipType

        ' Runs while m_FORM_LOADED is still False, so any checkbox changes made here cannot pop up
        ' a picker.
        SetControls()

        ' From here on, checking cbVrsta or cbCompany opens its selection dialog.
        m_FORM_LOADED = True
        Me.WindowState = FormWindowState.Maximized

        ' Initial search, so the grid is filled as soon as the form appears, using whatever
        ' LoadFilter restored.
        btnFind_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Prepares the date section and loads the global membership title and type lists when they are
    ''' missing.
    ''' </summary>
    Sub SetControls()
        Try
            ' Called directly only to make panDate visibility match cbDate, which LoadFilter may
            ' already have set.
            cbDate_CheckedChanged(Nothing, Nothing)
            ' This runs on Load, after the constructor's LoadFilter, so the pickers are set to
            ' today and three months ahead only when LoadFilter copied no dates from the filter.
            If cbDate.Checked = False Then
                dtEnd.Value = Now.AddMonths(3)
                dtStart.Value = Now
            End If
            ' The lists are fetched when either global is Nothing, so they load once per session.
            ' A failed load is only reported; the form still opens.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim oBase As New frm_BASE_DB_Get
                oBase.SetAction(ENUM_FIN_ACTIONS.FIN_DB_UCITAJ_CLANSKE_TIPOVE_TITLES, Nothing)
                oBase.ShowDialog()
                If oBase.isOK = False Then
                    MessageBox.Show(oBase.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' The loader dialog is disposed whether or not the load succeeded.
                oBase.Dispose()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Form-level shortcuts. Escape closes the form, F5 or Insert opens the add dialog and Ctrl
    ''' combinations go to ShowPrecaci. Any exception is swallowed silently.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnADD_Click(Nothing, Nothing)
            ElseIf e.Control = True Then
                Call ShowPrecaci(e)
            Else
                ' When ControlAceptText returns True for the active control, the arrow keys are
                ' left to that control.
                If DRATATO.mod_Functions.ControlAceptText(Me.ActiveControl) = True Then Exit Sub

                If e.KeyCode = Keys.Down Then
                    ' Down moves focus into the grid and steps to the next row, but only when the
                    ' grid is not focused yet, so the grid's own arrow handling is not doubled.
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    ' Up does the same, stepping to the previous row.
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
                    End If
                ElseIf e.KeyCode > 47 Then
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs)
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdUsers_DoubleClick(sender As Object, e As EventArgs)
        Try
            Dim mousePosition As System.Drawing.Point = System.Windows.Forms.Cursor.Position
            mousePosition = grdItems.PointToClient(mousePosition)
            Dim UIElement As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(mousePosition)

            If UIElement IsNot Nothing Then
                While UIElement IsNot Nothing
                    If UIElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit While
                    ElseIf UIElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf UIElement.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    Else
                    End If
                    UIElement = UIElement.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            Call btnFind_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the filter from the checkboxes. A criterion survives only when its box is checked
    ''' and, for type and company, a positive ID was chosen; otherwise its fields are reset to 0 and
    ''' "" so a stale choice is not sent. Example: cbCompany is checked but the picker was
    ''' cancelled, so CompanyID is 0 and it is cleared and left out of the description.
    ''' </summary>
    Sub SetFilter()

        Try
            ' Cleared first so the description holds only the criteria of this search.
            m_FilterIspis = ""

            If cbVrsta.Checked = True And m_Filter.CLANARINA_TIP_ID > 0 Then
                SetIspisFilter(var_MEM_MembershipType + ":  " + m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If

            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                SetIspisFilter(var_MEM_UmbrellaOrganisation + ": " + m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbDate.Checked Then
                ' Both ends are passed through the DateToMinHour and DateToMaxHour helpers before
                ' they are stored.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Izmjene od " + DateToString(dtStart.Value, False) + " do " + DateToString(dtEnd.Value, False))
            Else
                ' Nothing here is what LoadFilter treats as "no date range" when the filter is
                ' reused.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            ' cbBills is turned into INDEX 1 or 0 on the filter, and its caption is added to the
            ' description when it is on.
            If cbBills.Checked = True Then
                SetIspisFilter(cbBills.Text)
                m_Filter.INDEX = 1
            Else
                m_Filter.INDEX = 0
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one criterion to m_FilterIspis, adding a line break only when the text is not blank.
    ''' For example, "A" followed by "B" gives "A", newline, "B", while the first call adds no
    ''' leading break.
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis += vbNewLine
            End If
            m_FilterIspis += sMessage
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' m_Filter is assigned before LoadFilter because LoadFilter reads it. All of this runs before
    ''' Load, so m_FORM_LOADED is still False.
    ''' </summary>
    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER)
        ' This call is required by the designer.
        InitializeComponent()
        m_Filter = oFilter
        LoadFilter()
        ' Add any initialization after the InitializeComponent() call.
        Call LoadStaticStrings()
    End Sub
    ''' <summary>
    ''' Puts the language-dependent captions on the checkboxes, titles and buttons. A failure is
    ''' shown with a localized error title.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            cbVrsta.Text = var_MEM_MembershipType
            cbCompany.Text = var_MEM_UmbrellaOrganisation
            lblTitle1.Text = var_TIT_PostavkePretrage
            lblTitle2.Text = var_TIT_Rezultat
            btnClose.Text = var_BASE_BTN_CLOSE
            btnFind.Text = var_BASE_BTN_FIND
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the type and date criteria from the incoming filter into the controls and shows or
    ''' hides their panels. The company checkbox is not touched here.
    ''' </summary>
    Public Sub LoadFilter()
        Try

            ' A positive type ID turns the type section on and shows the stored name.
            If m_Filter.CLANARINA_TIP_ID > 0 Then
                cbVrsta.Checked = True
                panVrsta.Visible = True
                lblClanarinaTip.Text = m_Filter.CLANARINA_TIP
            Else
                cbVrsta.Checked = False
                panVrsta.Visible = False
            End If

            ' The date section is on whenever DateFrom differs from Nothing, which is the value
            ' SetFilter stores when dates are off.
            If m_Filter.DateFrom.Equals(Nothing) = False Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                ' DateTo is copied as it is, so the filter is expected to carry both ends whenever
                ' DateFrom is set.
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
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

            For Each column As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                column.Hidden = True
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Cell buttons in two columns. MEM_IDENTIFICATION opens the card detail. BL_LABEL reads BL_ID
    ''' from the active row and opens that bill.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "MEM_IDENTIFICATION" Then
                Call btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "BL_LABEL" Then
                Dim IDX As Integer = GetValue(grdItems.ActiveRow, "BL_ID")
                ShowBillDetail(IDX)
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hit-tests the cursor position and walks up the chain of UI element parents. Only when a cell
    ''' element is found does it open the detail and stop, so double-clicks on headers or empty grid
    ''' space do nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim mousePosition As System.Drawing.Point = System.Windows.Forms.Cursor.Position
            mousePosition = grdItems.PointToClient(mousePosition)
            Dim UIElement As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(mousePosition)

            If UIElement IsNot Nothing Then
                While UIElement IsNot Nothing
                    If UIElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit While
                    ElseIf UIElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf UIElement.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    Else
                    End If
                    ' Moves one level up. The loop ends once the top of the element chain is
                    ' passed.
                    UIElement = UIElement.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the grid opens the detail of the active row, the same as a double-click on a cell.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnDetail_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Applies colors, auto-fit, wrapped headers, the column chooser and the per-column captions,
    ''' widths, order and formats. It runs on every InitializeLayout and again whenever
    ''' cbColumnAdditional changes, so column visibility follows that box without a reload.
    ''' </summary>
    Sub SetDataGridAppearence()
        Try
            Call GridSettingsColors(grdItems, True)

            grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdItems.DisplayLayout.Bands(0).Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True

            ' Columns that pass cbColumnAdditional.Checked as an argument follow that checkbox.
            ' The others use fixed settings.
            Call GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 100, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", var_MEM_MemberCardNumber, 100, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "KORISNIK_PROMJENIO", "Korisnik izmjenio", 200, 2, Infragistics.Win.HAlign.Left, Nothing, False, cbColumnAdditional.Checked, 0, False, False, False, False)

            Call GridSettingsColumns(grdItems, "MEM_DATE_MODIFIED", "Datum" + vbNewLine + "izmjene", 90, 3, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            Call GridSettingsColumns(grdItems, "CompanyName", var_MEM_UmbrellaOrganisation, 150, 4, Infragistics.Win.HAlign.Left, Nothing, False, cbColumnAdditional.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "ContactName", var_MEM_Member, 150, 5, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "MTY_NAZIV", var_MEM_MembershipType, 150, 6, Infragistics.Win.HAlign.Left, Nothing)

            ' CInt of a Boolean gives -1 for True and 0 for False in VB, so this argument receives
            ' -1 or 0.
            Call GridSettingsColumns(grdItems, "MEM_DATE_VALIDITY_LJECNICKI", var_MEM_DateValidityMedical, 90, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, CInt(cbColumnAdditional.Checked), False, False, False, False)
            Call GridSettingsColumns(grdItems, "MEM_DATE_VALIDITY", var_MEM_DateValidity, 90, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Call GridSettingsColumns(grdItems, "MEM_DATE_SIGNEOUT", var_MEM_DateSignedOut, 90, 9, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, CInt(cbColumnAdditional.Checked), False, False, False, False)
            Call GridSettingsColumns(grdItems, "MEM_IS_ACTIVE", var_MEM_Activity, 90, 10, Infragistics.Win.HAlign.Left, Nothing, False, cbColumnAdditional.Checked, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "MEM_IZNOS", "Iznos", 90, 10, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grd_Items_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        SetDataGridAppearence()
    End Sub

    ''' <summary>
    ''' After the user changes a row filter, the item count in the grid caption is refreshed to
    ''' match the visible rows.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        Call SetHeader()
    End Sub
    ''' <summary>
    ''' Counts rows that pass the filter, not counting group-by rows. For example, 40 rows with a
    ''' filter leaving 7 shows 7. Errors are ignored, since the caption is only cosmetic.
    ''' </summary>
    Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " + grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the history query for the current filter. The old description is saved first, so if the
    ''' query fails m_FilterIspis goes back to what matches the rows still in the grid.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            Dim sPrevIspis As String = m_FilterIspis
            SetFilter()

            ' The query runs inside this modal dialog. ResObj carries the resulting DataTable and
            ' isOK reports success.
            Dim oBase As New frm_BASE_DB_Get
            oBase.SetAction(ENUM_FIN_ACTIONS.FIN_ISPIS_CLANSKE_ISKAZNICE_HISTORY, m_Filter)
            oBase.ShowDialog()
            If oBase.isOK Then
                m_dtResult = CType(oBase.ResObj, DataTable)
                ' Rebinding raises InitializeLayout, which re-applies SetDataGridAppearence to the
                ' new columns.
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                ' This count is Rows.Count of the new data. SetHeader later replaces it with the
                ' filtered count when a row filter changes.
                grdItems.Text = "Broj stavki u listi: " + grdItems.Rows.Count.ToString
                ' Focus goes to the grid so the arrow keys and Enter work on the results at once.
                Me.ActiveControl = grdItems
            Else
                ' On failure the grid, m_dtResult and lblResult keep the previous results.
                m_FilterIspis = sPrevIspis
                MessageBox.Show(oBase.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Disposed on both the success and failure paths.
            oBase.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The date panel is shown exactly when the date criterion is on. SetControls also calls this
    ''' to sync the initial state.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the card editor in mode 3 and picks the editor by local settings. CL_CARD_CRVENI_KRIS
    ''' is checked first, then MEM_HAVE_ZADUZENJA, and otherwise the plain editor is used, so the
    ''' first match wins.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try


            If G_Postavke_LOCAL.MEM_CARD_TYPE = ENUM_FIN_CARD_TYPE.CL_CARD_CRVENI_KRIS Then
                Dim oForm As New frm_MEM_ClanskaIskaznica_TELRETRA
                oForm.SetMode(3)
                oForm.ShowDialog()
                ' Only a saved change triggers a new search, selection of the new card by its ID
                ' in MEM_ID and the global change flag.
                If oForm.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oForm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            ElseIf G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                Dim oForm As New frm_MEM_ClanskaIskaznicaZaduzenja
                oForm.SetMode(3)
                oForm.ShowDialog()
                If oForm.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oForm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            Else
                Dim oForm As New frm_MEM_ClanskaIskaznica
                oForm.SetMode(3)
                oForm.ShowDialog()
                If oForm.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oForm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the active row's card by MEM_ID. Without an active row it does nothing.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs)
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub

            Dim IDX As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")
            If ShowMembershipCardlDetail(IDX) Then
                ' The grid is rebuilt by the search, so the row is found again by the same MEM_ID
                ' to keep the selection.
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, IDX, "MEM_ID")
                b_MEMBERSHIPS_CHANGED = True
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnIspis_Click(sender As Object, e As EventArgs)
    End Sub
    ' Export to Excel
    Private Sub btnExcel_Click(sender As Object, e As EventArgs)

        Try

            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim dlg As New Windows.Forms.SaveFileDialog
            Dim sFileName As String
            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If dlg.ShowDialog = DialogResult.OK Then
                sFileName = dlg.FileName
            Else
                Exit Sub
            End If
            UltraGridExcelExporter1.Export(grdItems, sFileName)


            Cursor.Current = Cursors.Default

            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & sFileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub
    ''' <summary>
    ''' Close button handler.
    ''' </summary>
    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            Dim SelectedID As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")
            Dim activeElement As New MEM_MembershipCard(SelectedID)
            activeElement.Delete()
            btnFind_Click(Nothing, Nothing)
            b_MEMBERSHIPS_CHANGED = True
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the type box after load opens the type picker straight away. Unchecking only hides
    ''' the panel, and SetFilter then drops the criterion.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(sender As Object, e As EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        If cbVrsta.Checked = True And m_FORM_LOADED Then
            Call btnListaClanarinaTip_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen name and ID into m_Filter only when the dialog returns OK and its grid has
    ''' an active row. A cancel leaves the previous choice, or ID 0.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click(sender As Object, e As EventArgs) Handles btnListaClanarinaTip.Click
        Try
            Dim sForm As New frm_MEM_ClanarinaTipLista(True)
            If sForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If sForm.grdImputs.ActiveRow Is Nothing = False Then
                    m_Filter.CLANARINA_TIP = sForm.CHOSED_NAME
                    lblClanarinaTip.Text = sForm.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = sForm.CHOSED_ID
                End If
            End If
            sForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the company criterion, with btnListComp_Click as the picker.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked = True And m_FORM_LOADED Then
            Call btnListComp_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Lists companies of type company_cl. A choice is taken only on OK with a positive ID, and the
    ''' dialog is disposed afterwards.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim oForm As New DRATATO.frm_BASE_CompanyList(DRATATO.ENUM_BASE_COMPANY_TYPE.company_cl, True, False)
            If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If oForm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = oForm.CHOSED_COMPANY_NAME
                    lblCompany.Text = oForm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = oForm.CHOSED_COMPANY_ID
                End If
            End If
            oForm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tracks whether the grid's filter row is switched on. Each click on btnFilter flips it.
    ''' </summary>
    Private FILTER_ACTIVE As Boolean = False
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            ' Turning filtering on shows a filter row that defaults to Contains matching. Turning
            ' it off also clears every band's column filters, so rows hidden earlier come back.
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE = True Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL

                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER

                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

                ' Clearing is needed because disabling AllowRowFiltering alone would leave the
                ' existing conditions in place.
                For Each band As Infragistics.Win.UltraWinGrid.UltraGridBand In grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the column settings so the optional columns follow the new checkbox state.
    ''' </summary>
    Private Sub cbColumnFitWindow_CheckedChanged(sender As Object, e As EventArgs) Handles cbColumnAdditional.CheckedChanged
        Call SetDataGridAppearence()
    End Sub

    ' Export to Excel
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Dim objWorkbook As Infragistics.Documents.Excel.Workbook
        Dim objWorksheet As Infragistics.Documents.Excel.Worksheet

        Try
            ' Users without export permission are returned without any message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim dlg As New Windows.Forms.SaveFileDialog
            Dim sFileName As String
            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If dlg.ShowDialog = DialogResult.OK Then
                sFileName = dlg.FileName
            Else
                Exit Sub
            End If
            ' Builds a workbook with one sheet. Row 0 holds the filter description and the grid is
            ' exported from row 1, column 0, so the rows sit below that description line.
            objWorkbook = New Workbook()
            objWorksheet = objWorkbook.Worksheets.Add("Izmjene")

            objWorksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' Infragistics font heights are given in twentieths of a point, so 300 is 15 points.
            objWorksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            objWorksheet.Rows(0).Cells(0).Value = m_FilterIspis
            Call UltraGridExcelExporter1.Export(grdItems, objWorksheet, 1, 0)
            objWorkbook.Save(sFileName)

            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & sFileName + vbNewLine + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Starting a process with the file path as FileName asks the shell to open the
                ' file with its associated program. The quoted path and /e are passed as
                ' arguments.
                Dim p As New System.Diagnostics.Process
                p.StartInfo.Arguments = Chr(34) & sFileName & Chr(34) & " /e"
                p.StartInfo.FileName = sFileName
                p.Start()
            End If

        Catch ex As Exception
            ' Any error, including a failed save, is shown in an information box and the cursor is
            ' reset.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Prints the last result. It stops with a message when no search has succeeded or the result
    ''' is empty.
    ''' </summary>
    Private Sub btnIspis_Click_1(sender As Object, e As EventArgs) Handles btnIspis.Click
        Try
            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The report dataset carries the rows, the filter description and the form title into
            ' MEM_IZV_ISKAZNICE_HISTOTY.
            Dim DS As New FIN_REPORT

            DS.DT_TIMPUT = m_dtResult
            DS.FILTER_ISPIS = m_FilterIspis
            DS.REPORT_TITLE = lblTitle.Text

            Dim oForm As New frm_Report()
            ' ShowReportPreview chooses between a modal preview in the viewer and direct printing
            ' of a LocalReport built by the same report routine.
            If My.Settings.ShowReportPreview Then

                oForm.MEM_IZV_ISKAZNICE_HISTOTY(oForm.rptViewer.LocalReport, DS)
                oForm.ShowDialog()
            Else

                Dim REP As New LocalReport
                oForm.MEM_IZV_ISKAZNICE_HISTOTY(REP, DS)

                Dim oPrint As New DRATATO.BASE_PrintReport
                oPrint.PrintReport(REP, 1, "", "")
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

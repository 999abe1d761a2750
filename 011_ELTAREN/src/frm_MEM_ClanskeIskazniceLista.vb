' Lists membership cards matching a search filter, shows them in an UltraGrid, and opens dialogs
' to add, view, delete, print or export cards. The caller passes a BASE_FILTER to the constructor.
' The form fills its controls from that filter, and SetFilter writes the controls back into it
' before every search. btnFind_Click sends the filter to frm_BASE_DB_Get and binds the returned
' DataTable to the grid. Binding fires InitializeLayout and InitializeRow, which set up the
' columns and the status cells. When an external card database path is set, btnAkcije runs a
' BackgroundWorker that pushes each listed card to the external systems. While it runs, a modal
' progress window is shown, and when it finishes the search is run again.
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mod_Functions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports ELTAREN.mod_Global_FIN

Public Class frm_MEM_ClanskeIskazniceLista
    ''' <summary>
    ''' Text description of the active filter, one condition per line. SetFilter builds it; it is
    ''' shown in lblResult and passed to the printed report.
    ''' </summary>
    Dim m_FilterIspis As String
    ''' <summary>
    ''' Rows from the last successful search. The grid, the report and the sync worker all read it.
    ''' It stays Nothing until the first search succeeds.
    ''' </summary>
    Dim m_dtResult As DataTable
    ''' <summary>
    ''' Filter received in the constructor. LoadFilter reads it into the controls, and the UI then
    ''' changes it in place: SetFilter and the two picker dialogs write to it before it is sent to
    ''' the data fetch.
    ''' </summary>
    Dim m_Filter As BASE_FILTER
    ''' <summary>
    ''' Stays False while the constructor and Load run, so that setting cbVrsta.Checked from the
    ''' saved filter does not open the picker dialogs.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Tracks whether the grid's filter row is on. btnFilter_Click flips it.
    ''' </summary>
    Dim FILTER_ACTIVE As Boolean = False
    ''' <summary>
    ''' Progress window for the sync run. The UI thread creates it after the worker has started, so
    ''' the worker events must cope with it being Nothing.
    ''' </summary>
    Dim _FRM_PROGRESS As frm_HELP_PROGRES


    ''' <summary>
    ''' Applies the shared colours and fonts to the panels, grid and labels, then runs SetControls.
    ''' m_FORM_LOADED is set only at the very end, so any checkbox events raised during setup do not
    ''' open dialogs.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        Me.BackColor = Var_Color_FormBackground
        Me.grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        Me.grdItems.Font = Var_Font_Mode_Edit

        SET_GUI_TEXTBOX(txtPartner, True, True, False)

        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        SET_GUI_LABEL_VALUE(lblCompany, False)

        ' The caption of the search box comes from user settings. SetFilter reuses the same text
        ' when it describes a search by name.
        statSearch.Text = My.Settings.CLAN_MEM_CONTACT
        cbVrsta.Text = var_MEM_MembershipType

        ttInfo.SetToolTip(btnADD, "Nova iskaznica (F5 ili Insert)")

        SetControls()
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Sets the starting state of the date filter. It loads the membership lookups if they are
    ''' missing, and it runs a search at once for users who may view all members.
    ''' </summary>
    Public Sub SetControls()
        Try

            ' Called with Nothing only to make panDate's visibility match the initial state of
            ' cbDate.
            cbDate_CheckedChanged(Nothing, Nothing)
            ' The default window runs from now to three months ahead. For example, opened on the
            ' 10th of a month, the end date is the 10th, three months later.
            dtEnd.Value = Now.AddMonths(3)
            dtStart.Value = Now

            ' Data action 413 loads the membership titles and types into globals, but only when
            ' either one is still Nothing. A failure is reported, and setup goes on.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(413, Nothing)
                frm.ShowDialog()
                If Not frm.isOK Then MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm.Dispose()
            End If

            ' Users without the view-all right get no automatic search, because btnFind_Click
            ' would reject their empty search text.
            If (G_Korisnik_Logged.USR_CLAN_VIEW_ALL_MEMBERS = True) Then btnFind_Click(Nothing, Nothing)
            ' The sync button only makes sense when an external card database path is configured.
            btnAkcije.Visible = G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH <> ""

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form-wide keyboard shortcuts. Escape closes the form and F5 or Insert adds a card. Control
    ''' combinations go to ShowPrecaci. Any other key is ignored while a text-accepting control is
    ''' active. Otherwise the arrow keys move into the grid and printable keys start a new search
    ''' text. Exceptions are swallowed.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If (e.KeyCode = Keys.Escape) Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnADD_Click(Nothing, Nothing)
            ElseIf e.Control = True Then
                ShowPrecaci(e)
            Else
                'Provjera da li je textbox control Active-->
                If ControlAceptText(Me.ActiveControl) = True Then Exit Try
                If e.KeyCode = Keys.Down Then
                    ' The grid is moved only when it is not already focused. When it is focused,
                    ' the grid handles the arrow key itself, and stepping here as well would skip
                    ' a row.
                    If Not grdItems.Focused Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.NextRow)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If Not grdItems.Focused Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.PrevRow)
                    End If
                ElseIf SearchKeyText(e) <> "" Then
                    If Not txtPartner.Focused Then
                        txtPartner.Focus()
                        ' Key codes for digits and letters equal their uppercase character codes,
                        ' so pressing "a" puts "A" into the search box; a number-pad digit is mapped
                        ' to its digit. The typed key replaces any
                        ' existing text, and the caret moves to the end.
                        txtPartner.Text = SearchKeyText(e)
                        txtPartner.Select(txtPartner.Text.Length, 0)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Makes the activated row also the selected row, so the highlight follows the keyboard.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Walks up from the UI element under the mouse. A double-click anywhere inside a data cell
    ''' opens the card detail. Headers and bare grid areas match no branch, so the walk goes on to
    ''' the parent until it runs out, and nothing opens.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim pnt As System.Drawing.Point = Cursor.Position
            pnt = grdItems.PointToClient(pnt)
            Dim UIElement As Infragistics.Win.UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pnt)
            If UIElement IsNot Nothing Then
                Do While Not UIElement Is Nothing
                    If UIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Return
                    ElseIf UIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf UIElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    UIElement = UIElement.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inside the search box, Down moves focus to the results and Enter runs the search.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartner.KeyDown
        'Provjera da li je pritisnuta tipka dolje!!
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Copies the search controls into m_Filter and rebuilds m_FilterIspis. A membership-type or
    ''' company condition counts only when its checkbox is ticked and an ID above zero has been
    ''' chosen; otherwise its ID, name and label are reset. Status is always included. Dates are set
    ''' only when cbDate is ticked.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' The description starts empty each time, so SetIspisFilter adds no newline before the
            ' first condition.
            m_FilterIspis = ""

            If txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = txtPartner.Text.Trim
                SetIspisFilter(My.Settings.CLAN_MEM_CONTACT & "  '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            ' Unticking cbVrsta does not clear the filter at once. The stale type is dropped here,
            ' at the next search.
            If (cbVrsta.Checked = True And m_Filter.CLANARINA_TIP_ID > 0) Then
                SetIspisFilter(var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If
            If (cbCompany.Checked = True And m_Filter.CompanyID > 0) Then
                SetIspisFilter(var_MEM_UmbrellaOrganisation & ": " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            ' The status filter is passed as the combo's selected index, not its text. The order
            ' of the combo items therefore has to match what the data fetch expects.
            m_Filter.INDEX = cmbStatus.SelectedIndex
            SetIspisFilter("Status: " & cmbStatus.Text)

            If cbDate.Checked Then
                ' The start and end dates from the pickers go through DateToMinHour and
                ' DateToMaxHour before being stored as the filter's range.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Datum valjanosti od " & DateToString(dtStart.Value, False) & " do " & DateToString(dtEnd.Value, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Adds one condition line to m_FilterIspis. For example, after "Status: X" a call with "A"
    ''' gives "Status: X", a line break, then "A". If the text so far is empty or only whitespace,
    ''' no line break is added.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbCrLf
            End If
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' m_Filter must be assigned before LoadFilter runs, because LoadFilter reads its fields and
    ''' calls Trim on FindString.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_Filter = oFilter
        LoadFilter()
        LoadStaticStrings()

    End Sub

    ''' <summary>
    ''' Fills the checkbox, title and button captions with the current language's strings.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            cbVrsta.Text = var_MEM_MembershipType
            cbCompany.Text = var_MEM_UmbrellaOrganisation
            lblTitle1.Text = var_TIT_Rezultat
            lblTitle2.Text = var_TIT_PostavkePretrage

            btnClose.Text = var_BASE_BTN_CLOSE
            btnDelete.Text = var_BASE_BTN_DELETE
            btnDetail.Text = var_BASE_BTN_DETAIL
            btnIspis.Text = var_BASE_BTN_PRINT
            btnExcel.Text = var_button_EXCEL
            btnFind.Text = var_BASE_BTN_FIND
        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the membership type, the status index and the search text from m_Filter. The
    ''' company condition is not restored here, so cbCompany keeps its initial state.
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
            cmbStatus.SelectedIndex = m_Filter.INDEX
            txtPartner.Text = m_Filter.FindString.Trim

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Layout settings that hide every column and then show a fixed set of company columns by key.
    ''' Indexing a column key that the bound table lacks throws, and the message is then shown.
    ''' </summary>
    Private Sub grdAccount_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        Try
            '*******GRID Rezultati po Analitici***********
            grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            grdItems.DisplayLayout.Bands(0).HeaderVisible = False
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = True
            grdItems.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black
            'Appearence-->
            grdItems.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.SystemColors.Control
            grdItems.DisplayLayout.CaptionAppearance.ForeColor = System.Drawing.SystemColors.Desktop
            'Postavke Headera-->
            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(36, 77, 113)
            grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10
            'Postavke Novog reda-->
            grdItems.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon
            'Selected ros-->
            grdItems.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            grdItems.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdItems.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold
            'Sakrij kolone-->
            Dim oCol As UltraGridColumn
            ' Every column is first disabled and hidden, so only the columns unhidden below are
            ' visible.
            Dim oEnum As ColumnEnumerator = grdItems.DisplayLayout.Bands(0).Columns.GetEnumerator
            While oEnum.MoveNext
                oCol = oEnum.Current
                oCol.CellActivation = Activation.Disabled
                oCol.CellAppearance.TextHAlign = HAlign.Left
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

            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("EMAIL").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("PHONE").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("WEB").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("FAX").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Hidden = False
            grdItems.UseOsThemes = DefaultableBoolean.False

            grdItems.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360

            grdItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' A cell button in the card number column opens the active row's detail, the same as a
    ''' double-click.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If (e.Cell.Column.Key = "MEM_IDENTIFICATION") Then
                btnDetail_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Same hit test as the other double-click handler, and this one is wired to the grid. Only a
    ''' double-click inside a data cell opens the detail. A double-click on a header or an empty
    ''' area falls through the loop and does nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pnt As System.Drawing.Point = Cursor.Position
            pnt = grdItems.PointToClient(pnt)
            Dim UIElement As Infragistics.Win.UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pnt)
            If UIElement IsNot Nothing Then
                Do While Not UIElement Is Nothing
                    If UIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Return
                    ElseIf UIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf UIElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    UIElement = UIElement.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        ' Enter on the grid opens the active card, which makes the grid usable from the keyboard
        ' alone.
        If e.KeyCode = Keys.Enter Then btnDetail_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs for each row as it is bound. It fills the unbound status columns that SetGridColumns
    ''' created: Aktivnost from MEM_IS_ACTIVE, Valjanost from the validity date, and SINC_OK from a
    ''' comparison of the validity and sync dates.
    ''' </summary>
    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            ' A null MEM_IS_ACTIVE leaves Aktivnost blank and uncoloured.
            If Not e.Row.Cells("MEM_IS_ACTIVE").Value.Equals(DBNull.Value) Then
                If e.Row.Cells("MEM_IS_ACTIVE").Value Then
                    e.Row.Cells("Aktivnost").Appearance.BackColor = Color.LightGreen
                    e.Row.Cells("Aktivnost").Value = "DA"
                Else
                    e.Row.Cells("Aktivnost").Appearance.BackColor = Color.LightPink
                    e.Row.Cells("Aktivnost").Value = "NE"
                End If
            End If

            If Not e.Row.Cells("MEM_DATE_VALIDITY").Value.Equals(DBNull.Value) Then
                ' Validity is judged only for active cards, so an inactive card's Valjanost cell
                ' stays empty.
                If Not e.Row.Cells("MEM_IS_ACTIVE").Value.Equals(DBNull.Value) AndAlso CBool(e.Row.Cells("MEM_IS_ACTIVE").Value) Then
                    ' The comparison is against today at midnight, so a card valid until today
                    ' still shows "DA", and one that ended yesterday shows "NE".
                    If e.Row.Cells("MEM_DATE_VALIDITY").Value >= New Date(Now.Year, Now.Month, Now.Day) Then
                        e.Row.Cells("Valjanost").Appearance.BackColor = Color.LightGreen
                        e.Row.Cells("Valjanost").Value = "DA"
                    Else
                        e.Row.Cells("Valjanost").Appearance.BackColor = Color.LightPink
                        e.Row.Cells("Valjanost").Value = "NE"
                    End If
                End If
            End If

            ' The sync flag is computed only when the external card database path is set. The
            ' SINC_OK column is shown under the same condition in SetDataGridAppearence.
            If G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH <> "" Then
                Dim dVALIDNOST As Date = GetValue(e.Row, "MEM_DATE_VALIDITY")
                Dim dVALIDNOST_SINC As Date = GetValue(e.Row, "MEM_DATE_VALIDITY_SINC")
                Dim dVALIDNOST_APP As Date = GetValue(e.Row, "MEM_DATE_API_RENVORIA_SINC")
                ' Without the EXTERNAL_CARD_APP_RENVORIA setting, the app date is set equal to the
                ' validity date. Only the MEM_DATE_VALIDITY_SINC date can then mark the row "NE".
                If G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA = "" Then dVALIDNOST_APP = dVALIDNOST

                If dVALIDNOST <> dVALIDNOST_SINC Or dVALIDNOST <> dVALIDNOST_APP Then
                    e.Row.Cells("SINC_OK").Appearance.BackColor = Color.MistyRose
                    e.Row.Cells("SINC_OK").Value = "NE"
                Else
                    e.Row.Cells("SINC_OK").Appearance.BackColor = Color.White
                    e.Row.Cells("SINC_OK").Value = "DA"
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the unbound string columns Aktivnost, Valjanost and SINC_OK the first time a layout is
    ''' built. On later layouts they already exist and are only unhidden. Any error is ignored
    ''' silently.
    ''' </summary>
    Sub SetGridColumns()

        Try

            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("Aktivnost") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("Aktivnost")
                grdItems.DisplayLayout.Bands(0).Columns("Aktivnost").DataType = GetType(System.String)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("Aktivnost").Hidden = False
            End If

            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("Valjanost") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("Valjanost")
                grdItems.DisplayLayout.Bands(0).Columns("Valjanost").DataType = GetType(System.String)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("Valjanost").Hidden = False
            End If


            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("SINC_OK") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("SINC_OK")
                grdItems.DisplayLayout.Bands(0).Columns("SINC_OK").DataType = GetType(System.String)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("SINC_OK").Hidden = False
            End If

        Catch ex As Exception
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every InitializeLayout, so on every new data source. It makes sure the unbound
    ''' columns exist, then sets caption, width, position, alignment and format for each column
    ''' through GridSettingsColumns. Some columns take their eighth argument from settings.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            SetGridColumns()

            GridSettingsColors(grdItems, True)

            If (cbColumnFitWindow.Checked = True) Then
                grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Else
                grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            End If

            grdItems.DisplayLayout.Bands(0).Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Override.RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            ' MEM_IS_ACTIVE drives the Aktivnost cell, so it is kept out of the column chooser.
            grdItems.DisplayLayout.Bands(0).Columns("MEM_IS_ACTIVE").ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
            Dim var As String = ""

            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("SINC_OK") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("SINC_OK")
                grdItems.DisplayLayout.Bands(0).Columns("SINC_OK").DataType = GetType(System.String)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("SINC_OK").Hidden = False
            End If

            var = G_POSTAVKE_MEMBERSHIP.OPTION_1_TEXT
            ' Each space in the option caption becomes a line break, so the header shows one word
            ' per line. For example, "Extra option" becomes "Extra" and "option" on two lines.
            var = var.Replace(" ", vbCrLf)

            GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", "Br. članske" + vbCrLf + "iskaznice", 120, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "CompanyName", var_MEM_UmbrellaOrganisation, 200, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "ContactName", var_MEM_Member, 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "MTY_NAZIV", "Vrsta članarine", 200, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "BIRTHDATE", var_MEM_Member + " - " + var_BASE_CONTACT_BIRTHDAY, 60, 4, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "Godina", var_MEM_Member + " - " + var_BASE_GODINA, 80, 5, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "OIB", var_MEM_Member + " - " + var_BASE_OIB, 80, 6, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "PRIMARY_ADDRESS_STREET", var_MEM_Member + " - " + var_BASE_STREET, 100, 7, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "PRIMARY_ADDRESS_CITY", var_MEM_Member + " - " + var_BASE_TOWN, 80, 8, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "PRIMARY_ADDRESS_POSTALCODE", var_MEM_Member + " - " + var_BASE_ZIP, 50, 9, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)

            ' The two calls differ only in the eighth argument, which depends on whether the
            ' EXTERNAL_CARD_APP_RENVORIA setting is empty.
            If (G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA = "") Then
                GridSettingsColumns(grdItems, "PHONE_MOBILE", var_MEM_Member + " - " + var_BASE_MOB, 140, 10, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            Else
                GridSettingsColumns(grdItems, "PHONE_MOBILE", var_MEM_Member + " - " + var_BASE_MOB, 140, 10, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            End If

            GridSettingsColumns(grdItems, "PHONE_WORK", var_MEM_Member + " - " + var_BASE_TEL, 80, 11, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "PHONE_HOME", var_MEM_Member + " - " + var_BASE_CONTACT_TEL_PRIVAT, 80, 12, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "TITLE", var_MEM_Member + " - " + var_BASE_CONTACT_TITLE, 100, 13, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "EMAIL", var_MEM_Member + " - " + var_BASE_MAIL, 100, 14, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "MEM_DATE_VALIDITY", "Datum valjanosti", 80, 15, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "MEM_DATE_VALIDITY_SINC", "Datum valjanosti -SINC SNACK", 80, 16, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "MEM_DATE_API_RENVORIA_SINC", "Datum valjanosti -SINC RENVORIA APP", 80, 17, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "SINC_OK", "Sinkroniziran", 50, 18, Infragistics.Win.HAlign.Center, Nothing, False, G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH <> "", 0, False, False, False, False)

            GridSettingsColumns(grdItems, "MEM_DATE_VALIDITY_LJECNICKI", var_MEM_DateValidityMedical, 100, 19, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, G_Postavke_LOCAL.MEM_SHOW_DATUM_VALIDITY_LJECNICKI, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "MEM_DATE_STARTED", "Datum upisa", 80, 20, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "MEM_DATE_SIGNEOUT", "Datum ispisa", 80, 21, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "HAVE_OPTION_1", var, 70, 22, Infragistics.Win.HAlign.Center, Nothing, False, G_POSTAVKE_MEMBERSHIP.OPTION_1_ACTIVE, 0, False, False, False, False)

            GridSettingsColumns(grdItems, "Valjanost", "Valjanost", 60, 23, Infragistics.Win.HAlign.Center, Nothing)
            GridSettingsColumns(grdItems, "Aktivnost", "Aktivnost", 60, 24, Infragistics.Win.HAlign.Center, Nothing)
            GridSettingsColumns(grdItems, "MEM_IZNOS", "Iznos", 100, 25, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "MEM_ID", "ID", 100, 26, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "GDPR", "GDPR", 80, 27, Infragistics.Win.HAlign.Center, Nothing, False, True, 0, False, False, False, False)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' InitializeLayout fires when the grid gets a new data source, so every search result gets the
    ''' full column setup again.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        SetDataGridAppearence()
    End Sub


    ''' <summary>
    ''' After the user changes a column filter, the caption is updated to count only the rows still
    ''' visible.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    Public Sub SetHeader()
        Try
            ' GetFilteredInNonGroupByRows counts only data rows that pass the filter and leaves
            ' out group-by header rows.
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the search. Users without the view-all right must type at least three characters: "ab"
    ''' is rejected, " abc " is accepted after trimming. SetFilter then refreshes m_Filter, data
    ''' action 417 fetches the rows, and the DataTable becomes the grid source. Many other handlers
    ''' call this to refresh the list after a change.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try

            If Not G_Korisnik_Logged.USR_CLAN_VIEW_ALL_MEMBERS Then
                If txtPartner.Text.Trim.Length < 3 Then
                    MessageBox.Show("Korisnik nema prava pretrage svih članova te je nužno unjeti tri znaka u pretragu !")
                    txtPartner.Focus()
                    Exit Sub
                End If
            End If
            SetFilter()

            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(417, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                ' The DataTable is kept in m_dtResult, so that printing and sync use the same rows
                ' the grid shows.
                m_dtResult = frm.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                ' Right after binding no column filter is active, so the plain row count is used
                ' here instead of the filtered count used by SetHeader.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString
                ActiveControl = grdItems
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the date pickers only when the date condition is enabled.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' MEM_CARD_TYPE 1 and MEM_HAVE_ZADUZENJA pick which card editor opens for a new card. If the
    ''' editor reports a change, the search runs again, the new card is selected by its ID in the
    ''' MEM_ID column, and the global membership-changed flag is set.
    ''' </summary>
    Private Sub btnADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD.Click
        Try

            If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                Dim frm As New frm_MEM_ClanskaIskaznica_TELRETRA
                frm.SetMode(3)
                frm.ShowDialog()
                If frm.IsChanged Then
                    btnFind_Click(Nothing, Nothing)
                    ' Selection has to come after btnFind_Click, because the search replaces the
                    ' grid's data source and drops the earlier selection.
                    GridRowSelect(grdItems, frm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            Else
                If G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                    Dim frm As New frm_MEM_ClanskaIskaznicaZaduzenja
                    frm.SetMode(3)
                    frm.ShowDialog()
                    If frm.IsChanged Then
                        btnFind_Click(Nothing, Nothing)
                        GridRowSelect(grdItems, frm.m_ClanskaIskaznica.ID, "MEM_ID")
                        b_MEMBERSHIPS_CHANGED = True
                    End If
                Else
                    Dim Frm As New frm_MEM_ClanskaIskaznica
                    Frm.SetMode(3)
                    Frm.ShowDialog()
                    If Frm.IsChanged Then
                        btnFind_Click(Nothing, Nothing)
                        GridRowSelect(grdItems, Frm.m_ClanskaIskaznica.ID, "MEM_ID")
                        b_MEMBERSHIPS_CHANGED = True
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the active row's card by MEM_ID. When the detail reports a change, the list is
    ''' reloaded and the same card is selected again by ID.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then

                Dim iID As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")

                If ShowMembershipCardlDetail(iID) Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, iID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints m_dtResult together with the filter description. The ShowReportPreview setting
    ''' decides between showing the report in a preview window and sending it straight to the
    ''' printer. An empty result only shows a notice.
    ''' </summary>
    Private Sub btnIspis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspis.Click
        Try
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_Report
            If My.Settings.ShowReportPreview Then
                frm.MEM_ISPIS_CLANARINE(frm.rptViewer.LocalReport, m_dtResult, m_FilterIspis)
                frm.ShowDialog()
            Else
                Dim rtpMy As New Microsoft.Reporting.WinForms.LocalReport()
                frm.MEM_ISPIS_CLANARINE(rtpMy, m_dtResult, m_FilterIspis)
                Dim prn As New BASE_PrintReport
                prn.PrintReport(rtpMy, 1, "", "")
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Users without the export right get no message; the method just returns. The exporter writes
    ''' the grid as displayed to the file chosen in the save dialog.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim file As String
            Dim dlg As New SaveFileDialog
            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                file = dlg.FileName
            Else
                Exit Sub
            End If

            Me.UltraGridExcelExporter1.Export(Me.grdItems, file)
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & file, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub btnClose_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then deletes the card behind the active row and reloads the list. The
    ''' error text is passed through GetErrorMessage, so the user sees a readable reason.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

                Dim iID As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")
                Dim oCard As New MEM_MembershipCard(iID)
                oCard.Delete()
                btnFind_Click(Nothing, Nothing)
                b_MEMBERSHIPS_CHANGED = True
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Ticking the box also opens the type picker at once, but only after the form has loaded.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        If cbVrsta.Checked And m_FORM_LOADED Then btnListaClanarinaTip_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The chosen type is kept only if the picker returns OK with a row active. Cancelling leaves
    ''' the previous choice in m_Filter.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaClanarinaTip.Click
        Try
            Dim frm As New frm_MEM_ClanarinaTipLista(True)
            If frm.ShowDialog() = DialogResult.OK Then
                If Not frm.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.CLANARINA_TIP = frm.CHOSED_NAME
                    lblClanarinaTip.Text = frm.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = frm.CHOSED_ID
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as cbVrsta: show the panel, and open the company picker on tick once the form
    ''' has loaded.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then btnListComp_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New DRATATO.frm_BASE_CompanyList(DRATATO.enumCompanyType.ComTypUmbrellaOrganization, True, False)
            If frm.ShowDialog() = DialogResult.OK Then
                ' A chosen ID of zero or less leaves the earlier company in place.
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

    ''' <summary>
    ''' Toggles the grid's filter row. Both branches set the same operator and filter UI, so turning
    ''' it back on looks the same. Turning it off also clears every column filter in every band, so
    ''' no rows stay hidden while the filter row is off.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                For Each oBand As UltraGridBand In grdItems.DisplayLayout.Bands
                    oBand.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cbColumnFitWindow_CheckedChanged(sender As Object, e As EventArgs) Handles cbColumnFitWindow.CheckedChanged
        ' Before the handle exists, the change is ignored. SetDataGridAppearence applies the same
        ' checkbox state when the layout is built.
        If (cbColumnFitWindow.IsHandleCreated = True) Then
            If (cbColumnFitWindow.Checked = True) Then
                grdItems.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Else
                grdItems.DisplayLayout.AutoFitStyle = AutoFitStyle.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the sync of all rows in m_dtResult and does nothing before the first search. A new
    ''' worker is assigned each time, and the Handles-bound events attach to whatever object the
    ''' WithEvents field holds.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        If m_dtResult Is Nothing Then Exit Sub
        bwSinc = New System.ComponentModel.BackgroundWorker

        bwSinc.WorkerSupportsCancellation = True
        bwSinc.WorkerReportsProgress = True
        ' The worker starts before the progress window exists. This is why bwSinc_ProgressChanged
        ' checks _FRM_PROGRESS for Nothing. Progress reported in that gap is dropped.
        bwSinc.RunWorkerAsync()

        _FRM_PROGRESS = New frm_HELP_PROGRES("", "Sinkronizacija iskaznica s SNACK sustavom!", 0, m_dtResult.Rows.Count, True)
        ' ShowDialog blocks here until the window closes, either when bwSinc_RunWorkerCompleted
        ' closes it or when the user cancels. A Cancel result asks the worker to stop.
        If _FRM_PROGRESS.ShowDialog = DialogResult.Cancel Then
            bwSinc.CancelAsync()
        End If

    End Sub

    ''' <summary>
    ''' For each row, FENSAVO_TELRAVO_SINC_SALE is called on the database at
    ''' EXTERNAL_SN_SNACK_DB_PATH, and it returns a sale number. A positive number is also pushed to
    ''' the card app when that setting is filled. The local sync date is updated when a sale was
    ''' made or the dates differ. One row's error does not stop the others.
    ''' </summary>
    Private Sub bwSinc_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwSinc.DoWork
        Dim iSAC As Integer
        Dim bSincON As Boolean = False
        Dim i As Integer
        Dim SN_MemIdentifikation As String = Nothing

        Try
            Dim daoLoc As New DAL_DB_CLANARINE(G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH)
            Dim daoGlo As New DAL_DB_CLANARINE(mod_Global.G_ConString)

            For i = 0 To m_dtResult.Rows.Count - 1
                ' Cancellation is checked only between rows, so the row in progress always
                ' finishes.
                If bwSinc.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If
                ' Reset for every row, so an API success on one card is not recorded against the
                ' next.
                bSincON = False
                Try
                    Dim MEM_ID As Integer = mod_Global.GetValue(m_dtResult.Rows(i), "MEM_ID")
                    SN_MemIdentifikation = mod_Global.GetValue(m_dtResult.Rows(i), "MEM_IDENTIFICATION")
                    Dim MEM_IS_ACTIVE As Boolean = mod_Global.GetValue(m_dtResult.Rows(i), "MEM_IS_ACTIVE")
                    Dim MEM_DATE_VALIDITY As Date = mod_Global.GetValue(m_dtResult.Rows(i), "MEM_DATE_VALIDITY")
                    Dim MEM_DATE_VALIDITY_SINC As Date = mod_Global.GetValue(m_dtResult.Rows(i), "MEM_DATE_VALIDITY_SINC")
                    Dim MTY_ID As Integer = mod_Global.GetValue(m_dtResult.Rows(i), "MEM_MTY_ID")
                    Dim MTY_NAZIV As String = mod_Global.GetValue(m_dtResult.Rows(i), "MTY_NAZIV")

                    ' The returned number becomes externalSaleID below, and a value above zero is
                    ' the condition for both the API push and the date update.
                    iSAC = daoLoc.FENSAVO_TELRAVO_SINC_SALE(SN_MemIdentifikation, MEM_IS_ACTIVE, MEM_DATE_VALIDITY, MTY_ID, MTY_NAZIV)

                    Try
                        If (mod_Global.G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" And iSAC > 0) Then

                            Dim daoApi As New cls_API_MEMPERSKIP_RENVORIA
                            Dim ApiRenvoria As New API_RENVORIA_SYNC
                            ApiRenvoria.user = New API_RENVORIA_user
                            ApiRenvoria.user.externalIdentifier = MEM_ID
                            ApiRenvoria.user.externalCardNumber = SN_MemIdentifikation
                            ApiRenvoria.user.isActive = MEM_IS_ACTIVE
                            ApiRenvoria.user.name = mod_Global.GetValue(m_dtResult.Rows(i), "ContactName")
                            ApiRenvoria.user.phone = mod_Global.GetValue(m_dtResult.Rows(i), "PHONE_MOBILE")

                            Dim oIteMemeberCard As New API_DULR_memberships
                            ' Expiry is sent as seconds since 1970-01-01 as text. For example, a
                            ' validity of one day after that moment gives "86400". A time of day
                            ' on the date can give a fractional value.
                            oIteMemeberCard.expDate = (MEM_DATE_VALIDITY - New DateTime(1970, 1, 1, 0, 0, 0, 0)).TotalSeconds.ToString
                            oIteMemeberCard.externalSaleID = iSAC.ToString
                            oIteMemeberCard.membershipType = MTY_ID
                            oIteMemeberCard.userExternalId = MEM_ID
                            ApiRenvoria.membership = New List(Of API_DULR_memberships)
                            ApiRenvoria.membership.Add(oIteMemeberCard)
                            bSincON = daoApi.SINC_Membership(ApiRenvoria, True)
                        End If

                        ' The update also runs when no sale was made but the validity and sync
                        ' dates differ. In that case bSincON is False.
                        If (iSAC > 0 Or MEM_DATE_VALIDITY <> MEM_DATE_VALIDITY_SINC) Then
                            Try
                                daoGlo.MEM_MEMBERSHIP_Update_DATE_VALIDITY_SINC(MEM_DATE_VALIDITY, MEM_ID, bSincON)
                            Catch ex As Exception
                                ' The error is re-thrown so that the enclosing handler shows it,
                                ' and the row's progress is still reported.
                                Throw New Exception(ex.Message, ex.InnerException)
                            End Try
                        End If

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' UserState is the number of rows done. For the third row (i = 2) it is 3,
                    ' measured against the maximum of Rows.Count given to the progress window.
                    bwSinc.ReportProgress(0, i + 1)

                Catch ex As Exception
                    ' This catch skips the row's progress report, and the card number is put in
                    ' the message so the failing card can be found.
                    Dim Poruka As String = "Iskaznica: " & SN_MemIdentifikation & vbCrLf
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(Poruka & ex.Message)
                End Try

            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Passes the count of rows done to the progress window, if it exists and is still open.
    ''' </summary>
    Private Sub bwSinc_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwSinc.ProgressChanged
        Try
            If _FRM_PROGRESS Is Nothing Then Exit Sub
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.SetProgres(e.UserState, 0)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes the progress window, which ends the ShowDialog call in btnAkcije_Click, then runs the
    ''' search again so the grid shows the new sync dates and SINC_OK flags.
    ''' </summary>
    Private Sub bwSinc_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwSinc.RunWorkerCompleted
        ' Under Mono a worker's completion comes to the launcher's first window thread, with nothing to check before this
        ' form's thread has made its progress window: it is handed on to this form's thread, which shows that window.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwSinc_RunWorkerCompleted), sender, e) : Exit Sub
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
            End If
            btnFind_Click(Nothing, Nothing)

        Catch ex As Exception

        End Try
    End Sub


End Class

' Shows measurement ranking results: the user sets filters for measurement type, membership type
' and date range, fetches matching rows into a grid, and can open details, add a measurement,
' print or export to Excel. The constructor takes a BASE_FILTER. SetControls and then LoadFilter
' copy its values into the controls. btnFind_Click later runs SetFilter, which reads the controls
' back into m_Filter and builds the printable summary m_FilterIspis, before the modal
' frm_BASE_DB_Get loads the data. The picker buttons write straight into m_Filter. In select mode,
' Enter and double-click confirm a row for the caller instead of opening its detail.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Public Class frm_MEM_MjerenjaRank

    ''' <summary>
    ''' Readable summary of the active filters, one criterion per line. It is rebuilt by SetFilter
    ''' on every search and passed to the printed report.
    ''' </summary>
    Dim m_FilterIspis As String
    ''' <summary>
    ''' Table from the last successful search. Printing reads this table, not the grid, so a failed
    ''' search leaves the previous table in place.
    ''' </summary>
    Dim m_dtResult As DataTable
    ''' <summary>
    ''' Filter received from the caller. LoadFilter, SetFilter and the picker dialogs all read and
    ''' change it, and btnFind_Click sends it to the database fetch.
    ''' </summary>
    Dim m_Filter As BASE_FILTER
    ''' <summary>
    ''' True when the form was opened for choosing a row. Double-click and Enter then call
    ''' btnOK_Click instead of btnDetail_Click.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False
    ''' <summary>
    ''' Outputs for the caller in select mode, filled by btnOK_Click just before the dialog closes
    ''' with OK.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    ''' <summary>
    ''' Guard for cbVrsta_CheckedChanged. It stays False while the constructor sets checkboxes, so
    ''' that setting them there does not open the picker dialog.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Applies the shared colours and label styles. The loaded flag is set last, so only checkbox
    ''' changes made by the user after this point open the membership-type picker.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles Me.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        SET_GUI_LABEL_VALUE(lblMjerenjeTip, False)
        m_FORM_LOADED = True
    End Sub
    ''' <summary>
    ''' Fills captions from the language variables. Any failure is shown in a message box and the
    ''' remaining captions are left unchanged.
    ''' </summary>
    Sub LoadStaticStrings()
        Try
            cbVrstaClanarine.Text = var_MEM_MembershipType
            lblTitle1.Text = var_TIT_PostavkePretrage
            lblTitle2.Text = var_TIT_Rezultat

            btnClose.Text = var_BASE_BTN_CLOSE
            btnExcel.Text = var_button_EXCEL
            btnFind.Text = var_BASE_BTN_FIND
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs before LoadFilter. The cbDate_CheckedChanged call syncs the date panel with its
    ''' checkbox, and both pickers default to today.
    ''' </summary>
    Sub SetControls()
        Try
            cbDate_CheckedChanged(Nothing, Nothing)
            dtEnd.Value = Now
            dtStart.Value = Now

            ' If either global membership list has not been loaded yet, the fetch dialog loads
            ' them first. On failure the error is shown, but construction still continues.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim frmD As New frm_BASE_DB_Get
                frmD.SetAction(413)
                frmD.ShowDialog()
                If frmD.isOK = False Then
                    MessageBox.Show(frmD.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frmD.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, F5 and Insert start adding a measurement, and Ctrl combinations go
    ''' to ShowPrecaci. Any other key is handled here only when the active control does not take
    ''' text input.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                Me.btnADD_Click(Nothing, Nothing)
            ElseIf e.Control = True Then
                ShowPrecaci(e)
            Else
                If ControlAceptText(Me.ActiveControl) = True Then Exit Sub 'ne analiziraj hotove kad je usnos teksta

                If e.KeyCode = Keys.Down Then
                    ' Down or Up moves focus into the grid and steps one row, but only when the
                    ' grid is not already focused; once focused, the grid handles the arrow keys
                    ' itself.
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.NextRow)
                    End If
                End If
                If e.KeyCode = Keys.Up Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(UltraGridAction.PrevRow)
                    End If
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
            Dim pt1 As Point = Cursor.Position
            pt1 = grdItems.PointToClient(pt1)

            Dim ui As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(pt1)
            If ui Is Nothing = False Then
                While ui Is Nothing = False

                    If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click(Nothing, Nothing)
                        Exit Sub
                    End If

                    If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf ui.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    ui = ui.Parent
                End While
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            grdItems.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Copies the received filter into the controls. A membership type counts as set only when its
    ''' id is positive, and a DateFrom equal to Nothing means no date range.
    ''' </summary>
    Sub LoadFilter()
        Try

            If m_Filter.CLANARINA_TIP_ID > 0 Then
                ' Setting Checked here raises cbVrsta_CheckedChanged. The picker stays closed
                ' because m_FORM_LOADED is still False during construction.
                cbVrstaClanarine.Checked = True
                panVrstaClanarine.Visible = True
                lblClanarinaTip.Text = m_Filter.CLANARINA_TIP
            Else
                cbVrstaClanarine.Checked = False
                panVrstaClanarine.Visible = False
            End If

            If m_Filter.DateFrom.Equals(Nothing) = False Then
                cbDateZaduzenja.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDateZaduzenja.Checked = False
                panDate.Visible = False
            End If

            ' A positive default measurement type from local settings always replaces the filter's
            ' type, and its name is looked up by id.
            If G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID > 0 Then
                lblMjerenjeTip.Text = GetMeasurementTypeByID_ID(G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID)
                m_Filter.VRSTA_ID = G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID
                m_Filter.VRSTA = lblMjerenjeTip.Text
                ' If the lookup returns no name, the stored default is reset to 0 in both the
                ' settings and the filter, so the same id is not tried again.
                If lblMjerenjeTip.Text = "" Then
                    G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID = 0
                    m_Filter.VRSTA_ID = 0
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the control state into m_Filter just before a search, and at the same time rebuilds
    ''' m_FilterIspis with one line per active criterion.
    ''' </summary>
    Sub SetFilter()
        Try
            m_FilterIspis = ""

            ' The measurement type line is always written, even when no type is chosen.
            SetIspisFilter(statMjerenjeVrsta.Text & ":  " & m_Filter.VRSTA)

            ' A membership type is applied only when its checkbox is ticked and an id was picked.
            ' In every other case it is cleared, so an earlier choice is not sent with the search.
            If cbVrstaClanarine.Checked And m_Filter.CLANARINA_TIP_ID > 0 Then
                SetIspisFilter(var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            End If

            If cbDateZaduzenja.Checked Then
                ' The picker values are normalised by DateToMinHour and DateToMaxHour before they
                ' are stored. The summary line shows the dates as formatted by DateToString.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Datum od " & DateToString(dtStart.Value) & " do " & DateToString(dtEnd.Value))
            Else
                ' Resetting both dates to Nothing marks the range as unused, which is the same
                ' test LoadFilter applies to DateFrom.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a line to m_FilterIspis, putting CR+LF in front only when text is already present.
    ''' Example: "" plus "A" gives "A", then adding "B" gives "A", CR+LF, "B".
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis += Chr(13) & Chr(10)
            m_FilterIspis += sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The order matters. SetControls resets the date pickers to today and LoadFilter then
    ''' overwrites them from the filter, so swapping the two calls would lose the filter's dates.
    ''' Select mode shows panSelect and hides pan2, and the opposite in normal mode.
    ''' </summary>
    Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        SetControls()
        LoadFilter()
        LoadStaticStrings()
        bIsSelectActive = bSelectMode

        If bSelectMode Then
            Me.panSelect.Visible = True
            Me.pan2.Visible = False
        Else
            Me.panSelect.Visible = False
            Me.pan2.Visible = True
        End If

    End Sub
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

            Dim col As UltraGridColumn
            For Each col In grdItems.DisplayLayout.Bands(0).Columns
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A cell button in the member card column opens the membership card detail of the active row.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "MEM_IDENTIFICATION" Then
                btnDetail_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the element under the cursor in grid coordinates and walks up its parent chain. The
    ''' action runs only if a cell element is found along the way, so double-clicks on headers or
    ''' empty grid area do nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pt1 As Point = Cursor.Position
            pt1 = grdItems.PointToClient(pt1)

            Dim ui As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(pt1)
            If ui Is Nothing = False Then
                While ui Is Nothing = False

                    If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Sub
                    End If

                    If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf ui.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    ui = ui.Parent
                End While
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enter in the grid does the same as a double-click on a cell: it confirms the row in select
    ''' mode and otherwise opens the detail.
    ''' </summary>
    Private Sub grdAccount_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        Else
        End If
    End Sub


    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the result columns whenever a new data source is bound. Each GridSettingsColumns
    ''' call gives the column key, caption, width, display position, alignment and, for dates and
    ''' amounts, a format string. Summaries appear in the group-by rows without a footer caption.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems)

            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.InGroupByRows

            GridSettingsColumns(grdItems, "MM_ID", "ID", 60, 0, Infragistics.Win.HAlign.Left, , True, True, 0, False, False, False, False)

            GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", var_MEM_MemberCardNumber, 100, 1, Infragistics.Win.HAlign.Left, , True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "ContactName", My.Settings.CLAN_MEM_CONTACT, 200, 2, Infragistics.Win.HAlign.Left)
            GridSettingsColumns(grdItems, "MMT_NAME", "Vrsta mjerenja", 200, 3, Infragistics.Win.HAlign.Left)
            GridSettingsColumns(grdItems, "MM_DATE_MIN", "Početni" & vbNewLine & "datum" & vbNewLine & "mjerenja", 100, 4, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "MM_IZNOS_MIN", "Početni" & vbNewLine & "iznos", 100, 5, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)

            GridSettingsColumns(grdItems, "MM_DATE_MAX", "Završni" & vbNewLine & "datum" & vbNewLine & "mjerenja", 100, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "MM_IZNOS_MAX", "Završni" & vbNewLine & "iznos", 100, 7, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)

            ' The percentage and absolute difference columns come from the query and are only
            ' formatted here.
            GridSettingsColumns(grdItems, "RAZLIKA_MJERENJA_PERCENTAGE", "Razlika" & vbNewLine & "mjerenja %", 100, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)

            GridSettingsColumns(grdItems, "RAZLIKA_MJERENJA", "Razlika" & vbNewLine & "mjerenja", 100, 9, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, True)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' SetFilter has to run first so that m_Filter matches the controls. On success the returned
    ''' table is stored and bound, the filter summary is shown, and the grid caption shows the row
    ''' count. On failure only the error message is shown, and the earlier results stay on screen.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            SetFilter()
            Dim OBJ As New frm_BASE_DB_Get

            OBJ.SetAction(436, m_Filter)
            OBJ.ShowDialog()

            If OBJ.isOK Then
                m_dtResult = OBJ.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.Count.ToString
            Else
                MessageBox.Show(OBJ.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            OBJ.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Also called with Nothing arguments from SetControls to bring the panel in line with the
    ''' checkbox.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDateZaduzenja.CheckedChanged
        panDate.Visible = cbDateZaduzenja.Checked
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the measurement editor in AddWithCopy mode, preloaded with the filter's membership
    ''' card when its id is positive. After a save, the search runs again and the new row is
    ''' selected by MM_ID.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs)
        Try
            Dim frmD As New frm_MEM_Mjerenje
            frmD.SetMode(ACTION_MODE.AddWithCopy)

            If Not (m_Filter.CLANSKA_ISKAZNICA_ID <= 0) Then
                Dim oClanskaISkaznica As New MEM_MembershipCard(m_Filter.CLANSKA_ISKAZNICA_ID)
                frmD.LoadClanskaIskaznica(oClanskaISkaznica)
            End If

            ' If the filter already has a measurement type, it is used directly. Otherwise the
            ' user must pick one, and cancelling that picker ends the add without opening the
            ' editor.
            If Not (m_Filter.VRSTA_ID <= 0) Then
                frmD.m_Mjerenje.MMT_ID = m_Filter.VRSTA_ID
                frmD.lblVrstaMjerenja.Text = m_Filter.VRSTA
                frmD.m_Mjerenje.MEASUERMENT_TYPE = m_Filter.VRSTA
                frmD.ShowDialog()
                If frmD.IsChanged = True Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, frmD.m_Mjerenje.ID, "MM_ID")
                End If
                frmD.Dispose()
            Else
                Dim frm11 As New frm_ITEM_LIST(True, ItemKind.Measurement_Type)
                If frm11.ShowDialog = Windows.Forms.DialogResult.OK Then

                    If Not frm11.grdItems.ActiveRow Is Nothing Then
                        frmD.m_Mjerenje.MMT_ID = frm11.CHOSED_ID
                        frmD.lblVrstaMjerenja.Text = frm11.CHOSED_NAME
                        frmD.m_Mjerenje.MEASUERMENT_TYPE = frm11.CHOSED_NAME
                        frmD.ShowDialog()
                        If frmD.IsChanged = True Then
                            btnFind_Click(Nothing, Nothing)
                            GridRowSelect(grdItems, frmD.m_Mjerenje.ID, "MM_ID")
                        End If
                        frm11.Dispose()
                        frmD.Dispose()
                    End If
                Else
                    frm11.Dispose()
                    frmD.Dispose()
                    Exit Sub
                End If
                frm11.Dispose()
                frmD.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the membership card detail for the MEM_ID of the active row. With no active row it
    ''' does nothing, and the result of ShowMembershipCardlDetail is not used.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs)

        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim intID As Integer = CInt(GetValue(grdItems.ActiveRow, "MEM_ID"))
                If ShowMembershipCardlDetail(intID) Then
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnIspis_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' The export needs the logged-in user's Excel permission. Cancelling the save dialog ends the
    ''' method before anything is written, and the grid is exported as currently displayed.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try

            If G_Korisnik_Logged.CanExportToExcell() = False Then Exit Sub

            Dim saveFileDialog_PATH As New SaveFileDialog
            Dim sFilePath As String
            With saveFileDialog_PATH
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If saveFileDialog_PATH.ShowDialog = Windows.Forms.DialogResult.OK Then
                sFilePath = saveFileDialog_PATH.FileName
            Else
                Exit Sub
            End If

            UltraGridExcelExporter1.Export(Me.grdItems, sFilePath)

            'vraćanje kursora na defaultni izgled
            Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFilePath, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Errors also reset the cursor and are shown in an information box, not an error box.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                Dim intID As Integer = CInt(GetValue(grdItems.ActiveRow, "MM_ID"))

                Dim oMjerenje As New MEM_Measurement(intID)
                oMjerenje.Delete()
                btnFind_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Publishes the active row's id and the selected rows for the caller. Setting DialogResult
    ''' closes the modal form with OK, and with no active row nothing happens.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "ZAD_ID"))
                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closing with Cancel leaves CHOSED_ID and CHOSED_ROWS unchanged.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnAutoZaduzenja_Click(sender As Object, e As EventArgs)
        Try
            Dim frm As New frm_MEM_ZaduzenjaAutomatic
            frm.ShowDialog()
            frm.Dispose()
            btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The membership type filter changes only when the picker returns OK with an active row. The
    ''' label and m_Filter are updated together, and cancelling keeps the previous choice.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click_1(sender As Object, e As EventArgs) Handles btnListaClanarinaTip.Click
        Try
            Dim frm As New frm_MEM_ClanarinaTipLista(True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.CLANARINA_TIP = frm.CHOSED_NAME
                    lblClanarinaTip.Text = frm.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = frm.CHOSED_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Ticking the box opens the picker right away, but only after Load, because the constructor
    ''' sets this box through LoadFilter.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(sender As Object, e As EventArgs) Handles cbVrstaClanarine.CheckedChanged
        panVrstaClanarine.Visible = cbVrstaClanarine.Checked
        If cbVrstaClanarine.Checked And m_FORM_LOADED Then btnListaClanarinaTip_Click_1(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same pattern for the measurement type: name, label and id are set together only on OK with
    ''' an active row.
    ''' </summary>
    Private Sub btnListaMjerenjaTip_Click(sender As Object, e As EventArgs) Handles btnListaMjerenjaTip.Click
        Dim frm As New frm_ITEM_LIST(True, ItemKind.Measurement_Type)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not frm.grdItems.ActiveRow Is Nothing Then
                m_Filter.VRSTA = frm.CHOSED_NAME
                lblMjerenjeTip.Text = frm.CHOSED_NAME
                m_Filter.VRSTA_ID = frm.CHOSED_ID
            End If
        End If
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' The report is built from the last fetched table and its filter summary, and an empty or
    ''' missing table stops the method with a notice. The ShowReportPreview setting decides between
    ''' a preview dialog and printing a separately built LocalReport straight away.
    ''' </summary>
    Private Sub btnIspis_Click_1(sender As Object, e As EventArgs) Handles btnIspis.Click

        Try
            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oReport As New FIN_REPORT
            oReport.DT_TIMPUT = m_dtResult
            oReport.FILTER_ISPIS = m_FilterIspis
            oReport.REPORT_TITLE = lblTitle.Text
            Dim frmRep As New frm_Report
            If My.Settings.ShowReportPreview = True Then
                frmRep.MEM_IZV_MJERENJA_RANK(frmRep.rptViewer.LocalReport, oReport)
                frmRep.ShowDialog()
            Else
                Dim bRepor As New Microsoft.Reporting.WinForms.LocalReport
                frmRep.MEM_IZV_MJERENJA_RANK(bRepor, oReport)
                Dim r As New BASE_PrintReport
                r.PrintReport(bRepor, 1)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub


End Class

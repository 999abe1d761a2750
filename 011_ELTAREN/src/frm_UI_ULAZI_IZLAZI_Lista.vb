' Lists visit records in grdImputs, filtered by a search text, membership type, member card,
' status and an optional date range. btnFind_Click is the refresh path: SetFilter copies the
' controls into m_Filter and builds a readable filter summary. It then runs the load through a
' modal frm_BASE_DB_Get and binds the returned DataTable. Add, detail and delete open an item
' dialog or delete directly, then refresh and reselect the row. The public flags tell the caller
' that something changed. A separate sync reads an external activity log into m_DT_RESULT and
' pushes each row to the database on bwSinc while a progress dialog counts rows.
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Public Class frm_UI_ULAZI_IZLAZI_Lista

    ''' <summary>
    ''' Rebuilt from empty by every SetFilter call, one line per active criterion. It is shown in
    ''' lblResult only after a successful load and is copied into the printed report.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' Replaced only when the load dialog reports isOK, so a failed search leaves the previous rows
    ''' in place. btnPrint reads it.
    ''' </summary>
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Shared by the filter controls, the picker dialogs and the load action. The picked card and
    ''' type IDs survive SetFilter only while their checkbox is checked.
    ''' </summary>
    Private m_Filter As BASE_FILTER

    ''' <summary>
    ''' Read by the caller after the form closes. Add, detail and delete set bIsChanged; only add
    ''' sets bIsItemAdded and m_AddedItem.
    ''' </summary>
    Public bIsChanged As Boolean = False
    Public bIsItemAdded As Boolean = False
    Public m_AddedItem As UI_Item

    ''' <summary>
    ''' Stays False until the end of Load. Checkbox changes made before then, for example by
    ''' LoadFilter in the filter constructor, therefore do not pop up the picker dialogs.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Created in btnAkcije_Click, updated by bwSinc_ProgressChanged and closed by
    ''' bwSinc_RunWorkerCompleted.
    ''' </summary>
    Private _FRM_PROGRESS As frm_HELP_PROGRES
    ''' <summary>
    ''' External activity-log rows for the sync. It is separate from m_dtResult, which holds the
    ''' visit list.
    ''' </summary>
    Private m_DT_RESULT As DataTable
    ''' <summary>
    ''' Written by bwSinc_DoWork and read on completion to decide whether the last-sync date may
    ''' advance.
    ''' </summary>
    Private m_SINC_OK As Boolean
    ''' <summary>
    ''' Styling runs first, then the checkbox captions take the configured membership labels. The
    ''' initial search fills the grid from whatever m_Filter already holds. m_FORM_LOADED is set
    ''' last so that earlier checkbox events do not open pickers.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.pan1.BackColor = mod_Global.Var_Color_PanelBackground
        Me.pan2.BackColor = mod_Global.Var_Color_PanelBackground
        Me.Pan4.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground

        mod_GUI.SET_GUI_TITLE_MAIN(Me.lblTitle)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle2)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle1)

        Me.BackColor = mod_Global.Var_Color_FormBackground
        Me.grdImputs.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        Me.grdImputs.Font = mod_Global.Var_Font_Mode_Edit

        mod_GUI.SET_GUI_TEXTBOX(Me.txtPartner, True, True, False)

        mod_GUI.SET_GUI_LABEL_VALUE(Me.lblResult, True)

        mod_GUI.SET_GUI_LABEL_VALUE(Me.lblCLANSKA_ISKAZNICA, False)
        mod_GUI.SET_GUI_LABEL_VALUE(Me.lblClanarinaTip, False)

        Me.cbClanskaIskaznica.Text = var_MEM_MemberCardNumber
        Me.cbVrsta.Text = var_MEM_MembershipType

        SetControls()

        ' Runs the same search as the Find button, so the form opens with the list already loaded.
        Me.btnFind_Click(Nothing, Nothing)

        Me.ttInfo.SetToolTip(Me.btnADD, "Nova posjeta (F5 ili Insert)")
        m_FORM_LOADED = True
    End Sub

    Public Sub SetControls()
        Try
            ' The sync button is shown only when an external database path is configured, that is,
            ' when the path is not an empty string.
            Me.btnAkcije.Visible = (Not G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = "")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Form-level key routing. Escape closes the form and F5 or Insert adds a visit. Ctrl
    ''' combinations go to the shortcut helper. Other keys are left alone when the active control
    ''' accepts text. Otherwise arrows move into the grid, printable keys start a search in
    ''' txtPartner, and Delete or Backspace clear it. Exceptions are ignored.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnAdd_Click(Nothing, Nothing)
            ElseIf e.Control Then
                mod_Functions.ShowPrecaci(e)
            Else
                If DRATATO.mod_Functions.ControlAceptText(Me.ActiveControl) Then Exit Sub

                If e.KeyCode = Keys.Down Then
                    If Not Me.grdImputs.Focused Then
                        Me.grdImputs.Focus()
                        ' Focus must move first so that the row action applies to the grid the
                        ' user is now in.
                        Me.grdImputs.PerformAction(UltraGridAction.NextRow)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If Not Me.grdImputs.Focused Then
                        Me.grdImputs.Focus()
                        Me.grdImputs.PerformAction(UltraGridAction.PrevRow)
                    End If
                ElseIf SearchKeyText(e) <> "" Then
                    If Not Me.txtPartner.Focused Then
                        Me.txtPartner.Focus()
                        ' Replaces any previous search text with the typed character and puts the
                        ' caret after it, so typing continues naturally.
                        Me.txtPartner.Text = SearchKeyText(e)
                        Me.txtPartner.Select(Me.txtPartner.Text.Length, 0)
                    End If
                ElseIf e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
                    If Not Me.txtPartner.Focused Then
                        Me.txtPartner.Text = ""
                        Me.txtPartner.Focus()
                    End If
                End If

                ' After a routed key, an active row is guaranteed whenever rows exist, so Enter
                ' and detail have a target.
                If grdImputs.ActiveRow Is Nothing And grdImputs.Rows.Count > 0 Then
                    grdImputs.Rows(0).Activate()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.grdImputs.ActiveRow.Selected = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim pt As Point = Cursor.Position
            pt = Me.grdImputs.PointToClient(pt)
            Dim element As UIElement = Me.grdImputs.DisplayLayout.UIElement.ElementFromPoint(pt)
            If element IsNot Nothing Then
                Do While element IsNot Nothing
                    If element.GetType Is GetType(CellUIElement) Then
                        Me.btnDetail_Click(Nothing, Nothing)
                        Exit Do

                    ElseIf element.GetType Is GetType(HeaderUIElement) Then

                    ElseIf element.Control.GetType Is GetType(UltraGrid) Then

                    End If
                    element = element.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Down hands focus to the grid and Enter runs the search without clicking Find.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartner.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.grdImputs.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Each criterion either keeps its value and adds a summary line, or is cleared in m_Filter.
    ''' Type and card count only when their box is checked and an ID above 0 was picked. Unchecking
    ''' wipes the ID and label, so re-checking needs a new pick. Example: the text "  Ana " gives
    ''' FindString "Ana" and the line caption:  'Ana'.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""
            If Me.txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = Me.txtPartner.Text.Trim
                SetIspisFilter(My.Settings.CLAN_MEM_CONTACT & ":  '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            If Me.cbVrsta.Checked And m_Filter.CLANARINA_TIP_ID > 0 Then
                SetIspisFilter(var_MEM_MembershipType & ":  " & m_Filter.CLANARINA_TIP)
            Else
                m_Filter.CLANARINA_TIP_ID = 0
                m_Filter.CLANARINA_TIP = ""
                Me.lblClanarinaTip.Text = ""
            End If

            If Me.cbClanskaIskaznica.Checked And m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                SetIspisFilter(var_MEM_MemberCardNumber & ":  " & m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION)
            Else
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
                Me.lblCLANSKA_ISKAZNICA.Text = ""
            End If

            ' Status is always part of the filter, stored as the combo's index, and always appears
            ' in the summary.
            m_Filter.INDEX = Me.cmbStatus.SelectedIndex
            SetIspisFilter("Status: " & Me.cmbStatus.Text)


            If Me.cbDate.Checked Then
                ' The dates widen to whole days, so choosing the same day for start and end still
                ' covers that entire day.
                m_Filter.DateFrom = DateToMinHour(Me.dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(Me.dtEnd.Value)
                SetIspisFilter("Datum valjanosti od " & DateToString(Me.dtStart.Value, False) & " do " & DateToString(Me.dtEnd.Value, False))
            Else
                ' MinValue in both fields means no date criterion; LoadFilter uses the same test
                ' to leave the date box unchecked.
                m_Filter.DateFrom = DateTime.MinValue
                m_Filter.DateTo = DateTime.MinValue
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A newline is added only when text already exists, so the first line has no leading break.
    ''' Example: "" plus "Status: X" gives "Status: X", and adding "A" then gives "Status: X" and
    ''' "A" on two lines.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis & vbNewLine
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()

        ' Without a supplied filter, the status combo starts at index 1 and the filter object is
        ' empty.
        Me.cmbStatus.SelectedIndex = 1
        m_Filter = New BASE_FILTER

    End Sub
    ''' <summary>
    ''' Uses the caller's filter object and pushes it into the controls before Load runs. Load later
    ''' changes only the checkbox captions and then searches with this filter.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER)
        InitializeComponent()
        Me.lblTitle.Text = "Lista posjeta"
        m_Filter = oFilter
        SetControls()
        LoadFilter()
        Me.btnADD.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirrors m_Filter into the controls. The card box and panel follow CLANSKA_ISKAZNICA_ID &gt;
    ''' 0, and the date box follows DateFrom not being MinValue; DateTo is copied only together with
    ''' DateFrom. Setting Checked fires the CheckedChanged handlers, but they do not open pickers
    ''' before the form has loaded.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                Me.cbClanskaIskaznica.Checked = True
                Me.panCLANSKA_ISKAZNICA.Visible = True
                Me.lblCLANSKA_ISKAZNICA.Text = m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION
            Else
                Me.cbClanskaIskaznica.Checked = False
                Me.panCLANSKA_ISKAZNICA.Visible = False
            End If

            If Not m_Filter.DateFrom.Equals(DateTime.MinValue) Then
                Me.cbDate.Checked = True
                Me.panDate.Visible = True
                Me.dtStart.Value = m_Filter.DateFrom
                Me.dtEnd.Value = m_Filter.DateTo
            Else
                Me.cbDate.Checked = False
                Me.panDate.Visible = False
            End If

            ' An index outside the combo's items throws, and the catch below reports it.
            Me.cmbStatus.SelectedIndex = m_Filter.INDEX

            Me.txtPartner.Text = m_Filter.FindString.Trim
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        Try
            Me.grdImputs.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            Me.grdImputs.DisplayLayout.Bands(0).HeaderVisible = False
            Me.grdImputs.DisplayLayout.Bands(0).ColHeadersVisible = True
            Me.grdImputs.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            Me.grdImputs.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black


            Me.grdImputs.DisplayLayout.CaptionAppearance.BackColor = SystemColors.Control
            Me.grdImputs.DisplayLayout.CaptionAppearance.ForeColor = SystemColors.Desktop
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(36, 77, 113)
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            Me.grdImputs.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            Me.grdImputs.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon

            Me.grdImputs.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            Me.grdImputs.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black

            Me.grdImputs.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            Me.grdImputs.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold

            '********************podešavanje kolona********************************
            Dim col As UltraGridColumn
            For Each col In Me.grdImputs.DisplayLayout.Bands(0).Columns
                col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                col.Hidden = True
            Next

            Me.grdImputs.DisplayLayout.Bands(0).ColHeaderLines = 2

            Me.grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Header.VisiblePosition = 0

            Me.grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Header.Caption = "Naziv firme"
            Me.grdImputs.DisplayLayout.Bands(0).Columns("EMAIL").Header.Caption = "e-Mail"
            Me.grdImputs.DisplayLayout.Bands(0).Columns("PHONE").Header.Caption = "Telefon"
            Me.grdImputs.DisplayLayout.Bands(0).Columns("COMPANY_MB").Header.Caption = "Matični broj"

            Me.grdImputs.DisplayLayout.Bands(0).Columns("WEB").Header.Caption = "WEB"
            Me.grdImputs.DisplayLayout.Bands(0).Columns("FAX").Header.Caption = "FAX"
            Me.grdImputs.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Header.Caption = "Ulica"
            Me.grdImputs.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Header.Caption = "Grad"

            Me.grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Hidden = False
            Me.grdImputs.DisplayLayout.Bands(0).Columns("EMAIL").Hidden = False
            Me.grdImputs.DisplayLayout.Bands(0).Columns("PHONE").Hidden = False
            Me.grdImputs.DisplayLayout.Bands(0).Columns("WEB").Hidden = False
            Me.grdImputs.DisplayLayout.Bands(0).Columns("FAX").Hidden = False
            Me.grdImputs.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Hidden = False
            Me.grdImputs.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Hidden = False

            Me.grdImputs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]


            Me.grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360

            Me.grdImputs.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Two cell-button columns are handled here. UI_ID opens the visit detail for the active row.
    ''' MEM_IDENTIFICATION opens the member card using the clicked row's UI_MEM_ID.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdImputs.ClickCellButton
        Try
            If e.Cell.Column.Key = "UI_ID" Then
                Me.btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "MEM_IDENTIFICATION" Then
                Dim MEM_ID As Integer = GetValue(e.Cell.Row, "UI_MEM_ID")

                mod_Functions.ShowMembershipCardlDetail(MEM_ID)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hit-tests the cursor and walks up the UI element parents. Only a cell somewhere in that
    ''' chain opens the detail; double-clicks on headers or empty grid area climb to the root and do
    ''' nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdImputs.DoubleClick
        Try
            Dim pt As Point = Cursor.Position
            pt = Me.grdImputs.PointToClient(pt)
            Dim element As UIElement = Me.grdImputs.DisplayLayout.UIElement.ElementFromPoint(pt)
            If element IsNot Nothing Then
                Do While element IsNot Nothing
                    If element.GetType Is GetType(CellUIElement) Then
                        Me.btnDetail_Click(Nothing, Nothing)
                        Exit Do

                    ElseIf element.GetType Is GetType(HeaderUIElement) Then

                    ElseIf element.Control.GetType Is GetType(UltraGrid) Then

                    End If
                    element = element.Parent
                Loop
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdImputs.KeyDown
        ' Enter in the grid opens the detail of the active row.
        If e.KeyCode = Keys.Enter Then Me.btnDetail_Click(Nothing, Nothing)
    End Sub
    Private Sub grdAccount_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdImputs.InitializeRow
        Try
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a new data source is bound. The visible columns depend on REGISTER_ONLY_ENTERANCE:
    ''' in that mode only the entry date is shown, in day format. Otherwise entry and exit times
    ''' appear with hours and minutes, plus the duration column. The note column wraps its text and
    ''' grows the row height.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdImputs.InitializeLayout
        Try
            ' Color Setings
            mod_GUI.GridSettingsColors(Me.grdImputs, True)

            Me.grdImputs.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' These two keys are the columns whose cell buttons grdImputs_ClickCellButton reacts
            ' to.
            mod_GUI.GridSettingsColumns(Me.grdImputs, "UI_ID", "ID posjete", 100, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MEM_IDENTIFICATION", "Br. članeke" & vbNewLine & "iskaznice", 120, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)

            mod_GUI.GridSettingsColumns(Me.grdImputs, "ContactName", My.Settings.CLAN_MEM_CONTACT, 200, 2, Infragistics.Win.HAlign.Left, Nothing)

            mod_GUI.GridSettingsColumns(Me.grdImputs, "UI_DESCRIPTION", "Napomena", 200, 3, Infragistics.Win.HAlign.Left, Nothing)

            If G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE Then
                mod_GUI.GridSettingsColumns(Me.grdImputs, "UI_DATE_START", "Datum", 120, 4, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Else
                mod_GUI.GridSettingsColumns(Me.grdImputs, "UI_DATE_START", "Ulazak", 120, 4, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
                mod_GUI.GridSettingsColumns(Me.grdImputs, "UI_DATE_END", "Izlazak", 120, 5, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
                mod_GUI.GridSettingsColumns(Me.grdImputs, "TIME_ELAPSED", "Trajanje" & vbNewLine & "sati", 100, 6, Infragistics.Win.HAlign.Right, Nothing)
            End If

            Me.grdImputs.DisplayLayout.Bands(0).Columns("UI_DESCRIPTION").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdImputs.DisplayLayout.Bands(0).Columns("UI_DESCRIPTION").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdImputs.DisplayLayout.Bands(0).Columns("UI_DESCRIPTION").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdImputs.DisplayLayout.Bands(0).Columns("UI_DESCRIPTION").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The central refresh, called from Load, Enter in the search box, add, detail, delete and sync
    ''' completion. SetFilter runs first so the summary matches the filter sent to the load. On
    ''' failure the grid and lblResult keep their previous content and the error text from the load
    ''' dialog is shown.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            SetFilter()


            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(FinAction.UI_LoadData_By_Filter_DT, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                m_dtResult = frm.ResObj
                Me.grdImputs.DataSource = m_dtResult
                Me.lblResult.Text = m_FilterIspis
                ' Counted after binding, so the caption reflects the newly loaded top-level rows.
                Me.grdImputs.Text = "Broj stavki u listi: " & Me.grdImputs.Rows.Count.ToString
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        ' Only toggles the panel; the date values are read later, by SetFilter.
        Me.panDate.Visible = Me.cbDate.Checked
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Opens the new-visit dialog in mode 3 and preloads the card from the filter, which is 0 when
    ''' no card is filtered. The dialog type follows REGISTER_ONLY_ENTERANCE, matching
    ''' btnDetail_Click. After a save it sets the flags, refreshes, and selects the new row by its
    ''' ID.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnADD.Click
        Try

            If G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE Then
                Dim itm As New frm_UI_Item_NoEnd


                itm.SetMode(3)
                itm.LoadClanskaIskaznica(m_Filter.CLANSKA_ISKAZNICA_ID)
                itm.ShowDialog()
                If itm.bIsChanged Then

                    m_AddedItem = itm.m_UI_Item
                    Me.bIsChanged = True
                    Me.bIsItemAdded = True
                    btnFind_Click(Nothing, Nothing)


                    ' The row is selected only after the refresh, because the search runs over the
                    ' newly bound rows.
                    GridRowSelect(grdImputs, itm.m_UI_Item.ID, "UI_ID")

                    ' Only in entry-only mode with card type 1 does the user decide whether this
                    ' visit also updates the membership card.
                    If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                        If MessageBox.Show("Da li želite broj davanja povisit za jedan te datum zadnjeg davanja postaviti na datum posjete?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Reloads the card by the visit's MEM_ID, raises the count by one (for
                            ' example 4 becomes 5) and sets the date to the visit's start. It
                            ' saves through the MEMBERSHIP_UPDATE action.
                            Dim oMembership As New MEM_MembershipCard(itm.m_UI_Item.MEM_ID)

                            oMembership.POSJETE_COUNT = oMembership.POSJETE_COUNT + 1
                            oMembership.DATE_VALIDITY_LJECNICKI = itm.m_UI_Item.DATUM_START

                            Dim frm = New frm_BASE_DB_Get
                            frm.SetAction(FinAction.MEMBERSHIP_UPDATE, oMembership)
                            frm.ShowDialog()
                            If Not frm.isOK Then
                                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                            frm.Dispose()
                        End If


                    End If
                End If

            Else

                Dim itm As New frm_UI_Item_AUTO
                itm.SetMode(3)

                itm.LoadClanskaIskaznica(m_Filter.CLANSKA_ISKAZNICA_ID)


                itm.ShowDialog()

                If itm.bIsChanged Then
                    m_AddedItem = itm.m_UI_Item
                    Me.bIsChanged = True
                    Me.bIsItemAdded = True
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdImputs, itm.m_UI_Item.ID, "UI_ID")
                End If


            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' With no active row, nothing happens. The visit is reloaded by the row's UI_ID and opened in
    ''' the dialog type that matches the mode. After a save it refreshes and reselects by ID; unlike
    ''' add, bIsItemAdded stays unchanged.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE Then
                If Not Me.grdImputs.ActiveRow Is Nothing Then
                    Dim oItem As New UI_Item(GetValue(Me.grdImputs.ActiveRow, "UI_ID"))

                    Dim frm As New frm_UI_Item_NoEnd
                    frm.LoadData(oItem)
                    frm.ShowDialog()
                    If frm.bIsChanged Then
                        Me.bIsChanged = True

                        btnFind_Click(Nothing, Nothing)

                        GridRowSelect(grdImputs, frm.m_UI_Item.ID, "UI_ID")

                    End If


                End If
            Else
                If Not Me.grdImputs.ActiveRow Is Nothing Then
                    Dim oItem As New UI_Item(GetValue(Me.grdImputs.ActiveRow, "UI_ID"))

                    Dim frm As New frm_UI_Item_AUTO
                    frm.LoadData(oItem)
                    frm.ShowDialog()
                    If frm.bIsChanged Then
                        Me.bIsChanged = True

                        btnFind_Click(Nothing, Nothing)

                        GridRowSelect(grdImputs, frm.m_UI_Item.ID, "UI_ID")

                    End If


                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            ' Users without export permission get no dialog or message.
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            Dim saveFileDialog1 As New SaveFileDialog()
            Dim myStream As String


            With saveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                myStream = saveFileDialog1.FileName
            Else : Exit Sub
            End If

            ' Exports the grid as currently laid out, so hidden columns and the current grouping
            ' follow the display.
            UltraGridExcelExporter1.Export(Me.grdImputs, myStream)
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & myStream, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes by the active row's UI_ID without opening an item
    ''' dialog, and refreshes. Errors go through GetErrorMessage and appear as an info box.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If Not Me.grdImputs.ActiveRow Is Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                Dim IDitem As Integer = GetValue(Me.grdImputs.ActiveRow, "UI_ID")

                Dim oUIitem As New UI_Item(IDitem)
                oUIitem.Delete()

                Me.bIsChanged = True
                btnFind_Click(Nothing, Nothing)

            End If

        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box after load opens the card picker at once. Unchecking only hides the panel;
    ''' SetFilter clears the stored card on the next search.
    ''' </summary>
    Private Sub cbClanskaIskaznica_CheckedChanged(sender As Object, e As EventArgs) Handles cbClanskaIskaznica.CheckedChanged
        Me.panCLANSKA_ISKAZNICA.Visible = Me.cbClanskaIskaznica.Checked
        If Me.cbClanskaIskaznica.Checked And m_FORM_LOADED Then btnList_CLANSKA_ISKAZNICA_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Requires the membership licence. OK with a positive ID stores the card's ID and name. OK
    ''' without an ID keeps the previous choice. Cancel clears the card, so a still-checked box is
    ''' ignored by SetFilter because the ID is 0.
    ''' </summary>
    Private Sub btnList_CLANSKA_ISKAZNICA_Click(sender As Object, e As EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click
        Try
            If Not G_LicenceStruct.IS_Clanarine_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim FORM As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            Dim res As Windows.Forms.DialogResult = FORM.ShowDialog()
            If res = DialogResult.OK Then
                If FORM.CHOSED_ID > 0 Then
                    Me.lblCLANSKA_ISKAZNICA.Text = FORM.CHOSED_NAME
                    m_Filter.CLANSKA_ISKAZNICA_ID = FORM.CHOSED_ID
                    m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = FORM.CHOSED_NAME
                End If
            Else
                Me.lblCLANSKA_ISKAZNICA.Text = ""
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
            End If
            FORM.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the card currently held in the filter; any failure is ignored.
    ''' </summary>
    Private Sub lblCLANSKA_ISKAZNICA_Click(sender As Object, e As EventArgs) Handles lblCLANSKA_ISKAZNICA.Click
        Try
            Dim ClanskaID As Integer = m_Filter.CLANSKA_ISKAZNICA_ID
            mod_Functions.ShowMembershipCardlDetail(ClanskaID)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' An empty result stops printing. The report gets the loaded rows, the filter summary and the
    ''' form title. With preview enabled it renders into the viewer dialog; otherwise it renders
    ''' into a standalone LocalReport and prints that. In either case output follows only when
    ''' MEM_POSJETE returns True.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim LocData As New FIN_REPORT

            LocData.DT_TIMPUT = m_dtResult
            LocData.FILTER_ISPIS = m_FilterIspis
            LocData.REPORT_TITLE = Me.lblTitle.Text

            Dim FORM As New frm_Report
            If My.Settings.ShowReportPreview Then

                If FORM.MEM_POSJETE(FORM.rptViewer.LocalReport, LocData) Then
                    FORM.ShowDialog()
                End If

            Else
                Dim localReport1 As New Microsoft.Reporting.WinForms.LocalReport

                If FORM.MEM_POSJETE(localReport1, LocData) Then

                    Dim oPrint As New BASE_PrintReport
                    oPrint.PrintReport(localReport1, 1, "", "")
                End If

            End If
            FORM.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The type is stored only on OK with an active row in the picker. Cancel leaves the earlier
    ''' type in place, unlike the card picker, which clears it.
    ''' </summary>
    Private Sub btnListaClanarinaTip_Click(sender As Object, e As EventArgs) Handles btnListaClanarinaTip.Click
        Try
            Dim oFRM As New frm_MEM_ClanarinaTipLista(True)
            If oFRM.ShowDialog() = DialogResult.OK Then
                If Not oFRM.grdImputs.ActiveRow Is Nothing Then
                    m_Filter.CLANARINA_TIP = oFRM.CHOSED_NAME
                    Me.lblClanarinaTip.Text = oFRM.CHOSED_NAME
                    m_Filter.CLANARINA_TIP_ID = oFRM.CHOSED_ID
                End If
            End If
            oFRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbVrsta_CheckedChanged(sender As Object, e As EventArgs) Handles cbVrsta.CheckedChanged
        Me.panVrsta.Visible = Me.cbVrsta.Checked
        ' Same behaviour as the card checkbox: the picker opens immediately when the box is
        ' checked after load.
        If Me.cbVrsta.Checked And m_FORM_LOADED Then btnListaClanarinaTip_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the external database at the configured path and asks for a start date, defaulting to
    ''' the last successful sync. It reads the activity log from that date; Cancel ends without
    ''' syncing. The worker then starts and the modal progress dialog, with its maximum set to the
    ''' row count, blocks until it is closed.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try

        Dim db_clan As New DAL_DB_CLANARINE(G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH)

        Dim frm As New frm_HELP_Date_ENTER("Unesite datum od kojeg želite napraviti sinkronizaciju!", G_Postavke_LOCAL.MEM_SNAC_LAST_UI_SINC)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            m_DT_RESULT = db_clan.FENSAVO_TELRAVO_SINC_GET_ACTIVITY_LOG(frm.CHOSED_VALUE)
        Else
            frm.Dispose()
            Exit Sub
        End If

        frm.Dispose()


        ' A new worker is created for each run; because the field has Handles clauses, assigning
        ' it reattaches the DoWork, progress and completion handlers to the new instance.
        Me.bwSinc = New System.ComponentModel.BackgroundWorker()
        Me.bwSinc.WorkerSupportsCancellation = True
        Me.bwSinc.WorkerReportsProgress = True
        Me.bwSinc.RunWorkerAsync()

        _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Sinkronizacija iskaznica s SNACK sustavom!", 0R, m_DT_RESULT.Rows.Count, True)

        If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
            ' Only requests cancellation; DoWork checks the flag before each row, so the row in
            ' progress still finishes.
            Me.bwSinc.CancelAsync()
        End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. For each log row it reads five columns and records the activity
    ''' under the logged-in user's ID. A failing row is reported with its LogId and marks the run as
    ''' failed, but the loop continues with the next row.
    ''' </summary>
    Private Sub bwSinc_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwSinc.DoWork
        Dim i As Integer
        Dim bGreska As Boolean = False
        Try
            m_SINC_OK = False

            Dim DB_MOD As New DAL_DB_ULAZI_IZLAZI(G_ConString)
            Dim LogId As Integer
            Dim TerminalAddress As String
            Dim MediumNumber As String
            Dim ActivityDate As DateTime
            Dim ActivityMessage As String


            For i = 0 To m_DT_RESULT.Rows.Count - 1
                If Me.bwSinc.CancellationPending Then
                    e.Cancel = True
                    ' Leaving here keeps m_SINC_OK False, so a cancelled run never advances the
                    ' last-sync date.
                    Exit Sub
                End If
                Try
                    LogId = GetValue(m_DT_RESULT.Rows(i), "ActivityLogId")
                    TerminalAddress = GetValue(m_DT_RESULT.Rows(i), "TerminalAddress")
                    MediumNumber = GetValue(m_DT_RESULT.Rows(i), "MediumNumber")
                    ActivityDate = GetValue(m_DT_RESULT.Rows(i), "ActivityDate")
                    ActivityMessage = GetValue(m_DT_RESULT.Rows(i), "ActivityMessage")
                    Try

                        DB_MOD.ULAZI_IZLAZI_SNACK_SINC(G_Korisnik_Logged.ID, MediumNumber, LogId, ActivityMessage, ActivityDate, TerminalAddress)
                    Catch ex As Exception
                        ' Rethrows with the same message and inner exception. The per-row handler
                        ' below catches it, so one bad row does not stop the loop.
                        Throw New Exception(ex.Message, ex.InnerException)
                    End Try

                    ' The user state carries the number of processed rows, so after the third row
                    ' (i = 2) the dialog receives 3; the percentage argument is always 0.
                    Me.bwSinc.ReportProgress(0, i + 1)

                Catch ex As Exception
                    Dim sMessage As String
                    sMessage = "Log_id: " & LogId.ToString & vbNewLine
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(sMessage & ex.Message)
                    bGreska = True

                End Try
            Next
            ' True only when no row failed; an empty log table also counts as success.
            m_SINC_OK = Not bGreska

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The progress dialog may already be closed or disposed by a cancel, so updates are skipped in
    ''' that case and any error is ignored.
    ''' </summary>
    Private Sub bwSinc_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwSinc.ProgressChanged
        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bwSinc_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwSinc.RunWorkerCompleted
        ' Under Mono a worker's completion comes to the launcher's first window thread, with nothing to check before this
        ' form's thread has made its progress window: it is handed on to this form's thread, which shows that window.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwSinc_RunWorkerCompleted), sender, e) : Exit Sub
        ' The last-sync date advances only after a complete, error-free, uncancelled run. It is
        ' set to the start of today, so the next run's prompt defaults to today. The list is
        ' refreshed in every case.
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
            End If

            If m_SINC_OK And Not e.Cancelled Then
                G_Postavke_LOCAL.MEM_SNAC_LAST_UI_SINC = DateToMinHour(Now)
            End If

            btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
        End Try
    End Sub
End Class

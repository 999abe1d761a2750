' Records card scans at a desk. Text typed or scanned into txtPartner goes to CardDetected on
' Enter, which copies it into the shared m_Filter, runs the frm_BASE_DB_Get lookup as a modal
' dialog and, on a match, appends a row to m_dtResult, the table bound to grdImputs. Each row gets
' an entry or exit label, checks on card activity, validity date, allowed hours and visit count,
' and a red or green icon. Its status text is appended to the item's OPIS and saved. The
' constructor must build the table and m_Filter before Load runs, and grid double-click, Enter and
' cell buttons open detail dialogs whose changes rerun CardDetected.
Imports DRATATO
Imports Infragistics.Win

Public Class frm_UI_QUICK
    ''' <summary>
    ''' Text that SetIspisFilter builds up line by line. It starts as Nothing, and SetFilter resets
    ''' it to an empty string.
    ''' </summary>
    Dim m_FilterIspis As String

    ''' <summary>
    ''' Log of this session's scans, one row per recognised card, bound to grdImputs in
    ''' CreateLog_DS; rows are only ever appended by CardDetected.
    ''' </summary>
    Dim m_dtResult As DataTable

    ''' <summary>
    ''' Filter passed to the lookup dialog, created in the constructor. SetFilter overwrites only
    ''' FindString, so a card ID and identification chosen through the list button stay in it across
    ''' later scans until that button is cancelled.
    ''' </summary>
    Dim m_Filter As BASE_FILTER

    ''' <summary>
    ''' Focus returns to the text box on every activation, so typed or scanned input lands there
    ''' without a click.
    ''' </summary>
    Private Sub frm_UI_QUICK_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.txtPartner.Focus()
    End Sub

    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        Me.lblTitle.BackColor = Var_Color_TitleBackground
        Me.lblTitle2.BackColor = Var_Color_TitleBackground
        Me.lblTitle.ForeColor = Var_Color_FontColor
        Me.lblTitle2.ForeColor = Var_Color_FontColor


        Me.BackColor = Var_Color_FormBackground
        Me.grdImputs.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        Me.grdImputs.Font = Var_Font_Mode_Edit

        ' With the box empty, the CardDetected call below fails ValidateData and does nothing, so
        ' opening the form performs no lookup unless the box already holds text.
        mod_GUI.SET_GUI_TEXTBOX(Me.txtPartner, True, True, False)
        Me.SetControls()

        CardDetected()

    End Sub

    Sub SetControls()

        Try


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape hides the form instead of closing it. When ControlAceptText returns true for the
    ''' active control, keys are left to that control; otherwise arrows move focus into the grid and
    ''' printable keys or Delete and Backspace go to the search box. Any exception here is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Hide()
            ElseIf e.Control Then
                mod_Functions.ShowPrecaci(e)
            Else
                If ControlAceptText(Me.ActiveControl) Then
                    'Ne radi ništa jer je aktivan kontrol
                Else
                    'Redirekcija tipki
                    If e.KeyCode = Keys.Down Then
                        If Not Me.grdImputs.Focused Then
                            Me.grdImputs.Focus()
                            ' Up and Down are forwarded to the grid as actions 18 and 17 only when
                            ' focus is not already there, so the first arrow press also moves the
                            ' selection and later presses are handled by the grid itself.
                            Me.grdImputs.PerformAction(CType(18, Infragistics.Win.UltraWinGrid.UltraGridAction))
                        End If
                    ElseIf e.KeyCode = Keys.Up Then
                        If Not Me.grdImputs.Focused Then
                            Me.grdImputs.Focus()
                            Me.grdImputs.PerformAction(CType(17, Infragistics.Win.UltraWinGrid.UltraGridAction))
                        End If
                    ElseIf SearchKeyText(e) <> "" Then
                        ' The key that arrives while the text box lacks focus replaces its whole
                        ' text, with the caret placed at the end. For example, pressing "7" while
                        ' the grid is focused leaves the box holding "7" and ready for more
                        ' digits.
                        If Not Me.txtPartner.Focused Then
                            Me.txtPartner.Focus()
                            Me.txtPartner.Text = SearchKeyText(e)
                            Me.txtPartner.Select(Me.txtPartner.Text.Length, 0)
                        End If
                    ElseIf e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
                        If Not Me.txtPartner.Focused Then
                            Me.txtPartner.Text = ""
                            Me.txtPartner.Focus()
                        End If
                    End If

                    ' After any redirect, the first row is activated when rows exist but none is
                    ' active, so Enter in the grid always has a row to open.
                    If Me.grdImputs.ActiveRow Is Nothing And Me.grdImputs.Rows.Count > 0 Then
                        Me.grdImputs.Rows(0).Activate()
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the empty scan table and binds it to the grid. It must run before any row is added,
    ''' which is why the constructor calls it before Load.
    ''' </summary>
    Sub CreateLog_DS()

        Try


            m_dtResult = New DataTable

            m_dtResult.Columns.Add("UI_ID", GetType(Integer))
            m_dtResult.Columns.Add("UI_DATE", GetType(Date))
            m_dtResult.Columns.Add("MEM_IDENTIFICATION", GetType(String))
            ' UI_MEM_ID is kept next to the visible identification so the card-detail button can
            ' open the membership card by its numeric ID.
            m_dtResult.Columns.Add("UI_MEM_ID", GetType(Integer))

            m_dtResult.Columns.Add("ContactName", GetType(String))
            m_dtResult.Columns.Add("STATUS", GetType(String))
            ' Holds a bitmap per row, the red or green icon chosen in CardDetected; it stays empty
            ' when an expired card's date is not mandatory.
            m_dtResult.Columns.Add("Aktivnost", GetType(Bitmap))


            Me.grdImputs.DataSource = m_dtResult

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs)
        Try
            Me.grdImputs.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(sender As Object, e As EventArgs)

        Try
            ''Try to get the current cell UI element the user clicked on
            Dim menuPoint As Point = Cursor.Position
            menuPoint = Me.grdImputs.PointToClient(menuPoint)

            ' Get the UIElement the user clicked on
            Dim clickedElement As Infragistics.Win.UIElement

            clickedElement = grdImputs.DisplayLayout.UIElement.ElementFromPoint(menuPoint)
            If Not clickedElement Is Nothing Then

                While Not clickedElement Is Nothing

                    ' The walk goes up the Parent chain from the element under the cursor. The
                    ' first CellUIElement found opens the detail for the active row; other
                    ' elements, headers included, only move the walk upward until Parent is
                    ' Nothing.
                    If clickedElement.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        Me.btnDetail_Click(Nothing, Nothing)
                        Exit While
                        'Process the CellUIElement...
                    ElseIf clickedElement.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        'Process the HeaderUIEleement...
                    Else

                        'Grid is active
                        If clickedElement.Control.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                        End If

                        'Grid is not active

                    End If
                    clickedElement = clickedElement.Parent
                End While

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Enter in the search box is the trigger for a scan, typed or sent by a reader that ends its
    ''' input with Enter.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            CardDetected()
        End If
    End Sub

    ''' <summary>
    ''' Resets the print text and copies the trimmed search text into m_Filter.FindString; blank
    ''' text yields an empty FindString. Other fields of m_Filter are left as they are.
    ''' </summary>
    Sub SetFilter()

        Try

            m_FilterIspis = ""

            If Me.txtPartner.Text.Trim() <> "" Then
                m_Filter.FindString = Me.txtPartner.Text.Trim()

            Else
                m_Filter.FindString = ""
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns False only for blank or whitespace-only text, which makes CardDetected skip the
    ''' lookup entirely. Anything else, including a failure inside the check, returns True.
    ''' </summary>
    Function ValidateData() As Boolean
        Try
            If Me.txtPartner.Text.Trim() = "" Then
                Return False
            End If

        Catch ex As Exception
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Joins messages with line breaks, adding a break only when text is already present. For
    ''' example, "A" then "B" gives "A", newline, "B". It expects SetFilter to have run first, since
    ''' the field starts as Nothing.
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)

        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis + vbNewLine
            End If

            m_FilterIspis = m_FilterIspis + sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CreateLog_DS()

        ' m_Filter is created after the table but still before Load, whose CardDetected call may
        ' reach SetFilter and write to it.
        m_Filter = New BASE_FILTER

    End Sub

    Private Sub grdAccount_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)

        Try
            ' Prompt za Grupiranje
            Me.grdImputs.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            ' Sakrivanje Headera
            Me.grdImputs.DisplayLayout.Bands(0).HeaderVisible = False
            Me.grdImputs.DisplayLayout.Bands(0).ColHeadersVisible = True
            Me.grdImputs.DisplayLayout.Override.CellAppearance.BorderColor = System.Drawing.Color.Black
            Me.grdImputs.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Black

            ' Grupiranje Header boje 
            Me.grdImputs.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.SystemColors.Control
            Me.grdImputs.DisplayLayout.CaptionAppearance.ForeColor = System.Drawing.SystemColors.Desktop

            ' Bojanje kolona
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.ForeColor = System.Drawing.Color.White
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            Me.grdImputs.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            ' Bojanje redova
            Me.grdImputs.DisplayLayout.Override.RowAppearance.ForeColor = System.Drawing.Color.Black
            Me.grdImputs.DisplayLayout.Override.RowAppearance.BackColor = System.Drawing.Color.LemonChiffon

            ' Bojanje selektiranog reda
            Me.grdImputs.DisplayLayout.Override.SelectedRowAppearance.BackColor = System.Drawing.Color.Gold
            Me.grdImputs.DisplayLayout.Override.SelectedRowAppearance.ForeColor = System.Drawing.Color.Black
            Me.grdImputs.DisplayLayout.Override.ActiveRowAppearance.ForeColor = System.Drawing.Color.Black
            Me.grdImputs.DisplayLayout.Override.ActiveRowAppearance.BackColor = System.Drawing.Color.Gold

            'Sakrivanje svih kolona
            Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim columns As Infragistics.Win.UltraWinGrid.ColumnEnumerator = Me.grdImputs.DisplayLayout.Bands(0).Columns.GetEnumerator
            While columns.MoveNext

                col = columns.Current
                col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

                col.Hidden = True
            End While

            ' Prikaz drugog reda pored 1 reda naslova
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

            Me.grdImputs.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

            Me.grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360

            Me.grdImputs.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Cell buttons act by column. The visit ID opens the same detail as Enter, and the card
    ''' identification opens the membership card using the hidden UI_MEM_ID of the same row.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdImputs.ClickCellButton

        Try

            If e.Cell.Column.Key = "UI_ID" Then

                Me.btnDetail_Click(Nothing, Nothing)

            ElseIf e.Cell.Column.Key = "MEM_IDENTIFICATION" Then

                Dim memID As Integer = CInt(mod_Global.GetValue(e.Cell.Row, "UI_MEM_ID"))
                mod_Functions.ShowMembershipCardlDetail(memID)


            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Hit-tests the cursor position, because the DoubleClick event carries no location. Only a
    ''' double-click that lands inside a cell opens the detail; headers and empty grid space do
    ''' nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdImputs.DoubleClick
        Try
            ''Try to get the current cell UI element the user clicked on
            Dim menuPoint As Point = Cursor.Position
            menuPoint = Me.grdImputs.PointToClient(menuPoint)

            ' Get the UIElement the user clicked on
            Dim clickedElement As Infragistics.Win.UIElement

            clickedElement = grdImputs.DisplayLayout.UIElement.ElementFromPoint(menuPoint)
            If Not clickedElement Is Nothing Then

                While Not clickedElement Is Nothing

                    If clickedElement.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        Me.btnDetail_Click(Nothing, Nothing)
                        Exit While
                        'Process the CellUIElement...
                    ElseIf clickedElement.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        'Process the HeaderUIEleement...
                    Else

                        'Grid is active
                        If clickedElement.Control.[GetType]() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                        End If

                        'Grid is not active

                    End If
                    clickedElement = clickedElement.Parent
                End While

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Enter inside the grid opens the detail of the active row; btnDetail_Click does nothing when
    ''' no row is active.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdImputs.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdImputs.InitializeRow

        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Configures the columns of m_dtResult each time the grid lays out its bound table. Keys here
    ''' must match the column names added in CreateLog_DS, or the lookup by key fails and the error
    ''' is shown.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdImputs.InitializeLayout
        Try

            GridSettingsColors(Me.grdImputs, True)

            Me.grdImputs.DisplayLayout.Bands(0).ColHeaderLines = 2

            Me.grdImputs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select

            GridSettingsColumns(Me.grdImputs, "UI_ID", "ID posjete", 60, 0, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            ' Only the time is shown, since every row in this log is stamped with Now at the
            ' moment of the scan.
            GridSettingsColumns(Me.grdImputs, "UI_DATE", "Vrijeme", 100, 1, HAlign.Left, "HH:mm")
            GridSettingsColumns(Me.grdImputs, "MEM_IDENTIFICATION", "Br. članeke" & vbNewLine & "iskaznice", 120, 2, HAlign.Left, Nothing, True, True, 0, False, False, False, False)


            GridSettingsColumns(Me.grdImputs, "ContactName", "Stranka", 120, 5, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdImputs, "STATUS", "Opis", 200, 6, HAlign.Left, Nothing)
            ' The icon column gets a blank caption and a narrow width because it shows only the
            ' red or green light.
            GridSettingsColumns(Me.grdImputs, "Aktivnost", " ", 40, 7, HAlign.Center, Nothing)


            ' STATUS can hold several appended warnings, so it wraps and lets rows grow rather
            ' than truncating the text.
            Me.grdImputs.DisplayLayout.Bands(0).Columns("STATUS").AutoSizeEdit = DefaultableBoolean.True ' enable auto-size to make growing and shrinking columns
            Me.grdImputs.DisplayLayout.Bands(0).Columns("STATUS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree

            Me.grdImputs.DisplayLayout.Bands(0).Columns("STATUS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdImputs.DisplayLayout.Bands(0).Columns("STATUS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True  'enable word wrap

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' sData, when given, replaces the box text before validation, so the same path serves typed
    ''' input and callers passing an identification. After a successful match the box is cleared,
    ''' and a no-match selects the text so the next scan overwrites it.
    ''' </summary>
    Sub CardDetected(Optional ByVal sData As String = "")

        Dim dbObj As frm_BASE_DB_Get = Nothing
        Try


            If sData <> "" Then
                Me.txtPartner.Text = sData
            End If

            If (ValidateData()) Then
                SetFilter()

                dbObj = New frm_BASE_DB_Get
                ' The lookup runs inside its own modal dialog. Its result is read back from isOK,
                ' ResObj and m_bw_ErrMess, and the dialog is disposed in Finally on every path.
                dbObj.SetAction(enumGetAction.eFindCardForImportUI, m_Filter)

                dbObj.ShowDialog()

                If (dbObj.isOK) Then
                    Dim res As UI_Item = CType(dbObj.ResObj, UI_Item)

                    Dim sInfo As String
                    Dim bInvalid As Boolean = False

                    ' A completed lookup with no item adds no row. The user hears the error sound
                    ' and the box text stays selected for a retry.
                    If res Is Nothing Then
                        Me.txtPartner.SelectAll()

                        DRATATO.mod_Functions.Audio_PLAY(mod_Global.G_Postavke_LOCAL.MEM_AUDIO_ERROR)


                    Else

                        ' The row is added before its status is known, so later checks only fill
                        ' in STATUS and the icon.
                        Dim row As DataRow = m_dtResult.Rows.Add(False)
                        row.Item("UI_ID") = res.ID
                        row.Item("UI_DATE") = Now
                        row.Item("MEM_IDENTIFICATION") = res.MEM_IDENTIFICATION

                        row.Item("ContactName") = res.CONTACT
                        row.Item("UI_MEM_ID") = res.MEM_ID


                        ' In entrance-only mode every scan is labelled the same and plays no
                        ' greeting. Otherwise a DATUM_STOP still at Date.MinValue means no exit is
                        ' recorded yet, so this scan is an entry; any other value makes it an
                        ' exit.
                        If G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE Then
                            sInfo = "PRIJAVA"
                        Else
                            If res.DATUM_STOP.Equals(Date.MinValue) Then
                                sInfo = "ULAZ "

                                'ULAZ
                                DRATATO.mod_Functions.Audio_PLAY(mod_Global.G_Postavke_LOCAL.MEM_AUDIO_HELLO)
                            Else
                                sInfo = "IZLAZ "

                                'IZLAZ
                                DRATATO.mod_Functions.Audio_PLAY(mod_Global.G_Postavke_LOCAL.MEM_AUDIO_BYE)
                            End If

                        End If

                        ' An inactive card gets the red icon and the invalid sound, and skips the
                        ' date, hour and visit checks.
                        If Not res.MEM_IS_ACTIVE Then
                            sInfo = sInfo + " --> NEAKTIVNA KARTICA"
                            row.Item("Aktivnost") = My.Resources.LGH_RED

                            DRATATO.mod_Functions.Audio_PLAY(mod_Global.G_Postavke_LOCAL.MEM_AUDIO_INVALID)

                        Else

                            ' Only the dates are compared, so a card stays valid for the whole of
                            ' its last day. If the date is not mandatory, an expired card gets no
                            ' icon and skips the hour and visit checks.
                            If res.MEM_DATE_VALIDITY.Date < Now.Date Then
                                'Članarina je istekla

                                If G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY Then
                                    sInfo = sInfo + " --> NEVALJALA KARTICA"
                                    row.Item("Aktivnost") = My.Resources.LGH_RED

                                    DRATATO.mod_Functions.Audio_PLAY(mod_Global.G_Postavke_LOCAL.MEM_AUDIO_INVALID)
                                End If

                            Else
                                'Provjera  filter smjene
                                Dim objTip As MEM_ClanarinaTip = GetMembershipTypeByID_ID(res.MEM_TYPE_ID)

                                ' The allowed window is built on the calendar day of DATUM_START,
                                ' using the type's start and stop hours with seconds set to zero.
                                ' For example, with a type from 08:00 to 16:00 and an entry at
                                ' 07:45, DATUM_START is before the window start and the warning
                                ' ends with "(08:00-16:00)".
                                Dim dtForTypeStart As Date = New Date(res.DATUM_START.Year, res.DATUM_START.Month, res.DATUM_START.Day, objTip.HOUR_START.Hour, objTip.HOUR_START.Minute, 0)
                                Dim dtForTypeStop As Date = New Date(res.DATUM_START.Year, res.DATUM_START.Month, res.DATUM_START.Day, objTip.HOUR_STOP.Hour, objTip.HOUR_STOP.Minute, 0)

                                ' Entries are checked by DATUM_START and exits by DATUM_STOP, both
                                ' against the window on the start day. An exit at 16:30, or any
                                ' exit on a later day, falls past the stop hour and is flagged.
                                If res.DATUM_STOP.Equals(Date.MinValue) Then
                                    'Provjera Filtera samo za UPDATE

                                    If res.DATUM_START < dtForTypeStart Or res.DATUM_START > dtForTypeStop Then
                                        'Prekoracenje dozvole vremena clanarine
                                        sInfo = sInfo + " --> PREKORAČENO DOZVOLJENO VRIJEME ČLANARINE " & "(" & objTip.HOUR_START.ToString("HH:mm") & "-" & objTip.HOUR_STOP.ToString("HH:mm") & ")"
                                        bInvalid = True

                                    End If
                                Else
                                    If Not bInvalid Then
                                        If res.DATUM_STOP < dtForTypeStart Or res.DATUM_STOP > dtForTypeStop Then
                                            'Prekoracenje dozvole vremena clanarine
                                            sInfo = sInfo + " --> PREKORAČENO DOZVOLJENO VRIJEME ČLANARINE " & " (" & objTip.HOUR_START.ToString("HH:mm") & "-" & objTip.HOUR_STOP.ToString("HH:mm") & ")"
                                            bInvalid = True
                                        End If
                                    End If

                                End If


                                ' The visit limit applies only when the type sets a positive count
                                ' and the hour check passed. Zero or a negative count turns this
                                ' check off.
                                If objTip.BROJ_DOLAZAKA > 0 And bInvalid = False Then
                                    'Povlačenje filtera po ID člana!

                                    Dim m_Filter_o As New BASE_FILTER

                                    ' The window runs from the start of the day TRAJANJE days
                                    ' before the validity end to the end of the day of
                                    ' DATUM_START. For example, with TRAJANJE 30 it covers the 30
                                    ' days leading up to validity end.
                                    m_Filter_o.DateFrom = Mod_Main.DateToMinHour(res.MEM_DATE_VALIDITY.AddDays(-objTip.TRAJANJE))
                                    m_Filter_o.DateTo = Mod_Main.DateToMaxHour(res.DATUM_START)
                                    m_Filter_o.CLANSKA_ISKAZNICA_ID = res.MEM_ID

                                    Dim dal_b As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                                    Dim dt As DataTable = dal_b.ULAZI_IZLAZI_GetFILTER(m_Filter_o)

                                    ' Only more rows than allowed is flagged. With BROJ_DOLAZAKA
                                    ' 12, 12 rows pass and 13 rows add "Dozvoljeno: 12  Ostvareno:
                                    ' 13". A Nothing result skips the check.
                                    If dt IsNot Nothing AndAlso dt.Rows.Count > objTip.BROJ_DOLAZAKA Then
                                        'Ostvarivanje maksimalnog broja dolazaka za članarine u određenom razdoblju
                                        sInfo = sInfo + " --> PREKORAČEN BROJ DOLAZAKA! " & "Dozvoljeno: " & objTip.BROJ_DOLAZAKA.ToString & "  Ostvareno: " & dt.Rows.Count.ToString()
                                        bInvalid = True
                                    End If

                                End If

                                ' The green icon is set only when the card is active, in date and
                                ' passed both the hour and visit checks; any failure plays the
                                ' invalid sound.
                                If bInvalid Then
                                    row.Item("Aktivnost") = My.Resources.LGH_RED


                                    DRATATO.mod_Functions.Audio_PLAY(mod_Global.G_Postavke_LOCAL.MEM_AUDIO_INVALID)
                                Else
                                    row.Item("Aktivnost") = My.Resources.LGH_GREEN
                                End If
                            End If
                        End If

                        row.Item("STATUS") = sInfo


                        ' Status is written back only for an item with a positive ID. With an
                        ' empty OPIS, the leading line break is removed by Trim, so the stored
                        ' text is just the status.
                        If res.ID > 0 Then
                            res.OPIS = res.OPIS + vbNewLine + sInfo
                            res.OPIS = res.OPIS.Trim()
                            res.Update()
                        End If


                        If Me.grdImputs.Rows.Count > 0 Then
                            ' The newest row is the last one, since rows are only appended. It is
                            ' activated and scrolled to the top of the view, and focus goes back
                            ' to the box for the next scan.
                            Me.grdImputs.Rows(Me.grdImputs.Rows.Count - 1).Activate()
                            Me.grdImputs.ActiveRowScrollRegion.FirstRow = Me.grdImputs.ActiveRow

                            Me.ActiveControl = Me.txtPartner

                        End If

                        Me.txtPartner.Text = ""

                    End If
                Else
                    ' A lookup that did not finish OK shows the dialog's error text and adds
                    ' nothing.
                    MessageBox.Show(dbObj.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            If dbObj IsNot Nothing Then dbObj.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the active row's visit in one of two dialogs, chosen by the entrance-only setting.
    ''' When the dialog reports a change, CardDetected runs with the current box text, which is
    ''' usually empty after a scan and then stops at validation, and the edited row is reselected by
    ''' UI_ID.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If Me.grdImputs.ActiveRow IsNot Nothing Then

                Dim UI_ID As Integer = CInt(mod_Global.GetValue(Me.grdImputs.ActiveRow, "UI_ID"))

                ' A zero or negative ID, as on a row not yet tied to a stored item, opens nothing.
                If UI_ID > 0 Then

                    If mod_Global_FIN.G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE Then

                        Dim oUI As New UI_Item(UI_ID)
                        Dim f As New frm_UI_Item_NoEnd
                        f.LoadData(oUI)
                        f.ShowDialog()
                        If f.bIsChanged Then
                            Me.CardDetected()
                            DRATATO.mod_Functions.GridRowSelect(grdImputs, f.m_UI_Item.ID, "UI_ID")
                        End If
                        f.Dispose()

                    Else
                        Dim oUI As New UI_Item(UI_ID)
                        Dim f As New frm_UI_Item_AUTO
                        f.LoadData(oUI)
                        f.ShowDialog()
                        If f.bIsChanged Then
                            Me.CardDetected()
                            DRATATO.mod_Functions.GridRowSelect(grdImputs, f.m_UI_Item.ID, "UI_ID")
                        End If
                        f.Dispose()
                    End If

                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try

            ' Users without export permission leave silently, before any dialog is shown.
            If (Not mod_Global.G_Korisnik_Logged.CanExportToExcell()) Then Exit Sub

            Dim dlg As SaveFileDialog = New SaveFileDialog
            Dim strFile As String

            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            ' The dialog is disposed on both branches, and cancelling ends the export before
            ' anything is written.
            If dlg.ShowDialog() = DialogResult.OK Then

                strFile = dlg.FileName
                dlg.Dispose()

            Else
                dlg.Dispose()
                Exit Sub
            End If

            ' The exporter writes the grid as displayed, so hidden columns and the layout set in
            ' InitializeLayout shape the file.
            Me.UltraGridExcelExporter1.Export(grdImputs, strFile)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + vbNewLine + strFile, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        Try
            If Me.grdImputs.ActiveRow IsNot Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim ID As Integer = CInt(mod_Global.GetValue(Me.grdImputs.ActiveRow, "UI_ID"))

                    Dim obj As New UI_Item(ID)
                    obj.Delete()

                    Me.CardDetected()

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a card from the list fills the box and stores the card's ID and identification in
    ''' m_Filter for the next lookup. Cancelling clears all three. An OK with no chosen ID,
    ''' CHOSED_ID 0 or below, leaves them unchanged.
    ''' </summary>
    Private Sub btnList_CLANSKA_ISKAZNICA_Click_1(sender As Object, e As EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click

        Try

            ' Without the membership licence the list never opens and the filter keeps its
            ' previous card.
            If Not mod_Global.G_LicenceStruct.IS_Clanarine_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim frm As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    Me.txtPartner.Text = frm.CHOSED_NAME
                    Me.m_Filter.CLANSKA_ISKAZNICA_ID = frm.CHOSED_ID
                    Me.m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = frm.CHOSED_NAME
                End If

            Else
                Me.txtPartner.Text = ""
                Me.m_Filter.CLANSKA_ISKAZNICA_ID = 0
                Me.m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
            End If
            frm.Dispose()

            ' Focus goes back to the box so Enter can start the lookup with the chosen card.
            Me.txtPartner.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class

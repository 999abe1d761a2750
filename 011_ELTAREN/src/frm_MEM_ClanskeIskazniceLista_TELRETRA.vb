''' <summary>
''' Lists membership cards in a grid, filtered by a search text, a club, a status, a sex, a district
''' text and a date range, and lets the user add, open, delete, print or export them. The
''' constructor stores the caller's BASE_FILTER in m_Filter and fills the search box from it. Load
''' then styles the controls, and SetControls runs the first search. Every search goes through
''' btnFind_Click: SetFilter copies the checked criteria into m_Filter and builds the readable
''' m_FilterIspis, then a modal frm_BASE_DB_Get returns the table that is bound to grdImputs. After
''' a change, adding, editing and deleting rerun that search and set b_MEMBERSHIPS_CHANGED, and
''' printing reuses m_dtResult and m_FilterIspis.
''' </summary>
Public Class frm_MEM_ClanskeIskazniceLista_TELRETRA
    ''' <summary>
    ''' Styling comes before SetControls, so the first search lands in a grid that is already
    ''' styled. m_FORM_LOADED is set only at the very end, so a cbCompany_CheckedChanged raised
    ''' earlier never opens the club picker during setup.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        pan2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Pan4.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
        Call DRATATO.mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)
        Call DRATATO.mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
        Call DRATATO.mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground

        grdImputs.DisplayLayout.Appearance.BackColor = DRATATO.mod_Global.Var_Color_Mode_ReadOnly
        grdImputs.Font = DRATATO.mod_Global.Var_Font_Mode_Edit
        Call DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtPartner, True, True, False)
        Call DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtKotar, True, False, False)
        Call DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblResult, True)
        Call DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblCompany, False)
        Call DRATATO.mod_GUI.SET_GUI_COMBO(cmbSEX, True, False)
        Call DRATATO.mod_GUI.SET_GUI_COMBO(cmbStatus, True, False)

        ' The label comes from the same CLAN_MEM_CONTACT setting that SetFilter uses to describe
        ' the search text, so the screen label and the printed filter line match.
        statSearch.Text = My.Settings.CLAN_MEM_CONTACT


        ttInfo.SetToolTip(Me.btnADD, "Nova iskaznica (F5 ili Insert)")

        ' SetControls ends with a search, so the grid is already filled when the form first shows.
        SetControls()

        m_FORM_LOADED = True

    End Sub
    ''' <summary>
    ''' Prepares the filter controls, loads the membership lookup lists when needed and runs the
    ''' first search. Any exception is shown through SHOW_EXCEPTION_MESSAGE rather than thrown back
    ''' to Load.
    ''' </summary>
    Sub SetControls()
        Try

            ' A direct call brings panDate's visibility in line with the current cbDate state,
            ' because CheckedChanged is not raised when the state never changes.
            Call cbDate_CheckedChanged(Nothing, Nothing)

            ' The default range runs from the same day one month back up to now. It only affects
            ' the search when cbDate is checked.
            dtEnd.Value = Now
            dtStart.Value = Now.AddMonths(-1)

            ' When either global list is still Nothing, a modal frm_BASE_DB_Get runs with action
            ' 413. A failure is only reported, and the first search below still runs. Because Or
            ' evaluates both sides, both Nothing checks are always made.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim fdb As New frm_BASE_DB_Get
                fdb.SetAction(413, Nothing)
                fdb.ShowDialog()
                If Not fdb.isOK Then
                    MessageBox.Show(fdb.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                fdb.Dispose()
            End If
            ' txtKotar starts hidden, and only cbKotar_CheckedChanged makes it visible again.
            txtKotar.Visible = False
            Call btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The order of the tests matters. Escape, F5/Insert and every Ctrl combination are handled
    ''' before the ControlAceptText check, so they work even while typing in a text box. Arrows and
    ''' character keys are left to the active control whenever ControlAceptText returns True for it.
    ''' Any exception raised here is dropped without a message.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Escape Then
                Me.Close()

            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                ' F5 and Insert follow the same path as the add button, including the choice of
                ' card editor.
                btnADD_Click(Nothing, Nothing)

            ElseIf e.Control Then
                Call ShowPrecaci(e)

            Else
                If DRATATO.mod_Functions.ControlAceptText(ActiveControl()) Then Exit Sub

                ' Up and Down pressed outside the grid move the focus into it and step one cell,
                ' so the results can be reached from the filter controls without the mouse.
                If e.KeyCode = Keys.Down Then
                    If Not grdImputs.Focused() Then
                        grdImputs.Focus()
                        grdImputs.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If Not grdImputs.Focused() Then
                        grdImputs.Focus()
                        grdImputs.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    End If
                Else
                    ' A letter, a digit without Shift or a number-pad digit is turned into text, for
                    ' example Keys.A gives "A" and NumPad5 gives "5". It replaces the
                    ' search text instead of appending to it.
                    If SearchKeyText(e) <> "" Then
                        ' Once txtPartner has focus, later keys reach the text box directly and
                        ' are added by the box itself. The caret is moved to the end so that they
                        ' follow the first character.
                        If txtPartner.Focused = False Then
                            txtPartner.Focus()
                            txtPartner.Text = SearchKeyText(e)
                            txtPartner.Select(txtPartner.Text.Length, 0)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            grdImputs.ActiveRow.Selected = True
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            'naći bend objekt
            Dim ptAt As Point = System.Windows.Forms.Cursor.Position
            ptAt = grdImputs.PointToClient(ptAt)

            Dim ui As Infragistics.Win.UIElement
            ui = (grdImputs.DisplayLayout.UIElement).ElementFromPoint(ptAt)
            While (ui IsNot Nothing)

                If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                    Call btnDetail_Click(Nothing, Nothing)
                    Exit While
                ElseIf ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                ElseIf ui.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                End If
                ui = ui.Parent

            End While
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In the search box, Enter runs the search at once, and Down only moves the focus to the grid
    ''' without searching.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartner.KeyDown
        If e.KeyCode = Keys.Down Then
            grdImputs.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            Call btnFind_Click(Nothing, Nothing)

        End If

    End Sub
    ''' <summary>
    ''' Resets m_FilterIspis and overwrites every criterion in m_Filter from the controls, so an
    ''' unchecked criterion is cleared rather than kept from an earlier search. Each active
    ''' criterion adds one line through SetIspisFilter. For example, search text "ana" with a status
    ''' checked gives two lines: the CLAN_MEM_CONTACT label with 'ana', then "Status: " followed by
    ''' the combo text.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""

            If txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = txtPartner.Text.Trim
                Call SetIspisFilter(My.Settings.CLAN_MEM_CONTACT & "  '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            'Company
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                Call SetIspisFilter("Klub: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            'Status
            If cbStatus.Checked And cmbStatus.SelectedIndex > -1 Then
                Call SetIspisFilter("Status: " & cmbStatus.Text)
                m_Filter.STATUS = cmbStatus.Text
            Else
                m_Filter.STATUS = ""
            End If

            'SPOL
            If cbSEX.Checked And cmbSEX.SelectedIndex > -1 Then
                Call SetIspisFilter("Spol: " & cmbSEX.Text)
                m_Filter.INDEX = cmbSEX.SelectedIndex

            Else
                m_Filter.INDEX = -1
            End If

            'KOTAR
            If cbKotar.Checked And txtKotar.Text.Trim <> "" Then
                Call SetIspisFilter("Kotar sadrži tekst: " & txtKotar.Text.Trim)
                m_Filter.GROUP = txtKotar.Text.Trim

            Else
                m_Filter.GROUP = ""
            End If

            'Datum
            If cbDate.Checked Then
                m_Filter.DateFrom = DRATATO.Mod_Main.DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DRATATO.Mod_Main.DateToMaxHour(dtEnd.Value)
                Call SetIspisFilter("Datum zadnjeg davanja od " & DRATATO.Mod_Main.DateToString(dtStart.Value, False) & " do " & DRATATO.Mod_Main.DateToString(dtEnd.Value, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one line to m_FilterIspis, putting vbNewLine only between entries, so the text never
    ''' begins with an empty line. For example, "Status: X" followed by a call with "Spol: Y" gives
    ''' "Status: X", a line break, then "Spol: Y". It relies on SetFilter first resetting
    ''' m_FilterIspis to an empty string.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis &= vbNewLine
            End If
            m_FilterIspis &= sMessage
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' m_Filter has to be assigned before LoadFilter, which reads FindString from it. A Nothing
    ''' filter or a Nothing FindString makes LoadFilter show an exception message instead of filling
    ''' the box. Static texts are set here, before Load runs.
    ''' </summary>
    Sub New(ByVal oFilter As DRATATO.BASE_FILTER)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_Filter = oFilter
        Call LoadFilter()
        Call LoadStaticStrings()

    End Sub
    ''' <summary>
    ''' Holds the last table returned by a successful search. It is bound to grdImputs and is the
    ''' data that btnIspis_Click prints, so a failed search leaves the previous table in place.
    ''' </summary>
    Private m_dtResult As DataTable
    Private m_Filter As DRATATO.BASE_FILTER
    ''' <summary>
    ''' A multi-line description of the active criteria. It is shown in lblResult after a successful
    ''' search and passed to both reports.
    ''' </summary>
    Private m_FilterIspis As String
    Private m_FORM_LOADED As Boolean = False
    Sub LoadStaticStrings()
        Try
            lblTitle1.Text = DRATATO.mod_Language.var_TIT_PostavkePretrage
            lblTitle2.Text = DRATATO.mod_Language.var_TIT_Rezultat

            btnClose.Text = DRATATO.mod_Language.var_BASE_BTN_CLOSE
            btnDelete.Text = DRATATO.mod_Language.var_BASE_BTN_DELETE
            btnDetail.Text = DRATATO.mod_Language.var_BASE_BTN_DETAIL
            btnIspis.Text = DRATATO.mod_Language.var_BASE_BTN_PRINT
            btnExcel.Text = DRATATO.mod_Language.var_button_EXCEL
            btnFind.Text = DRATATO.mod_Language.var_BASE_BTN_FIND

        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Only the search text is restored from the incoming filter. Other criteria in m_Filter are
    ''' not shown in any control, and SetFilter clears them on the first search unless their boxes
    ''' are checked.
    ''' </summary>
    Sub LoadFilter()
        Try
            txtPartner.Text = m_Filter.FindString.Trim

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
    Private Sub grdAccount_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        Try

            'grupisanje
            grdImputs.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            grdImputs.DisplayLayout.Bands(0).HeaderVisible = False
            grdImputs.DisplayLayout.Bands(0).ColHeadersVisible = True
            grdImputs.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdImputs.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black


            'Naslovi
            grdImputs.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.SystemColors.Control
            grdImputs.DisplayLayout.CaptionAppearance.ForeColor = System.Drawing.SystemColors.Desktop
            grdImputs.DisplayLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(36, 77, 113)
            grdImputs.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White
            grdImputs.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdImputs.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10

            'grid redovi
            grdImputs.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdImputs.DisplayLayout.Override.RowAppearance.BackColor = Color.LemonChiffon
            grdImputs.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.Gold
            grdImputs.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            grdImputs.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdImputs.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gold

            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdImputs.DisplayLayout.Bands(0).Columns

                col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                col.Hidden = True
            Next

            grdImputs.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Header.VisiblePosition = 0
            grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Header.Caption = "Naziv firme"
            grdImputs.DisplayLayout.Bands(0).Columns("EMAIL").Header.Caption = "e-Mail"
            grdImputs.DisplayLayout.Bands(0).Columns("PHONE").Header.Caption = "Telefon"
            grdImputs.DisplayLayout.Bands(0).Columns("COMPANY_MB").Header.Caption = "Matični broj"
            grdImputs.DisplayLayout.Bands(0).Columns("WEB").Header.Caption = "WEB"
            grdImputs.DisplayLayout.Bands(0).Columns("FAX").Header.Caption = "FAX"
            grdImputs.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Header.Caption = "Ulica"
            grdImputs.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Header.Caption = "Grad"

            grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Hidden = False
            grdImputs.DisplayLayout.Bands(0).Columns("EMAIL").Hidden = False
            grdImputs.DisplayLayout.Bands(0).Columns("PHONE").Hidden = False
            grdImputs.DisplayLayout.Bands(0).Columns("WEB").Hidden = False
            grdImputs.DisplayLayout.Bands(0).Columns("FAX").Hidden = False
            grdImputs.DisplayLayout.Bands(0).Columns("ADDRES_STREET").Hidden = False
            grdImputs.DisplayLayout.Bands(0).Columns("ADDRESS_CITY").Hidden = False

            grdImputs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

            'sirina kolona
            grdImputs.DisplayLayout.Bands(0).Columns("CompanyName").Width = 360

            grdImputs.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only the button in the MEM_IDENTIFICATION column opens the details. btnDetail_Click reads
    ''' the grid's ActiveRow rather than e.Cell, so it depends on the click having made that row
    ''' active.
    ''' </summary>
    Private Sub grdImputs_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdImputs.ClickCellButton
        Try

            If e.Cell.Column.Key = "MEM_IDENTIFICATION" Then
                Call btnDetail_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Converts the cursor position to grid coordinates, takes the innermost UI element there and
    ''' walks up its parent chain. Details open only when a cell element is found on that chain, so
    ''' double-clicking a header opens nothing. The header and grid branches do nothing and just let
    ''' the walk continue up to the top.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdImputs.DoubleClick
        Try
            'naći bend objekt
            Dim ptAt As Point = System.Windows.Forms.Cursor.Position
            ptAt = grdImputs.PointToClient(ptAt)

            Dim ui As Infragistics.Win.UIElement ' Needed for determining Row/Column
            ui = (grdImputs.DisplayLayout.UIElement).ElementFromPoint(ptAt)
            Do While Not ui Is Nothing

                If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                    Call btnDetail_Click(Nothing, Nothing)
                    Exit Do
                ElseIf ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                ElseIf ui.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                End If
                ui = ui.Parent

            Loop
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Enter in the grid opens the active row's card, the same as the details button.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdImputs.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' This handler runs when a data source is bound to the grid, so every table returned by
    ''' btnFind_Click gets the colours and the column set up here. The column keys named here are
    ''' expected in the search result. A vbNewLine inside a caption produces a two-line header,
    ''' which the WrapHeaderText setting allows.
    ''' </summary>
    Private Sub grd_Items_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdImputs.InitializeLayout
        Try
            'postavi izgled grida
            Call DRATATO.mod_GUI.GridSettingsColors(grdImputs, True)

            'informacije
            grdImputs.DisplayLayout.Bands(0).Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True

            'kartice
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "MEM_IDENTIFICATION", "Br. članske" & vbNewLine & "iskaznice", 120, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "CompanyName", "Klub", 200, 1, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "ContactName", DRATATO.mod_Language.var_MEM_Member, 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "OIB", "OIB", 140, 3, Infragistics.Win.HAlign.Left, Nothing)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "CONTACT_ADDRESS", "Adresa", 140, 5, Infragistics.Win.HAlign.Left, Nothing)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "CONTACT_PHONES", "Kontakt brojevi" & vbNewLine & "mobilni, kućni", 140, 6, Infragistics.Win.HAlign.Left, Nothing)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "POSJETE_COUNT", "Broj" & vbNewLine & "davanja", 110, 7, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "ZADNJA_POSJETA", "Datum" & vbNewLine & "zadnjeg davanja", 110, 8, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "MEM_KRVNA_GRUPA", "Krvna" & vbNewLine & "grupa", 80, 11, Infragistics.Win.HAlign.Left, Nothing)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "MEM_RH_FAKTOR", "RH" & vbNewLine & "faktor", 80, 12, Infragistics.Win.HAlign.Left, Nothing)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "MEM_STATUS", "Status", 150, 13, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            Call DRATATO.mod_GUI.GridSettingsColumns(grdImputs, "GDPR", "GDPR", 80, 14, Infragistics.Win.HAlign.Center, Nothing, False, True, 0, False, False, False, False)

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Every refresh uses this search: Load, Enter in the search box, and add, edit and delete.
    ''' SetFilter runs first so that m_Filter and m_FilterIspis match the controls. frm_BASE_DB_Get
    ''' then runs modally with action 429 and the filter. lblResult, the row-count caption and the
    ''' grid's data change only on success. On failure, the old rows stay and the error text is
    ''' shown.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Call SetFilter()
            Dim fdb As New frm_BASE_DB_Get
            fdb.SetAction(429, m_Filter)
            fdb.ShowDialog()
            If fdb.isOK Then
                m_dtResult = fdb.ResObj
                grdImputs.DataSource = m_dtResult

                lblResult.Text = m_FilterIspis
                grdImputs.Text = "Broj stavki u listi: " & grdImputs.Rows.Count.ToString
                ' Moving the focus to the results lets the arrows and Enter work on them right
                ' away.
                ActiveControl = grdImputs
            Else
                MessageBox.Show(fdb.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            fdb.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The date pickers are visible only while the box is checked. SetControls also calls this once
    ''' so the panel matches the initial state.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Picks one of three card editors: MEM_CARD_TYPE equal to 1 takes precedence over
    ''' MEM_HAVE_ZADUZENJA, and frm_MEM_ClanskaIskaznica is the fallback. Each editor opens with
    ''' SetMode(3). Only when it reports IsChanged is the list searched again, the new card selected
    ''' by its ID in the MEM_ID column, and the change flag set. The new card can be selected only
    ''' if the rerun search returns it.
    ''' </summary>
    Private Sub btnADD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnADD.Click
        Try
            If DRATATO.mod_Global.G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                Dim fForm As New frm_MEM_ClanskaIskaznica_TELRETRA
                fForm.SetMode(3)
                fForm.ShowDialog()
                If fForm.IsChanged Then
                    Call btnFind_Click(Nothing, Nothing)
                    Call DRATATO.mod_Functions.GridRowSelect(grdImputs, fForm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True

                End If

            ElseIf DRATATO.mod_Global.G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then

                Dim fForm As New frm_MEM_ClanskaIskaznicaZaduzenja
                fForm.SetMode(3)
                fForm.ShowDialog()
                If fForm.IsChanged Then
                    Call btnFind_Click(Nothing, Nothing)
                    Call DRATATO.mod_Functions.GridRowSelect(grdImputs, fForm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True

                End If
            Else
                Dim fForm As New frm_MEM_ClanskaIskaznica
                fForm.SetMode(3)
                fForm.ShowDialog()
                If fForm.IsChanged Then
                    Call btnFind_Click(Nothing, Nothing)
                    Call DRATATO.mod_Functions.GridRowSelect(grdImputs, fForm.m_ClanskaIskaznica.ID, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True

                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Does nothing when no row is active. The MEM_ID is read before the search reruns, because
    ''' rebinding replaces the rows, and the same ID is then used to select the card again. Nothing
    ''' is refreshed unless ShowMembershipCardlDetail returns True.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try

            If Not grdImputs.ActiveRow Is Nothing Then
                Dim iid As Integer = CInt(DRATATO.mod_Global.GetValue(grdImputs.ActiveRow, "MEM_ID"))
                If ShowMembershipCardlDetail(iid) Then
                    Call btnFind_Click(Nothing, Nothing)
                    Call DRATATO.mod_Functions.GridRowSelect(grdImputs, iid, "MEM_ID")
                    b_MEMBERSHIPS_CHANGED = True
                End If
            End If


        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' m_dtResult is set only by a successful search. If it is still Nothing, the Rows check throws
    ''' and the Catch shows the message.
    ''' </summary>
    Private Sub btnIspis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIspis.Click
        Try
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Both report options send the same m_dtResult and m_FilterIspis and differ only in
            ' which frm_Report method fills the report. With ShowReportPreview, the report is
            ' loaded into frm_Report's viewer and shown. Otherwise a separate LocalReport is
            ' filled and handed to BASE_PrintReport.PrintReport without a preview.
            Dim fDlg As New frm_Report
            Dim fch As New DRATATO.frm_BASE_ChoseFORM(True)

            fch.ADD_OPTION(1, "Detaljni ispis", 0)
            fch.ADD_OPTION(2, "Ispis po krvnim grupama", 0)
            fch.ADD_OPTION(3, "Odustani", 0)

            If fch.ShowDialog = Windows.Forms.DialogResult.OK Then
                If fch.OptionChosed = 1 Then
                    If My.Settings.ShowReportPreview Then
                        Call fDlg.MEM_ISPIS_TELRETRA_DETALJNO(fDlg.rptViewer.LocalReport, m_dtResult, m_FilterIspis)
                        fDlg.ShowDialog()
                    Else
                        Dim oReport As New Microsoft.Reporting.WinForms.LocalReport
                        Call fDlg.MEM_ISPIS_TELRETRA_DETALJNO(oReport, m_dtResult, m_FilterIspis)

                        Dim oPrint As New DRATATO.BASE_PrintReport
                        Call oPrint.PrintReport(oReport, 1, "", "")

                    End If
                ElseIf fch.OptionChosed = 2 Then
                    If My.Settings.ShowReportPreview Then
                        Call fDlg.MEM_ISPIS_TELRETRA_KRVNE_GRUPE_DETALJNO(fDlg.rptViewer.LocalReport, m_dtResult, m_FilterIspis)
                        fDlg.ShowDialog()
                    Else
                        Dim oReport As New Microsoft.Reporting.WinForms.LocalReport
                        Call fDlg.MEM_ISPIS_TELRETRA_KRVNE_GRUPE_DETALJNO(oReport, m_dtResult, m_FilterIspis)

                        Dim oPrint As New DRATATO.BASE_PrintReport
                        Call oPrint.PrintReport(oReport, 1, "", "")
                    End If
                Else
                    ' Choosing the third option disposes both dialogs and leaves early. A chooser
                    ' closed without OK falls through to the same disposal below.
                    fch.Dispose()
                    fDlg.Dispose()
                    Exit Sub
                End If
            End If
            fch.Dispose()
            fDlg.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A user without CanExportToExcell leaves here without any message. The export is taken from
    ''' grdImputs rather than m_dtResult, so the file follows the grid's current layout. Errors are
    ''' shown in a message box with the Information icon, after the cursor is reset.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            If Not DRATATO.mod_Global.G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            Dim fSave As New SaveFileDialog
            Dim fFileName As String
            With fSave
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If fSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                fFileName = fSave.FileName
            Else
                Exit Sub
            End If

            UltraGridExcelExporter1.[Export](grdImputs, fFileName)
            Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fFileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Does nothing when no row is active, and nothing happens unless the user confirms. The card
    ''' is loaded into MEM_MembershipCard by its MEM_ID and deleted, then the list is searched again
    ''' and b_MEMBERSHIPS_CHANGED is set. If Delete throws, neither step runs, and the text goes
    ''' through GetErrorMessage.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not grdImputs.ActiveRow Is Nothing Then

                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub


                Dim iID As Integer = CInt(DRATATO.mod_Global.GetValue(grdImputs.ActiveRow, "MEM_ID"))
                Dim obj As New MEM_MembershipCard(iID)

                obj.Delete()
                Call btnFind_Click(Nothing, Nothing)
                b_MEMBERSHIPS_CHANGED = True
            End If
        Catch ex As Exception
            MessageBox.Show(DRATATO.Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' After load, checking the box opens the club picker right away. Unchecking it only hides
    ''' panCompany; SetFilter clears the chosen club on the next search.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then Call btnListComp_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' If the dialog is cancelled or returns an ID of 0 or less, the previous club is kept. The
    ''' name, the label and the ID are updated together so that lblCompany always matches m_Filter.
    ''' The search is not rerun here, so the club takes effect at the next btnFind_Click.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try

            Dim fComp As New DRATATO.frm_BASE_CompanyList(3, True, False)
            If fComp.ShowDialog = Windows.Forms.DialogResult.OK Then
                If fComp.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = fComp.CHOSED_COMPANY_NAME
                    lblCompany.Text = fComp.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = fComp.CHOSED_COMPANY_ID
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SetFilter uses the sex combo only while this box is checked, so a selection left in the
    ''' hidden combo is ignored.
    ''' </summary>
    Private Sub cbSEX_CheckedChanged(sender As Object, e As EventArgs) Handles cbSEX.CheckedChanged
        cmbSEX.Visible = cbSEX.Checked
    End Sub

    ''' <summary>
    ''' In the same way, a status still selected in the hidden combo has no effect on the search.
    ''' </summary>
    Private Sub cbStatus_CheckedChanged(sender As Object, e As EventArgs) Handles cbStatus.CheckedChanged
        cmbStatus.Visible = cbStatus.Checked
    End Sub

    ''' <summary>
    ''' The district text box follows this box; SetFilter also ignores its text while the box is
    ''' unchecked.
    ''' </summary>
    Private Sub cbKotar_CheckedChanged(sender As Object, e As EventArgs) Handles cbKotar.CheckedChanged
        txtKotar.Visible = cbKotar.Checked
    End Sub
End Class

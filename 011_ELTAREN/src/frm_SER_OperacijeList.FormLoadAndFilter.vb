' Lists service operations filtered by a shared filter object, m_Filter, and is used either to
' browse them or to pick one row. The constructor stores the filter it is given, and LoadFilter
' copies its values into check boxes, panels and labels. Load styles the controls, sets the
' default dates and runs the first search. SetFilter works in the other direction: it writes the
' control state back into m_Filter and builds a readable summary through SetIspisFilter. Grid
' events send double-clicks, Enter and cell buttons to the detail, select or search handlers.
' m_FORM_LOADED keeps the company check box from opening its picker during setup.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Partial Public Class frm_SER_OperacijeList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the constructor and read only by the double-click handler, which calls btnOK_Click
    ''' when it is True and btnDetail_Click otherwise.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False    'Mode za selekciju

    Public CHOSED_NAME As String = ""     'Ime i prezime odabranog
    Public CHOSED_STROJ As String = ""
    Public CHOSED_STATUS As String = ""
    Public CHOSED_LABEL As String = ""
    Public CHOSED_SN_LABEL As String = ""

    ''' <summary>
    ''' Becomes True only at the end of Load. The constructor sets check boxes through LoadFilter,
    ''' which raises CheckedChanged, and cbCompany_CheckedChanged tests this flag so that it does
    ''' not open the company list at that point.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' The order matters. Controls are styled first, then SetControls fills in default dates, then
    ''' the first search runs with the filter the constructor received, and only after that is the
    ''' form marked as loaded.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)

        SET_GUI_LABEL_VALUE(lblResult, True)

        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblVozilo, False)
        SET_GUI_LABEL_VALUE(lblStatus)
        SET_GUI_LABEL_VALUE(lblVrsta)
        SET_GUI_LABEL_LINK(lblUserAssign, False)
        SET_GUI_TEXTBOX(txtPartner, True)

        SET_GUI_LABEL_VALUE(lblNalog)
        SET_GUI_LABEL_VALUE(lblTehnologija)

        SetControls()
        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")

        SetControlStaticText(cbVozilo, "SER_PREDMET")
        ' Runs before m_FORM_LOADED is set, so check-box events raised during the search cannot
        ' open any picker.
        btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True

    End Sub

    ''' <summary>
    ''' A DateFrom equal to Nothing is the default DateTime. For example, on the 17th of a month the
    ''' start becomes the 1st of that month at midnight and the end becomes the current time.
    ''' </summary>
    Public Sub SetControls()
        Try
            ' The current month is only the default; a date range passed in the filter is kept.
            If m_Filter.DateFrom.Equals(Nothing) Then
                dtEnd.Value = Now
                dtStart.Value = New DateTime(Now.Year, Now.Month, 1)
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The branch order decides which key wins. Escape closes the form. Any Ctrl combination goes
    ''' to ShowPrecaci. F5 and Insert add a record. A key the active text control accepts is left to
    ''' that control. The arrow keys and typed characters are handled only after those checks, and
    ''' all exceptions here are swallowed.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If (e.KeyCode = Keys.Escape) Then
                Me.Close()
            ElseIf e.Control Then
                ShowPrecaci(e)
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnAdd_Click(Nothing, Nothing)

            ElseIf ControlAceptText(Me.ActiveControl) Then
            ElseIf (e.KeyCode = Keys.Down) Then

                If Not grdItems.Focused Then
                    grdItems.Focus()
                    ' Down jumps to the last row and Up to the first row, but only when the grid
                    ' is not already focused. Once it has focus, the arrow keys move within the
                    ' grid as usual.
                    grdItems.PerformAction(UltraGridAction.LastRowInGrid)
                End If
            ElseIf (e.KeyCode = Keys.Up) Then

                If Not grdItems.Focused Then
                    grdItems.Focus()
                    grdItems.PerformAction(UltraGridAction.FirstRowInGrid)
                End If
            ElseIf SearchKeyText(e) <> "" Then    ' SLOVA  A-Z /0-9
                If Not txtPartner.Focused Then
                    txtPartner.Focus()
                    ' The typed character replaces the search text, and the caret is placed after
                    ' it so that further typing appends.
                    txtPartner.Text = SearchKeyText(e)
                    txtPartner.Select(txtPartner.Text.Length, 0)
                End If
            End If
        Catch ex2 As Exception
        End Try

    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Keeps selection in step with activation, so the activated row is also a selected
            ' row.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOffers_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' SN_LABEL opens the parent service order by SNO_SN_ID, and SNO_LABEL opens the
            ' operation itself by SNO_ID. The list is reloaded only when the detail function
            ' returns True.
            If e.Cell.Column.Key = "SN_LABEL" Then
                Dim id As Integer = GetValue(e.Cell.Row, "SNO_SN_ID")
                If (ShowServisniNalogDetail(id)) Then
                    btnFind_Click(Nothing, Nothing)
                End If
            ElseIf e.Cell.Column.Key = "SNO_LABEL" Then
                Dim id As Integer = GetValue(e.Cell.Row, "SNO_ID")
                If (ShowOperacijaDetail(id)) Then
                    btnFind_Click(Nothing, Nothing)
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Rebuilds m_FilterIspis from scratch. Each optional criterion applies only when its box is
    ''' checked and an id is set. Otherwise the id and its label are cleared, so an unchecked box
    ''' never leaves a stale id in m_Filter.
    ''' </summary>
    Public Sub SetFilter()
        Try

            m_FilterIspis = ""

            'TEXT
            If txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = txtPartner.Text.Trim
                SetIspisFilter("Partner / serijski broj: '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            ' The combo index and its status line are recorded on every call, even when no other
            ' criterion is active.
            m_Filter.INDEX = cmbComplete.SelectedIndex
            SetIspisFilter("Status: " & cmbComplete.Text)

            'Vozilo/Jedinica
            If cbVozilo.Checked And m_Filter.VoziloID > 0 Then
                SetIspisFilter(SetControlStatic("Vozilo", "SER_PREDMET_JED_NOM").ToUpper & " " & m_Filter.Vozilo)
            Else
                m_Filter.VoziloID = 0
                m_Filter.Vozilo = ""
            End If

            If cbTehnologija.Checked And m_Filter.TEHNOLOGIJA_ID > 0 Then
                SetIspisFilter("Tehnologija: " & lblTehnologija.Text)
            Else
                m_Filter.TEHNOLOGIJA_ID = 0
                lblTehnologija.Text = ""
            End If

            'Firma
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If


            ' The contact id is tested against Nothing, not against zero, and is reset to Nothing
            ' when unused.
            If cbKontakt.Checked And m_Filter.ContactID <> Nothing Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                lblContact.Text = ""
            End If

            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Korisnik: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If


            If cbStatus.Checked And m_Filter.STATUS_ID > 0 Then
                SetIspisFilter("Status: " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                lblStatus.Text = ""
            End If

            If cbVrsta.Checked And m_Filter.VRSTA_ID > 0 Then
                SetIspisFilter("Vrsta naloga: " & m_Filter.VRSTA)
            Else
                m_Filter.VRSTA_ID = 0
                lblVrsta.Text = ""
            End If

            If cbNalog.Checked And m_Filter.SERVISNI_NALOG_ID > 0 Then
                SetIspisFilter("Nalog: " & m_Filter.SERVISNI_NALOG)
            Else
                m_Filter.SERVISNI_NALOG_ID = 0
                lblNalog.Text = ""
            End If

            If cbDate.Checked Then
                ' The picker values pass through DateToMinHour and DateToMaxHour before they are
                ' stored. Leaving the range as Nothing is what SetControls and LoadFilter treat as
                ' no date range.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Razdoblje od " & DateToString(m_Filter.DateFrom) & " do " & DateToString(m_Filter.DateTo))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


            ' TIP_ID is set to 2 on every call, whatever the controls show.
            m_Filter.TIP_ID = 2

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds CrLf before each entry except the first. For example, calls with "A" and then "B" give
    ''' "A", CrLf, "B". If the existing text is only whitespace, no separator is added.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis &= vbCrLf
            m_FilterIspis &= sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub New(ByVal oFilter As BASE_FILTER, bSelectMode As Boolean, Optional ByVal bSHOW_FILTER As Boolean = True)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        lblTitle.Text = "Lista operacija"
        m_Filter = oFilter
        ' LoadFilter runs before the select-mode and user restrictions below, so those
        ' restrictions override whatever the filter it is given contains.
        LoadFilter()
        bIsSelectActive = bSelectMode
        If bSelectMode Then
            panSelect.Visible = True
            pan2.Visible = False

        Else
            panSelect.Visible = False
            pan2.Visible = True

            ' Only in browse mode are these two boxes forced, with finished parent operations off
            ' and operations in progress on.
            cbFinishedParantOperations.Checked = False
            cbOperationsInProgress.Checked = True
        End If

        If G_Korisnik_Logged.USR_CAN_VIEW_ALL_SN Then
            cbUser.AutoCheck = True
            btnListUsers.Visible = True
        Else
            ' Users without USR_CAN_VIEW_ALL_SN are locked to themselves. AutoCheck False stops
            ' clicks from toggling cbUser, and the list button is hidden.
            m_Filter.KorisnikID = G_Korisnik_Logged.ID
            m_Filter.Korisnik = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME
            cbUser.AutoCheck = False
            btnListUsers.Visible = False
        End If


        ' This repeats the user block of LoadFilter because KorisnikID may have just been changed
        ' above.
        If m_Filter.KorisnikID > 0 Then
            cbUser.Checked = True
            panUser.Visible = True
            lblUserAssign.Text = m_Filter.Korisnik
        Else
            cbUser.Checked = False
            panUser.Visible = False
        End If

        ' When bSHOW_FILTER is False, the filter panel is collapsed, but the filter still applies.
        SplitContainer1.Panel1Collapsed = (Not bSHOW_FILTER)

    End Sub


    ''' <summary>
    ''' Restores only the combo index and five criteria: vehicle, company, date, user and order.
    ''' SetFilter later clears the ids of any box left unchecked.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            cmbComplete.SelectedIndex = m_Filter.INDEX

            If m_Filter.VoziloID > 0 Then
                cbVozilo.Checked = True
                panVozilo.Visible = True
                lblVozilo.Text = m_Filter.Vozilo
            Else
                cbVozilo.Checked = False
                panVozilo.Visible = False
            End If


            If m_Filter.CompanyID > 0 Then
                ' Setting Checked here raises cbCompany_CheckedChanged. While this runs from the
                ' constructor, m_FORM_LOADED is False, so only the panel is toggled.
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            ' A stored DateFrom turns the date range on and copies both ends into the pickers.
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
                lblUserAssign.Text = m_Filter.Korisnik
            Else
                cbUser.Checked = False
                panUser.Visible = False
            End If

            If m_Filter.SERVISNI_NALOG_ID > 0 Then
                cbNalog.Checked = True
                panNalog.Visible = True
                lblNalog.Text = m_Filter.SERVISNI_NALOG
            Else
                cbNalog.Checked = False
                panNalog.Visible = False
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try

            ' Converts the cursor position from screen coordinates to grid client coordinates so
            ' that ElementFromPoint can locate the element under it.
            Dim I_POINT As System.Drawing.Point = System.Windows.Forms.Cursor.Position
            I_POINT = grdItems.PointToClient(I_POINT)

            Dim I_UI As Infragistics.Win.UIElement
            I_UI = grdItems.DisplayLayout.UIElement.ElementFromPoint(I_POINT)
            If Not I_UI Is Nothing Then
                ' Walks up the element's parents until it reaches a cell. A double-click on a
                ' header or on empty grid space reaches no cell and does nothing, and Exit Do
                ' ensures at most one action per double-click.
                Do While Not I_UI Is Nothing
                    If I_UI.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If

                        Exit Do
                    ElseIf I_UI.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf I_UI.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If
                    I_UI = I_UI.Parent
                Loop
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Enter always opens the detail view, even in select mode, unlike a double-click.
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            ' Rows with a negative PRICE_NETTO are shown in red. Any exception, such as a missing
            ' column, is shown as a message.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub cbCompany_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        ' Checking the box after load immediately opens the company picker.
        If cbCompany.Checked And m_FORM_LOADED Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        ' Only the panel is toggled here. The dates are read when SetFilter runs.
        panDate.Visible = cbDate.Checked
    End Sub
    ''' <summary>
    ''' Guards against re-entry. Changing SortedColumns inside AfterSortChange raises the event
    ''' again, and this flag makes the nested call skip its work.
    ''' </summary>
    Private _BUSSY As Boolean = False

    Private Sub grdItems_AfterSortChange(sender As Object, e As BandEventArgs) Handles grdItems.AfterSortChange
        Try
            If Not _BUSSY Then
                _BUSSY = True
                ' When no column is sorted, the guard is released before leaving.
                If grdItems.DisplayLayout.Bands(0).SortedColumns.Count = 0 Then
                    _BUSSY = False
                    Exit Sub
                End If
                ' Only the first sort column is examined. The sort direction computed below is
                ' passed to the replacement columns.
                Dim sortedCol As Infragistics.Win.UltraWinGrid.UltraGridColumn = e.Band.SortedColumns(0)

                Dim sDirection As String = " ASC"
                ' Any indicator other than Ascending is treated as descending.
                If sortedCol.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending Then
                    sDirection = " ASC"
                Else
                    sDirection = " DESC"

                End If
                Select Case sortedCol.Key
                    Case Is = "SN_LABEL"
                        ' SN_LABEL is swapped for a two-key sort on SN_GODINA, then SN_BROJ. The
                        ' second argument is the descending flag of SortedColumns.Add.
                        grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
                        grdItems.DisplayLayout.Bands(0).SortedColumns.Add("SN_GODINA", sDirection = " DESC")
                        grdItems.DisplayLayout.Bands(0).SortedColumns.Add("SN_BROJ", sDirection = " DESC")
                    ' SN_GODINA, SN_BROJ and every other column keep the sort the user set.
                    Case Is = "SN_GODINA"

                    Case Is = "SN_BROJ"

                End Select

                _BUSSY = False
            End If

        Catch ex As Exception
            ' Releasing the guard here stops a failed pass from blocking all later sort handling.
            _BUSSY = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOffers_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' The appearance is reapplied every time the grid rebuilds its layout.
        SetDataGridAppearence()

    End Sub
End Class

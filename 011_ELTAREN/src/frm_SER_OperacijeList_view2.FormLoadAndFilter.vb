' Shows a grid of service operations together with a filter panel, in either normal mode or select
' mode. The constructor receives a BASE_FILTER and stores it in m_Filter. LoadFilter copies the
' filter into the check boxes and panels, and a user without view-all rights is then forced onto
' their own user id. The Load handler styles the controls, sets a default date range and calls
' btnFind_Click once before setting m_FORM_LOADED. SetFilter goes the other way: it reads the
' controls back into m_Filter and builds the newline-separated m_FilterIspis description through
' SetIspisFilter. Grid events open details, change an operation's status through frm_BASE_DB_Get,
' confirm or open a row on double-click, and rewrite sorting on SN_LABEL.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports WooCommerceNET
Imports DRATATO
Imports DRATATO.mod_Functions

Partial Public Class frm_SER_OperacijeList_view2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styling and SetControls run before the first btnFind_Click so that the grid is filled with
    ''' default dates already in place. m_FORM_LOADED becomes True only after that call succeeds.
    ''' Handlers that test the flag, such as cbCompany_CheckedChanged, therefore stay passive while
    ''' the constructor and LoadFilter set check boxes in code.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            panSelect.BackColor = Var_Color_PanelBackground
            SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground


            '#########################################
            'setiranje boje textboxeva na pozadinu forme
            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle2)

            '***************************************************
            'SEARCH PODACA za LISTU
            SET_GUI_LABEL_VALUE(lblResult, True)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblVozilo, False)
            SET_GUI_LABEL_VALUE(lblStatus, False)
            SET_GUI_LABEL_VALUE(lblVrsta, False)
            SET_GUI_LABEL_LINK(lblUserAssign, False)

            '******************************************************************************

            SET_GUI_TEXTBOX(txtPartner, True)
            SET_GUI_LABEL_VALUE(lblNalog)

            SET_GUI_LABEL_VALUE(lblTehnologija)

            SetControls()


            ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")

            'SET LANGUAGE
            SetControlStaticText(cbVozilo, gLP.SER_PREDMET)

            ' The first search runs while m_FORM_LOADED is still False. If this call throws, the
            ' flag is never set.
            btnFind_Click(Nothing, Nothing)
            m_FORM_LOADED = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the date pickers only when the filter carries no DateFrom: the range runs from the
    ''' first day of the current month at midnight to the current moment. When DateFrom is set,
    ''' LoadFilter has already copied it into the pickers. The defaults are not applied to the
    ''' filter until cbDate is checked and SetFilter runs.
    ''' </summary>
    Sub SetControls()
        Try
            If m_Filter.DateFrom.Equals(Nothing) Then
                dtEnd.Value = Now
                dtStart.Value = New Date(Now.Year, Now.Month, 1)
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The branch order matters: Escape closes the form, any Ctrl combination goes to ShowPrecaci,
    ''' and F5 or Insert call btnAdd_Click. Only keys pressed while the active control does not
    ''' accept text reach the navigation and type-to-search branch. Exceptions here are ignored, so
    ''' a failing shortcut shows no message.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Escape Then
                'IZLAZ IZ FROMA
                Me.Close()
            ElseIf e.Control = True Then
                ShowPrecaci(e)
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnAdd_Click(Nothing, Nothing)
            ElseIf DRATATO.mod_Functions.ControlAceptText(Me.ActiveControl) = False Then


                ' A single Up or Down press both moves focus into the grid and steps one row. Once
                ' the grid has focus, these branches do nothing and the grid handles the arrow
                ' keys itself.
                If e.KeyCode = Keys.Down Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If grdItems.Focused = False Then
                        grdItems.Focus()
                        grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
                    End If
                ElseIf SearchKeyText(e) <> "" Then
                    ' Only letters, digits without Shift and number-pad digits start a new search:
                    ' the key's text replaces any text, so the A key gives "A" and
                    ' NumPad5 gives "5".
                    If txtPartner.Focused = False Then
                        txtPartner.Focus()
                        txtPartner.Text = SearchKeyText(e)
                        ' The caret goes to the end so that the next keystrokes append to the
                        ' first character instead of replacing it.
                        txtPartner.Select(txtPartner.Text.Length, 0)
                    End If
                End If


            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the activated row keeps selection in step with keyboard navigation, so code
    ''' working on selected rows sees the row the user moved to.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the key of the clicked button column. SN_LABEL opens the service order by
    ''' SN_ID, SNO_LABEL opens the operation by SNO_ID, and EDIT_STATUS_O lets the user pick a
    ''' status and writes it for that operation.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try

            If e.Cell.Column.Key = "SN_LABEL" Then


                Dim iID As Integer = GetValue(e.Cell.Row, "SN_ID")
                mod_Functions.ShowServisniNalogDetail(iID)


            ElseIf e.Cell.Column.Key = "SNO_LABEL" Then


                Dim iID As Integer = GetValue(e.Cell.Row, "SNO_ID")


                mod_Functions.ShowOperacijaDetail(iID)


            ElseIf e.Cell.Column.Key = "EDIT_STATUS_O" Then


                Dim iOperacija_id As Integer = GetValue(e.Cell.Row, "SNO_ID")

                Dim oStatusListDialog As frm_SER_StatusLista
                oStatusListDialog = New frm_SER_StatusLista(True, True, False)
                Dim iStatusID As Integer
                If oStatusListDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' A dialog closed with OK but with a CHOSED_ID of zero or less changes
                    ' nothing.
                    If oStatusListDialog.CHOSED_ID > 0 Then

                        iStatusID = oStatusListDialog.CHOSED_ID



                        If iStatusID > 0 Then

                            Try
                                ' The operation id and the chosen status id travel in a
                                ' BASE_FILTER to frm_BASE_DB_Get under action 117. That work
                                ' happens while the dialog is shown modally, and isOK and
                                ' m_bw_ErrMess report the outcome afterwards.
                                Dim oUF As New BASE_FILTER

                                oUF.OPERACIJA_ID = iOperacija_id
                                oUF.STATUS_ID = iStatusID
                                Dim oDataBaseUpdate As New frm_BASE_DB_Get

                                oDataBaseUpdate.SetAction(117, oUF)
                                oDataBaseUpdate.ShowDialog()


                                If oDataBaseUpdate.isOK = True Then

                                    ' Refreshing rebuilds the grid and loses the current row, so
                                    ' GridRowSelect finds the edited operation again by its
                                    ' SNO_ID.
                                    btnFind_Click(Nothing, Nothing)
                                    GridRowSelect(grdItems, iOperacija_id, "SNO_ID")


                                Else

                                    MessageBox.Show(oDataBaseUpdate.m_bw_ErrMess, "Greška", System.Windows.Forms.MessageBoxButtons.OK,
                                        System.Windows.Forms.MessageBoxIcon.Error)
                                End If
                                ' Dispose comes after isOK and m_bw_ErrMess have been read,
                                ' because both are read from the dialog object.
                                oDataBaseUpdate.Dispose()

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try

                        End If
                    End If
                End If



            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the control state into m_Filter and rebuilds m_FilterIspis from scratch. Each
    ''' optional criterion is kept only when its check box is checked and its id is already
    ''' positive, or non-empty for the contact. Otherwise the id is reset and its label cleared, so
    ''' unchecking a box also forgets the chosen value. For example, cbCompany checked with
    ''' CompanyID 0 leaves CompanyID at 0, clears lblCompany and adds no "Firma" line.
    ''' </summary>
    Sub SetFilter()
        Try
            m_FilterIspis = ""
            'BROJ PARTNERA
            If txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = txtPartner.Text.Trim
                SetIspisFilter("Partner / serijski broj: '" + m_Filter.FindString + "'")
            Else
                m_Filter.FindString = ""
            End If



            'STATUS
            m_Filter.INDEX = cmbComplete.SelectedIndex
            SetIspisFilter("Status: " + cmbComplete.Text)

            'VOZILO
            If cbVozilo.Checked And m_Filter.VoziloID > 0 Then
                SetIspisFilter(DRATATO.mod_Language.SetControlStatic("Vozilo", "SER_PREDMET_JED_NOM", True).ToUpper() + " " + m_Filter.Vozilo)

            Else

                'reset filter 
                m_Filter.VoziloID = 0
                m_Filter.Vozilo = ""
            End If


            'TEHNOLOGIJA
            If cbTehnologija.Checked And m_Filter.TEHNOLOGIJA_ID > 0 Then
                SetIspisFilter("Tehnologija: " + lblTehnologija.Text)

            Else

                'reset filter 
                m_Filter.TEHNOLOGIJA_ID = 0
                lblTehnologija.Text = ""
            End If

            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " + m_Filter.CompanyName)
            Else
                'reset filter
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            ' Guid.Empty means "no contact". On reset only the id and label are cleared, and
            ' ContactName keeps its old text.
            If cbKontakt.Checked And m_Filter.ContactID.Equals(Guid.Empty) = False Then

                SetIspisFilter("Kontakt: " + m_Filter.ContactName)
            Else
                'reset Contact filter
                m_Filter.ContactID = Guid.Empty
                lblContact.Text = ""
            End If

            'KORISNIK
            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Korisnik: " + m_Filter.Korisnik)
            Else
                'reset filter
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If

            'STATUS
            If cbStatus.Checked And m_Filter.STATUS_ID > 0 Then
                SetIspisFilter("Status: " + m_Filter.STATUS)
            Else

                'reset filter 
                m_Filter.STATUS_ID = 0
                lblStatus.Text = ""
            End If
            'VRSTA
            If cbVrsta.Checked And m_Filter.VRSTA_ID > 0 Then
                SetIspisFilter("Vrsta naloga: " + m_Filter.VRSTA)
            Else

                'reset filter 
                m_Filter.VRSTA_ID = 0
                lblVrsta.Text = ""
            End If

            If cbNalog.Checked And m_Filter.SERVISNI_NALOG_ID > 0 Then
                SetIspisFilter("Nalog: " + m_Filter.SERVISNI_NALOG)
            Else

                'reset filter 
                m_Filter.SERVISNI_NALOG_ID = 0
                lblNalog.Text = ""
            End If


            ' When checked, the bounds come from the pickers through DateToMinHour and
            ' DateToMaxHour. When unchecked, both are set to Nothing, which SetControls and
            ' LoadFilter read as "no date range".
            If cbDate.Checked Then

                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Razdoblje od " + DateToString(m_Filter.DateFrom, False) + " do " + DateToString(m_Filter.DateTo, False))
            Else

                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If
            ' TIP_ID is forced to 2 on every call, independent of any control.
            m_Filter.TIP_ID = 2
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one line to m_FilterIspis, putting a newline before it only when the text so far is not
    ''' blank, so the result never starts with an empty line. Calls "Status: A" then "Firma: B" give
    ''' two lines. SetFilter must clear m_FilterIspis first, or lines from an earlier call remain.
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis += vbNewLine
            End If

            m_FilterIspis += sMessage

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Records the mode passed to the constructor so that a double-click knows whether to confirm
    ''' the row or open its detail.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False
    ''' <summary>
    ''' The order is needed: InitializeComponent must create the controls before LoadFilter writes
    ''' to them. The user block is handled again after the rights check because that check may
    ''' overwrite KorisnikID after LoadFilter already ran. In select mode panSelect replaces pan2.
    ''' Passing bSHOW_FILTER False collapses the filter panel.
    ''' </summary>
    Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bSHOW_FILTER As Boolean = True)

        ' This call is required by the designer.
        InitializeComponent()


        Me.lblTitle.Text = "Lista operacija"

        m_Filter = oFilter

        LoadFilter()
        bIsSelectActive = bSelectMode
        If bSelectMode = True Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

        If G_Korisnik_Logged.USR_CAN_VIEW_ALL_SN = True Then
            cbUser.AutoCheck = True
            btnListUsers.Visible = True
        Else

            'ako je filter postavljen na nekog drugog, ali korisnik ne moze mjenjati postaviti ga na njega, da se vidi SVOJE
            m_Filter.KorisnikID = G_Korisnik_Logged.ID
            m_Filter.Korisnik = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME
            cbUser.AutoCheck = False
            btnListUsers.Visible = False
        End If


        ' Repeats LoadFilter's user step so that the check box, panel and label match a KorisnikID
        ' that may have just been replaced.
        If m_Filter.KorisnikID > 0 Then
            cbUser.Checked = True
            panUser.Visible = True
            lblUserAssign.Text = m_Filter.Korisnik
        Else
            cbUser.Checked = False
            panUser.Visible = False
        End If
        SplitContainer1.Panel1Collapsed = Not bSHOW_FILTER
    End Sub

  

    ''' <summary>
    ''' The reverse of SetFilter for the combo index, vehicle, company, date range, user and service
    ''' order. Each check box is checked and its panel shown only when the filter holds a value.
    ''' Technology, contact, status and type are not restored here. Setting cbCompany.Checked raises
    ''' cbCompany_CheckedChanged, which opens no picker because m_FORM_LOADED is still False.
    ''' </summary>
    Sub LoadFilter()
        Try

            cmbComplete.SelectedIndex = m_Filter.INDEX

            'VOZILO
            If m_Filter.VoziloID > 0 Then
                cbVozilo.Checked = True
                panVozilo.Visible = True
                lblVozilo.Text = m_Filter.Vozilo
            Else
                cbVozilo.Checked = False
                panVozilo.Visible = False
            End If

            'FIRMA
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If


            ' DateTo is copied together with DateFrom, so a filter with a DateFrom is expected to
            ' carry a DateTo as well.
            If Not m_Filter.DateFrom.Equals(Nothing) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            'KORISNIK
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

    ''' <summary>
    ''' Converts the cursor position into grid client coordinates and takes the UI element under it.
    ''' It then walks up through the parent elements until it finds a cell. Double-clicks on headers
    ''' or empty grid area reach the top of the chain without a cell and do nothing. A cell calls
    ''' btnOK_Click in select mode and btnDetail_Click otherwise.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pt = Cursor.Position
            pt = grdItems.PointToClient(pt)

            Dim elem As Infragistics.Win.UIElement
            elem = CType(grdItems.DisplayLayout.UIElement, Infragistics.Win.UIElement).ElementFromPoint(pt)


            If Not elem Is Nothing Then
                While Not elem Is Nothing

                    If elem.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Sub

                    ElseIf elem.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf elem.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    elem = elem.Parent
                End While
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the detail of the current row, the same as a double-click outside select mode.
    ''' </summary>
    Private Sub grdAccount_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Rows with a negative PRICE_NETTO are drawn in red. A row without that column raises an
    ''' exception, which is shown as a message.
    ''' </summary>
    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box opens the company picker straight away, but only once loading has finished.
    ''' Unchecking only hides the panel; the company values are cleared later by SetFilter.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED = True Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    ''' <summary>
    ''' Guards against re-entry: changing SortedColumns inside the handler raises AfterSortChange
    ''' again, and the flag turns that nested call into a no-op. It is reset on every exit path,
    ''' including an exception.
    ''' </summary>
    Dim _BUSSY As Boolean = False
    Private Sub grdItems_AfterSortChange(sender As Object, e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles grdItems.AfterSortChange
        Try
            If _BUSSY = False Then
                _BUSSY = True

                If grdItems.DisplayLayout.Bands(0).SortedColumns.Count = 0 Then
                    _BUSSY = False
                    Exit Sub

                End If
                ' Only the first sorted column counts. Any indicator other than Ascending is
                ' treated as descending.
                Dim oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = e.Band.SortedColumns(0)
                Dim sKey As String = " ASC"

                If oColumn.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending Then
                    sKey = " ASC"
                Else
                    sKey = " DESC"

                End If

                ' Sorting by SN_LABEL is replaced by a two-key sort on SN_GODINA, then SN_BROJ.
                ' Both keys follow the direction indicator that was clicked.
                If oColumn.Key = "SN_LABEL" Then
                    grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
                    ' The second argument of Add marks the column as descending. Clicking SN_LABEL
                    ' with an ascending indicator gives sKey " ASC", so both calls pass False:
                    ' rows sort by SN_GODINA, then by SN_BROJ within the same year.
                    grdItems.DisplayLayout.Bands(0).SortedColumns.Add("SN_GODINA", sKey = " DESC")
                    grdItems.DisplayLayout.Bands(0).SortedColumns.Add("SN_BROJ", sKey = " DESC")
                ElseIf oColumn.Key = "BL_BROJ" Then
                ElseIf oColumn.Key = "BL_GODINA" Then
                End If

                _BUSSY = False
            End If
        Catch ex As Exception
            _BUSSY = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The appearance is set again each time the grid initializes its layout, so it is restored
    ''' after the layout is rebuilt.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        SetDataGridAppearence()
    End Sub
End Class

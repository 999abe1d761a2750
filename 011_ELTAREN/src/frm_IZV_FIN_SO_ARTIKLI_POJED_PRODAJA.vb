' Maintains a report filter for a grid of sales-order articles, which can be opened to browse or
' to pick a row. The constructor takes the shared m_Filter object, copies part of it into the
' checkboxes, labels and date pickers through LoadFilter, and then chooses between select and
' regular mode. SetFilter reverses that flow: it writes the checkbox state back into m_Filter and
' builds the printable m_FilterIspis text one line at a time through SetIspisFilter. The Load
' handler sets m_FORM_LOADED only after setup is finished, so checkbox changes made while the form
' is being built never open pick lists. Grid clicks, double-clicks and keys all route to the
' detail, add and close handlers.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports Infragistics.Win


Partial Public Class frm_IZV_FIN_SO_ARTIKLI_POJED
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the constructor's bSelectMode. A double-click on a cell closes through
    ''' btnClose_Click when this is True and opens detail through btnDetail_Click otherwise.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Stays False while the constructor's LoadFilter ticks cbCompany, so cbCompany_CheckedChanged
    ''' does not pop up the company list before the form is shown.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Private FILTER_ACTIVE As Boolean = False

    ''' <summary>
    ''' Applies colours and label styles, then fills the date defaults. The loaded flag is set only
    ''' as the very last step.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'SET COLORS
        pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        pan2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Me.SplitContainer1.Panel2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground

        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
        mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)

        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtStart, True)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtEnd, True)

        mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblOrgJed, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblStatus, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblUserAssign, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblResult, True)
        mod_GUI.SET_GUI_LABEL_VALUE(lblGrupa, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblArtikl, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblCompanyDobavljac, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblNadGrupa, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblProfitniCentar, False)

        SetControls()
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Fills the date pickers only when the filter carries no start date. The range then runs from
    ''' the 1st of the current month at midnight to now, so on the 17th the pickers show the 1st and
    ''' today's current time.
    ''' </summary>
    Public Sub SetControls()
        Try

            ' Comparing to Nothing tests for the default Date value. SetFilter stores that same
            ' default when the date box is unchecked, so it serves as the marker for "no date
            ' filter".
            If m_Filter.DateFrom.Equals(Nothing) Then
                dtEnd.Value = Now
                dtStart.Value = New Date(Now.Year, Now.Month, 1)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception here is swallowed silently. Ctrl is tested before F5 and Insert, so Ctrl+F5
    ''' goes to ShowPrecaci rather than to btnAdd_Click.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.Control Then
                mod_Functions.ShowPrecaci(e)
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                btnAdd_Click(Nothing, Nothing)
            Else
                ' When the focused control accepts text, the key is left entirely to that control,
                ' so arrow keys keep working inside text fields.
                If DRATATO.mod_Functions.ControlAceptText(Me.ActiveControl) Then
                    Exit Sub
                Else
                    If e.KeyCode = Keys.Down Then
                        ' Focus moves into the grid and steps one row only when the grid is not
                        ' already focused. Once it has focus, the grid's own arrow handling moves
                        ' the row.
                        If Not grdItems.Focused Then
                            grdItems.Focus()
                            grdItems.PerformAction(UltraWinGrid.UltraGridAction.BelowRow)
                        End If
                    ElseIf e.KeyCode = Keys.Up Then
                        If Not grdItems.Focused Then
                            grdItems.Focus()
                            grdItems.PerformAction(UltraWinGrid.UltraGridAction.AboveRow)
                        End If
                    ElseIf e.KeyCode > 47 Then
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps selection in step with activation, so keyboard moves through the grid also highlight
    ''' the row.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The SO_LABEL button opens detail. The ART_NAZIV button reads ART_ID from the active row and
    ''' passes it to ShowArticalDetail together with 0.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "SO_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "ART_NAZIV" Then
                ' If GetValue returns something that cannot convert to Integer, the exception is
                ' caught and shown below.
                Dim artId As Integer = GetValue(grdItems.ActiveRow, "ART_ID")
                ShowArticalDetail(artId, 0)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each criterion survives only when its checkbox is ticked and its ID is above zero. Otherwise
    ''' its ID, name and label are cleared, so an unticked box never leaves a stale value in
    ''' m_Filter. For example, with cbCompany ticked and CompanyID 5 a "Firma:" line is added, but
    ''' with the box unticked CompanyID becomes 0.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' The description is reset first, so the activity line always comes first and carries
            ' no leading line break.
            m_FilterIspis = ""
            m_Filter.INDEX = cmbComplete.SelectedIndex
            SetIspisFilter("Aktivnost: " & cmbComplete.Text)

            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbArtikal.Checked And m_Filter.ARTIKL_ID > 0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)
            Else
                m_Filter.ARTIKL_ID = 0
                lblArtikl.Text = ""
            End If

            If cbGrupaArtikala.Checked And m_Filter.GROUP_ID > 0 Then
                ' The group, parent-group and profit-centre lines take their text from the label,
                ' while company, supplier, status, user and org-unit lines use the name stored in
                ' m_Filter.
                SetIspisFilter("Grupa artikala: " & lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If
            If cbGroupMain.Checked And m_Filter.GROUP_MAIN_ID > 0 Then
                SetIspisFilter("Nad grupa artikala: " & lblNadGrupa.Text)
            Else
                m_Filter.GROUP_MAIN_ID = 0
                lblNadGrupa.Text = ""
            End If
            If cbCompanyDobavljac.Checked And m_Filter.CompanyID_DOBAVLJAC > 0 Then
                SetIspisFilter("Dobavljač: " & m_Filter.CompanyName_DOBAVLJAC)
            Else
                m_Filter.CompanyID_DOBAVLJAC = 0
                m_Filter.CompanyName_DOBAVLJAC = ""
                lblCompanyDobavljac.Text = ""
            End If

            ' Status is reported only when its box is checked and a status is chosen.
            If cbStatus.Checked And m_Filter.STATUS_ID > 0 Then
                SetIspisFilter("Status naloga: " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                lblStatus.Text = ""
            End If

            ' The date range depends only on the checkbox, with no ID test. Both picker values are
            ' passed through DateToMinHour and DateToMaxHour before they are stored and printed.
            If cbDate.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Nalozi od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                ' Storing Nothing makes LoadFilter and SetControls treat the date filter as
                ' absent.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Odgovorni korisnik: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If

            If cbOrgJed.Checked And m_Filter.ORG_UNIT_ID > 0 Then
                SetIspisFilter("Organizacijska jedinica: " & m_Filter.ORG_UNIT_NAME)
            Else
                m_Filter.ORG_UNIT_ID = 0
                lblOrgJed.Text = ""
            End If
            If cbProfitniCentar.Checked And m_Filter.MJESTO_TROSKA_ID > 0 Then
                SetIspisFilter("Profitni centar: " & lblProfitniCentar.Text)
            Else
                m_Filter.MJESTO_TROSKA_ID = 0
                lblProfitniCentar.Text = ""
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A CRLF is added before the message only when text already exists. After "Aktivnost: X",
    ''' adding "Firma: Y" yields those two lines, while the first call after the reset in SetFilter
    ''' adds no break.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis + vbCrLf
            End If
            m_FilterIspis = m_FilterIspis + sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent must run before any control is touched, and m_Filter must be assigned
    ''' before LoadFilter because LoadFilter reads it.
    ''' </summary>
    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER, ByVal bSelectMode As Boolean)

        ' Ovaj poziv je obavezan za dizajner.
        InitializeComponent()
        lblTitle.Text = "Artikli u prodajnim nalozima"
        m_Filter = oFilter
        Me.LoadFilter()
        bIsSelectActive = bSelectMode

        'set stil forme - select mode ili regular mode
        If bSelectMode Then
            Me.panSelect.Visible = True
            Me.pan2.Visible = False
        Else
            Me.panSelect.Visible = False
            Me.pan2.Visible = True
        End If

        ' This runs after LoadFilter and overrides its user settings. Users allowed to administer
        ' get an unticked, hidden user criterion even if the filter held a user. Everyone else
        ' gets the box ticked and locked, with AutoCheck off, the user list button hidden, and the
        ' label fixed to m_Filter.Korisnik.
        If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO = True Then
            Me.cbUser.Checked = False
            panUser.Visible = False
            Me.cbUser.AutoCheck = True
            Me.btnListUsers.Visible = True
        Else
            Me.cbUser.Checked = True
            panUser.Visible = True
            Me.lblUserAssign.Text = m_Filter.Korisnik
            Me.cbUser.AutoCheck = False
            Me.btnListUsers.Visible = False
        End If

        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Restores only company, date, user and status from m_Filter into the controls. For user and
    ''' status the else branch just hides the panel and leaves the checkbox as it was. Setting
    ''' cbCompany.Checked fires its handler, but the loaded flag is still False at this point.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.CompanyID > 0 Then
                Me.cbCompany.Checked = True
                Me.panCompany.Visible = True
                Me.lblCompany.Text = m_Filter.CompanyName
            Else
                Me.cbCompany.Checked = False
                Me.panCompany.Visible = False
            End If

            If Not m_Filter.DateFrom.Equals(Nothing) Then
                Me.cbDate.Checked = True
                Me.panDate.Visible = True
                Me.dtStart.Value = m_Filter.DateFrom
                Me.dtEnd.Value = m_Filter.DateTo
            Else
                Me.cbDate.Checked = False
                Me.panDate.Visible = False
            End If

            If m_Filter.KorisnikID > 0 Then
                Me.cbUser.Checked = True
                Me.panUser.Visible = True
                Me.lblUserAssign.Text = m_Filter.Korisnik
            Else
                Me.panUser.Visible = False
            End If

            If m_Filter.STATUS_ID > 0 Then
                Me.cbStatus.Checked = True
                Me.panStatus.Visible = True
                Me.lblStatus.Text = m_Filter.STATUS
            Else
                Me.panStatus.Visible = False
            End If



            ' A stored INDEX outside the combo's item range makes SelectedIndex throw, and that
            ' exception is shown by the handler below.
            Me.cmbComplete.SelectedIndex = m_Filter.INDEX
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#Region "APPEARENCE    -    Integer"

    ''' <summary>
    ''' Hit-tests the cursor and walks up the parent UI elements from the innermost one, such as the
    ''' text inside a cell, until a cell element is found. Double-clicks on a header or on empty
    ''' grid space reach no cell and do nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim mPoint As Point = Cursor.Position ' Get Location
            ' Convert to client Location
            mPoint = grdItems.PointToClient(mPoint)
            Dim mUI As UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(mPoint)
            If Not mUI Is Nothing Then
                Do Until mUI Is Nothing

                    If mUI.GetType Is GetType(UltraWinGrid.CellUIElement) = True Then
                        ' This is Cell 
                        If bIsSelectActive Then
                            btnClose_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Do
                    ElseIf mUI.GetType Is GetType(UltraWinGrid.HeaderUIElement) = True Then
                        ' This is a Header
                    ElseIf mUI.Control.GetType Is GetType(UltraWinGrid.UltraGrid) = True Then
                        ' This is grid
                    End If
                    ' Get Parent Ui element
                    mUI = mUI.Parent
                Loop
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The company panel follows the box. Ticking it after load opens the company list straight
    ''' away so a company can be chosen.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCompany.CheckedChanged
        Me.panCompany.Visible = Me.cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then
            Me.btnListComp_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Only shows or hides the pickers. The dates themselves are read later in SetFilter.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDate.CheckedChanged
        Me.panDate.Visible = Me.cbDate.Checked
    End Sub

    Private Sub grdData_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    ''' <summary>
    ''' Counts only the rows that pass the grid's filter, excluding group-by rows, so 120 rows
    ''' filtered down to 15 show "Broj stavki u listi: 15". Errors are ignored.
    ''' </summary>
    Public Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub

End Class

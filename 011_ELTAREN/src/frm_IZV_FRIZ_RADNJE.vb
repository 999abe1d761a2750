' Shows a filterable grid of work-order and bill item lines. The user can open order or bill
' details from it or export it to an Excel workbook. The constructor copies the BASE_FILTER it
' receives into the controls through LoadFilter. On Load, btnFind_Click runs a first search:
' SetFilter writes the controls back into that filter and builds the m_FilterIspis description,
' and a modal frm_BASE_DB_Get dialog returns the result table bound to the grid. The picker
' dialogs write their choices straight into m_Filter, and SetFilter drops any criterion whose
' checkbox is off. In select mode, double-click or OK hands the active row and the selection back
' through the public CHOSED_ fields.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO.mod_GUI
Public Class frm_IZV_FRIZ_RADNJE
    ''' <summary>
    ''' Applies colours and label styles, then runs btnFind_Click once so the grid is already filled
    ''' when the form appears, using the filter LoadFilter placed in the controls during
    ''' construction.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender as Object, e as EventArgs) Handles MyBase.Load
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
        SET_GUI_LABEL_VALUE(lblStatus, False)
        SET_GUI_LABEL_LINK(lblUserAssign, False)
        SET_GUI_TEXTBOX(txtPartner, True, True, False)


        SetControls()


        ttInfo.SetToolTip(Me.btnExportExcel, "Izvoz liste u excel dokument")

        ' Passing Nothing for sender and e works because btnFind_Click reads neither argument.
        btnFind_Click(Nothing, Nothing)
    End Sub

    Public Sub SetControls()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key is handed to mod_Functions.ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender as Object, e as KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub

    Private Sub grdUsers_AfterRowActivate(sender as Object, e as EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Keeps the activated row selected as well, so the Selected.Rows collection read in
            ' btnOK_Click contains the row reached by keyboard or mouse; with no active row the
            ' exception is caught and shown.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SN_LABEL goes through btnDetail_Click, which uses the grid's active row, while BL_LABEL
    ''' reads BL_ID from the clicked cell's own row and opens that bill.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(sender as Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "SN_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "BL_LABEL" Then
                mod_Functions.ShowBillDetail(GetValue(e.Cell.Row, "BL_ID"))
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the screen cursor position into grid client coordinates and walks from the element
    ''' under it up through its parents. It acts only when a CellUIElement is in that chain, so
    ''' double-clicks on headers or empty grid area do nothing. In select mode the double-click
    ''' confirms like OK; otherwise it opens the work order detail.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(sender as Object, e as EventArgs) Handles grdItems.DoubleClick
        Try
            Dim apt As Point = Cursor.Position

            apt = grdItems.PointToClient(apt)
            Dim ui As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(apt)
            ' found something at mouse location 
            If Not (ui Is Nothing) Then
                ' loop over the parent chain 
                While Not ui Is Nothing
                    If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            Me.btnOK_Click(Nothing, Nothing)
                        Else
                            Me.btnDetail_Click(Nothing, Nothing)
                        End If
                        ' Return ends the walk so the action runs once per double-click.
                        Return
                    ElseIf ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        ' check UIElement to see if it is part of the grid 
                    ElseIf ui.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                       
                    End If
                    ' The header and grid branches are empty, so the loop keeps climbing until
                    ' Parent is Nothing and then falls through without action.
                    ui = ui.Parent
                End While
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the control values into m_Filter and rebuilds m_FilterIspis with one line per active
    ''' criterion; that text becomes lblResult and the first cell of the Excel export. A criterion
    ''' whose checkbox is off, or whose picked value is missing, is reset in m_Filter and its label
    ''' cleared, so the next query does not apply it.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' Reset first, because SetIspisFilter appends to whatever text is already there.
            m_FilterIspis = ""

            ' Example: text "  ABC " is stored as "ABC"; blank text clears FindString instead of
            ' keeping the previous search term.
            If txtPartner.Text.Trim <> "" Then
                m_Filter.FindString = txtPartner.Text.Trim
                SetIspisFilter("Partner / serijski broj: '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            ' The status combo is always written, so its line appears in the description on every
            ' search.
            m_Filter.INDEX = Me.cmbComplete.SelectedIndex
            SetIspisFilter("Status: " & Me.cmbComplete.Text)

            ' Needs both the checkbox and a contact chosen in btnListContacts_Click; comparing
            ' with Nothing tests against the default value of ContactID's type.
            If Me.cbKontakt.Checked And m_Filter.ContactID <> Nothing Then
                SetIspisFilter("Stranka: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                Me.lblContact.Text = ""
            End If

            ' The user criterion counts only with the checkbox ticked and a positive ID from
            ' btnListUsers_Click.
            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Djelatnik: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                Me.lblUserAssign.Text = ""
            End If

            ' STATUS_ID is filled only by btnListStatusi_Click, so ticking the box without picking
            ' a status leaves the criterion off.
            If cbStatus.Checked And m_Filter.STATUS_ID > 0 Then
                SetIspisFilter("Status: " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                Me.lblStatus.Text = ""
            End If

            If Me.cbDate.Checked Then
                ' The picker values pass through DateToMinHour and DateToMaxHour before storage;
                ' btnFind_Click then rejects a start later than the end.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Razdoblje od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                ' Nothing gives both fields the default Date value, which LoadFilter reads as "no
                ' date criterion" when a form is built again from this filter.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


            If cbRacuniBezNaloga.Checked Then
                Me.SetIspisFilter("Uključeni računi koji nisu kreirani iz servisnog naloga")
                m_Filter.USE_BILLS_WITHOUT_SN = True
            Else
                m_Filter.USE_BILLS_WITHOUT_SN = False
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one line and adds a line break only when text already exists; for "A" then "B" the
    ''' result is "A", vbNewLine, "B".
    ''' </summary>
    Public Sub SetIspisFilter(sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis &= vbNewLine
            End If
            m_FilterIspis &= sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "CONSTRUCTOR"

    ''' <summary>
    ''' Filter from the constructor; read by LoadFilter, updated by SetFilter and the picker
    ''' handlers, and passed to the query dialog in btnFind_Click.
    ''' </summary>
    Dim m_Filter As BASE_FILTER
    ''' <summary>
    ''' Readable list of the active criteria, rebuilt by SetFilter on each search.
    ''' </summary>
    Dim m_FilterIspis As String
    ''' <summary>
    ''' Table from the last successful query, bound to grdItems.
    ''' </summary>
    Dim m_dtResult As DataTable

    ''' <summary>
    ''' Fixed at construction; decides whether double-click confirms or opens details and whether
    ''' SN_LABEL is shown as a button.
    ''' </summary>
    Private bIsSelectActive As Boolean = False
   
    ''' <summary>
    ''' Results for the caller in select mode, set only by btnOK_Click.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public CHOSED_ROWS As SelectedRowsCollection

    ''' <summary>
    ''' InitializeComponent has to run before the title, LoadFilter and the panel visibility touch
    ''' any control. Select mode shows panSelect and hides pan2; the normal mode does the reverse.
    ''' </summary>
    Public Sub New(oFilter As BASE_FILTER, bSelectMode As Boolean)
        InitializeComponent()
        lblTitle.Text = "Rekapitulacija izvršenih usluga / robe u radnim nalozima "
        m_Filter = oFilter
        LoadFilter()


        bIsSelectActive = bSelectMode

        If bSelectMode Then
            Me.panSelect.Visible = True
            Me.pan2.Visible = False
        Else
            Me.panSelect.Visible = False
            Me.pan2.Visible = True
        End If

        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Mirrors m_Filter into the controls: each optional criterion that holds a value gets its
    ''' checkbox ticked, its panel shown and its label filled, and an empty one is unticked and
    ''' hidden.
    ''' </summary>
    Sub LoadFilter()
        Try
            ' Writes INDEX straight into SelectedIndex, so the stored value has to be a valid
            ' index for cmbComplete.
            Me.cmbComplete.SelectedIndex = m_Filter.INDEX


            If m_Filter.DateFrom <> Nothing Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                ' DateTo is taken as stored; the start/end order is only checked when a search
                ' runs.
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            If m_Filter.ContactID <> Nothing Then
                cbKontakt.Checked = True
                panKontakt.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbKontakt.Checked = False
                panKontakt.Visible = False
            End If

            If (m_Filter.KorisnikID <> 0) Then
                cbUser.Checked = True
                panUser.Visible = True
                lblUserAssign.Text = m_Filter.Korisnik
            Else
                cbUser.Checked = False
                panUser.Visible = False
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "GRID"

    Private Sub grdAccount_DoubleClick(sender as Object, e as EventArgs)
        Try
            Dim apt As Point = Cursor.Position

            apt = grdItems.PointToClient(apt)
            Dim ui As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(apt)
            ' found something at mouse location 
            If Not (ui Is Nothing) Then
                ' loop over the parent chain 
                While Not ui Is Nothing
                    If ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            Me.btnOK_Click(Nothing, Nothing)
                        Else
                            Me.btnDetail_Click(Nothing, Nothing)
                        End If
                        Return
                    ElseIf ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        ' check UIElement to see if it is part of the grid 
                    ElseIf ui.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    ui = ui.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_KeyDown(sender as Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub grdAccount_InitializeRow(sender as Object, e As InitializeRowEventArgs)
        Try
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub cbDate_CheckedChanged(sender as Object, e as EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
    ''' <summary>
    ''' Sum summaries are added only when not already present and only if the column exists. Later
    ''' passes therefore add no duplicates, and a result without one of these columns raises no
    ''' error.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout

        Try
            GridSettingsColors(grdItems, True)

            Me.grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            Dim sKey As String

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            ' Each of the four price columns gets a bold, right-aligned sum in the fixed footer
            ' with thousands separators and two decimals, e.g. 1234.5 shows as 1,234.50 in an
            ' English culture.
            sKey = "BA_STAVKA_VPC"
            If (Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey)) And (grdItems.DisplayLayout.Bands(0).Columns.Exists(sKey)) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = DefaultableBoolean.True
            End If

            sKey = "BA_STAVKA_MPC"
            If (Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey)) And (grdItems.DisplayLayout.Bands(0).Columns.Exists(sKey)) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = DefaultableBoolean.True
            End If

            sKey = "SN_STAVKA_MPC"
            If (Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey)) And (grdItems.DisplayLayout.Bands(0).Columns.Exists(sKey)) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = DefaultableBoolean.True
            End If

            sKey = "SN_STAVKA_VPC"
            If (Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(sKey)) And (grdItems.DisplayLayout.Bands(0).Columns.Exists(sKey)) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(sKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(sKey), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdItems.DisplayLayout.Bands(0).Summaries(sKey).Appearance.FontData.Bold = DefaultableBoolean.True
            End If

            
            ' Two header lines let the captions below, which contain vbCrLf, show both parts.
            Me.grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' Outside select mode SN_LABEL is drawn as a blue, bold, underlined button whose click
            ' opens the order through grdOffers_ClickCellButton.
            If Not Me.bIsSelectActive Then
                Me.grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                Me.grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.ForeColor = Color.Blue
            End If

            GridSettingsColumns(Me.grdItems, "SN_LABEL", "Nalog", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "SN_DATUM_PRIJEMA", "Datum" & vbCrLf & "prijema", 80, 1, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(Me.grdItems, "STRANKA", "Stranka", 150, 2, HAlign.Left, Nothing, False, Not Me.cbKontakt.Checked, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "USER_WORKED", "Djelatnik", 100, 3, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "ART_NAZIV", "Artikal", 120, 4, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "AG_NAME", "Grupa", 120, 5, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "AGM_NAME", "Nad grupa", 120, 6, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "BL_LABEL", "Račun", 80, 7, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "PAY_NAME", "Plaćanje", 100, 8, HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "BA_COUNT", "Količina" & vbCrLf & "račun", 60, 9, HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "SNA_COUNT", "Količina" & vbCrLf & "nalog", 60, 10, HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "BA_STAVKA_VPC", "Račun" & vbCrLf & "VPC", 80, 11, HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "SN_STAVKA_VPC", "Nalog" & vbCrLf & "VPC", 80, 12, HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "BA_STAVKA_MPC", "Račun" & vbCrLf & "MPC", 80, 13, HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "SN_STAVKA_MPC", "Nalog" & vbCrLf & "MPC", 80, 14, HAlign.Right, "#,##0.00")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "BTNS"

    ''' <summary>
    ''' Refreshes the filter from the controls, checks the date range, then runs the query in a
    ''' modal frm_BASE_DB_Get dialog. On success, ResObj becomes the grid source and the grid
    ''' caption shows the number of non-group-by rows that pass the grid filter. On failure, the
    ''' dialog's m_bw_ErrMess is shown and the grid and lblResult keep their previous contents.
    ''' </summary>
    Public Sub btnFind_Click(sender as Object, e as EventArgs) Handles btnFind.Click
        Try
            SetFilter()

            If cbDate.Checked Then
                ' Checked only when the date filter is on; example: a start of 10.05. with an end
                ' of 02.05. shows the message and no query runs.
                If m_Filter.DateFrom > m_Filter.DateTo Then
                    MessageBox.Show("Datum početka pretrage ne može biti veći od datuma završetka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If
            

            Dim frm As New frm_BASE_DB_Get()
            frm.SetAction(1002, m_Filter)
            frm.ShowDialog()

            If frm.isOK Then
                m_dtResult = frm.ResObj
                Me.grdItems.DataSource = m_dtResult
                Me.lblResult.Text = m_FilterIspis
                Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

                ' Focus moves to the grid so arrow keys and Enter work on the results at once.
                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' Disposed only after ResObj and m_bw_ErrMess have been read from it.
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender as Object, e as EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the work order of the active row; when ShowServisniNalogDetail reports a change, the
    ''' whole search reruns so the grid shows current data. With no active row it returns silently.
    ''' </summary>
    Private Sub btnDetail_Click(sender as Object, e as EventArgs)
        Try

            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim oID As Integer = GetValue(grdItems.ActiveRow, "SN_ID")

            Dim bIsUpdated As Boolean = mod_Functions.ShowServisniNalogDetail(oID)

            If bIsUpdated Then btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the same lblContact.Click as lblContact_Click, so one click can open both the
    ''' company and the contact detail; this one acts only when a positive company ID came with the
    ''' chosen contact.
    ''' </summary>
    Private Sub lblCompany_Click(sender as Object, e as EventArgs) Handles lblContact.Click
        Try
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserAssign_Click(sender As Object, e As EventArgs) Handles lblUserAssign.Click
        Try
            If m_Filter.KorisnikID > 0 Then
                ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the active row's SN_ID and SN_LABEL plus the whole selected-row collection. Setting
    ''' DialogResult closes the modal form so the caller can read the CHOSED_ fields.
    ''' </summary>
    Private Sub btnOK_Click(sender as Object, e as EventArgs) Handles btnOK.Click
        CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SN_ID")
        CHOSED_NAME = GetValue(grdItems.ActiveRow, "SN_LABEL")

        CHOSED_ROWS = Me.grdItems.Selected.Rows


        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender as Object, e as EventArgs) Handles btnCancel.Click
        ' Cancel leaves the CHOSED_ fields as they were and closes the dialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region


    ''' <summary>
    ''' Only a positive chosen ID updates the status; cbStatus must still be ticked for SetFilter to
    ''' keep it.
    ''' </summary>
    Private Sub btnListStatusi_Click(sender As Object, e As System.EventArgs) Handles btnListStatusi.Click
        Try
            Dim frm As New frm_SER_StatusLista(True, False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    m_Filter.STATUS = frm.CHOSED_NAME
                    lblStatus.Text = frm.CHOSED_NAME
                    m_Filter.STATUS_ID = frm.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbNacinPlacanja_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
    End Sub

    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnListContacts.Click
        Try
            ' Any OK result copies the contact and company names and IDs into m_Filter and shows
            ' the contact name; the contact criterion still depends on cbKontakt in SetFilter.
            Dim frm As New frm_BASE_ContactList(0, "", True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Filter.ContactName = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_Filter.ContactID = frm.CHOSED_CONTACT_ID
                m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbKontakt_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked
    End Sub

    ''' <summary>
    ''' Opens the chosen contact only when ContactID differs from its type's default value.
    ''' </summary>
    Private Sub lblContact_Click(sender as Object, e as EventArgs) Handles lblContact.Click
        Try
            If m_Filter.ContactID <> Nothing Then
                mod_Functions.ShowContactDetail(m_Filter.ContactID, 2, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtPartner_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPartner.KeyDown
        ' Enter in the partner/serial box runs the search directly.
        If e.KeyCode = Keys.Enter Then btnFind_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only a positive user ID replaces the user criterion; cbUser must also be ticked for
    ''' SetFilter to apply it.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = frm.CHOSED_USER_ID
                    m_Filter.Korisnik = frm.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbUser_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked
    End Sub

    ''' <summary>
    ''' Returns without a message when the logged-in user lacks the export right. Otherwise it
    ''' writes the m_FilterIspis description into the first cell of a "Racuni" sheet. The grid
    ''' exporter then writes the grid from row index 1, column 0, directly below it, and the
    ''' workbook is saved to the chosen .xls path.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try

            If Not G_Korisnik_Logged.CanExportToExcell Then Return

            'Declare our filename variable and where it will be stored
            Dim filename As String

            'Create a save file dialog window for us
            Dim saveFileDialog As New SaveFileDialog
            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            ' Use the filename from the SaveFileDialog
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                filename = saveFileDialog.FileName
            Else
                ' A cancelled save dialog ends the export before any workbook is created.
                Exit Sub
            End If

            '' Create the Excel workbook
            Dim workbook As New Infragistics.Documents.Excel.Workbook
            Dim worksheet As Infragistics.Documents.Excel.Worksheet
            worksheet = workbook.Worksheets.Add("Racuni")

            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = m_FilterIspis

            Me.UltraGridExcelExporter1.Export(Me.grdItems, worksheet, 1, 0)

            workbook.Save(filename)

            System.Windows.Forms.Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & filename & vbCrLf & _
                         "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Starting the process with the file path as FileName lets the shell open the file
                ' with its associated application; the quoted path and " /e" are passed as
                ' arguments.
                Dim PROC As New Process
                PROC.StartInfo.Arguments = """" & filename & """" & " /e"
                PROC.StartInfo.FileName = filename
                PROC.Start()
            End If


        Catch ex As Exception
            ' Restores the normal cursor and shows the error text, whether the failure came from
            ' building, saving or opening the file.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class

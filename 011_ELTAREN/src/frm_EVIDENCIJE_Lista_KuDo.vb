' Lists records returned by a database query in an Infragistics grid and lets the user narrow the
' query with optional company, contact, user, status, text and date criteria. A BASE_FILTER passed
' to the constructor pre-sets the checkboxes and labels, and the picker dialogs write their
' choices into that same filter object. SetFilter then clears every criterion whose checkbox is
' off and builds a readable summary before btnFind_Click sends the filter to a modal
' frm_BASE_DB_Get and binds the returned DataTable. Add, detail, delete and refresh actions all
' reload through btnFind_Click and then reselect the affected row by its NOT_ID. Print and Excel
' export work from the last result and summary.
Imports System.ComponentModel
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports Infragistics.Win

Public Class frm_EVIDENCIJE_Lista_KuDo

    ''' <summary>
    ''' Shared query state: filled from the constructor argument, edited by the picker dialogs and
    ''' SetFilter, and passed to the query and to new notes in btnADD_Click.
    ''' </summary>
    Private m_Filter As BASE_FILTER
    ''' <summary>
    ''' Multi-line summary of the active criteria, rebuilt by SetFilter through SetIspisFilter,
    ''' shown in lblResult and handed to the report as its filter text.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' Last DataTable returned by the search; it is both the grid's data source and the input for
    ''' printing.
    ''' </summary>
    Private m_dtResult As DataTable
    Private frmDB As frm_BASE_DB_Get = New frm_BASE_DB_Get("")

    Private m_ErrMess As String

#Region "Events"

    ''' <summary>
    ''' Escape closes the form; every other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_CRM_NoteList_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Applies the global colour and font settings, then runs a search straight away if the
    ''' incoming filter already names a company, contact, user or TIP_ID, so a list opened for a
    ''' specific record shows its data without a click.
    ''' </summary>
    Private Sub uctrlNotesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadStaticStrings()
        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle2.BackColor = Var_Color_TitleBackground
        lblTitle1.ForeColor = Var_Color_FontColor
        lblTitle2.ForeColor = Var_Color_FontColor
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground

        SET_GUI_TEXTBOX(txtFind, True, False, False)
        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblKorisnik, False)
        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblStatus, True)
        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit
        If (m_Filter.CompanyID > 0) Or (Not m_Filter.ContactID.Equals(System.Guid.Empty)) Or (m_Filter.KorisnikID > 0) Or (m_Filter.TIP_ID > 0) Then
            Call btnFind_Click(Nothing, Nothing)
        End If
        ' Set only after the initial search, so the CheckedChanged handlers that fire while the
        ' constructor's LoadFilter ticks checkboxes do not pop up the picker dialogs; from here on
        ' ticking a box opens its picker.
        m_FORM_LOADED = True
    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub LoadImages()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub ClearControls()
        Try
            grdItems.DataSource = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the active note and, when ShowNoteDetail returns True, reruns the search and reselects
    ''' the same note by NOT_ID, because rebinding the grid loses the previous active row.
    ''' </summary>
    Private Sub btnNoteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not grdItems.ActiveRow Is Nothing Then
            Try
                ' Group-by rows carry no NOT_ID cell, so they are skipped rather than read.
                If Not grdItems.ActiveRow.IsGroupByRow Then
                    Dim idNote As Guid = CType(GetValue(grdItems.ActiveRow, "NOT_ID"), Guid)
                    If ShowNoteDetail(idNote) = True Then
                        Call btnRefreshData_Click(Nothing, Nothing)
                        Call GridRowSelect(grdItems, idNote, "NOT_ID")
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnRefreshData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call btnFind_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Keeps the selection in step with the active row, so keyboard or mouse activation also
    ''' highlights it.
    ''' </summary>
    Private Sub grdNotes_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        grdItems.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' Cell buttons act per column: NOT_LABEL opens the note when its row has a NOT_ID, and
    ''' CompanyName opens the company when NOT_COMPANY_ID is not 0.
    ''' </summary>
    Private Sub grdNotes_ClickCellButton(ByVal sender As Object, ByVal e As UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "NOT_LABEL" Then
                ' A DBNull NOT_ID would fail the Guid cast, so such rows are ignored.
                If Not e.Cell.Row.Cells("NOT_ID").Value.Equals(DBNull.Value) Then
                    Dim idNote As Guid = CType(e.Cell.Row.Cells("NOT_ID").Value, Guid)
                    If ShowNoteDetail(idNote) = True Then
                        ' Reloading and reselecting by ID keeps the edited note in view after the
                        ' grid is rebound.
                        Call btnFind_Click(Nothing, Nothing)
                        Call GridRowSelect(grdItems, idNote, "NOT_ID")
                    End If
                End If
            ElseIf e.Cell.Column.Key = "CompanyName" Then
                If Not GetValue(e.Cell.Row, "NOT_COMPANY_ID") = 0 Then
                    ShowCompanyDetail(CInt(GetValue(e.Cell.Row, "NOT_COMPANY_ID")))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the screen cursor to grid coordinates to find the element under it; double-clicks on a
    ''' cell or a column header do nothing, while other areas owned by the grid open the active
    ''' row's detail.
    ''' </summary>
    Private Sub grdNotes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim CurrentPosition As Point = Cursor.Position
            CurrentPosition = grdItems.PointToClient(CurrentPosition)
            Dim oUIElement As UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(CurrentPosition)
            If Not (oUIElement Is Nothing) Then
                ' A click inside a cell may hit a child element such as text, so the ancestor
                ' check also counts those as a cell.
                If oUIElement.GetType() Is GetType(UltraWinGrid.CellUIElement) OrElse oUIElement.GetAncestor(GetType(UltraWinGrid.CellUIElement)) IsNot Nothing Then
                ElseIf oUIElement.GetType() Is GetType(UltraWinGrid.HeaderUIElement) Then
                ElseIf oUIElement.Control.GetType() Is GetType(UltraWinGrid.UltraGrid) Then
                    btnNoteDetail_Click(Nothing, Nothing)
                End If
                oUIElement = oUIElement.Parent
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Gives group-by rows a caption built from the first child row's value, with a label per
    ''' grouped column; for NOT_CONTACT_ID the caption shows CONTACT_NAME instead of the ID, and for
    ''' Datum the date is formatted as dd.MM.yyyy.
    ''' </summary>
    Private Sub grdNotes_InitializeGroupByRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow
        Try
            If e.Row.Column.Key = "NOT_THREAD_ID" Then
                e.Row.Description = "Tema: " + e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("NOT_SUBJECT").Value
            ElseIf e.Row.Column.Key = "USER_CREATED" Then
                e.Row.Description = "Korisnik: " + e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("USER_CREATED").Value
            ElseIf e.Row.Column.Key = "Datum" Then
                e.Row.Description = "Datum: " + Format(e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("Datum").Value, "dd.MM.yyyy")
            ElseIf e.Row.Column.Key = "CompanyName" Then
                e.Row.Description = "Ime firme: " + e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("CompanyName").Value
            ElseIf e.Row.Column.Key = "NOT_CONTACT_ID" Then
                e.Row.Description = "Kontakt : " + e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("CONTACT_NAME").Value
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the caption after column filtering, so the count follows the visible rows.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        Call SetHeader()
    End Sub

    ''' <summary>
    ''' Counts only data rows that pass the column filters, skipping group-by rows; for example 40
    ''' results filtered down to 12 and grouped into 3 groups show 12, not 3.
    ''' </summary>
    Public Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Defines caption, width, order and format for each known column; it uses grdItems directly
    ''' rather than the event arguments, which lets cbShowDetail_CheckedChanged call it with
    ''' Nothing.
    ''' </summary>
    Private Sub grdNotes_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "NOT_LABEL", "Upit", 80, 0, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "NOT_DATE_EVENT", "Datum", 100, 1, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 200, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NOT_SUBJECT", "Naslov", 150, 3, HAlign.Left, Nothing)
            ' Unlike the other columns, the description passes cbShowDetail.Checked, so rerunning
            ' this layout after toggling the checkbox applies its new state to this column.
            GridSettingsColumns(grdItems, "NOT_DESCRIPTION", "Opis", 300, 4, HAlign.Left, Nothing, False, cbShowDetail.Checked, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "USER_CREATED", "Korisnik", 150, 5, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NS_NAME", "Status", 150, 6, HAlign.Left, Nothing)

            ' Auto-sizing, free row sizing and multi-line cells let long descriptions wrap and
            ' grow each row instead of being cut to one line.
            grdItems.DisplayLayout.Bands(0).Columns("NOT_DESCRIPTION").AutoSizeEdit = DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("NOT_DESCRIPTION").Layout.Override.RowSizing = RowSizing.AutoFree
            grdItems.DisplayLayout.Bands(0).Columns("NOT_DESCRIPTION").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdItems.DisplayLayout.Bands(0).Columns("NOT_DESCRIPTION").CellMultiLine = DefaultableBoolean.True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The label acts as a link to the filtered company, and only when a company ID greater than 0
    ''' is set.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the filtered contact only when a contact ID other than Guid.Empty is set.
    ''' </summary>
    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            If Not m_Filter.ContactID.Equals(System.Guid.Empty) Then
                ShowContactDetail(m_Filter.ContactID, 2, False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the active note's detail; the return value is not used here, so the grid is not
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub grdNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If grdItems.ActiveRow IsNot Nothing Then
                Call ShowNoteDetail(CType(GetValue(grdItems.ActiveRow, "NOT_ID"), Guid))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rows.Count counts top-level rows, which are group rows when the grid is grouped and ignore
    ''' column filters, so it can differ from the count SetHeader shows.
    ''' </summary>
    Public Sub SetGridCaptation()
        grdItems.Text = "Broj iteracija u listi: " & grdItems.Rows.Count
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs)
        txtFind.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the filter from the controls, then runs the query with action 53 in a modal
    ''' frm_BASE_DB_Get; on success the returned DataTable is bound, the summary shown and all
    ''' groups expanded, otherwise the dialog's error message is shown and the grid keeps its old
    ''' data.
    ''' </summary>
    Public Sub btnFind_Click(sender As Object, e As System.EventArgs) Handles btnFind.Click
        Try
            Call SetFilter()
            ' This local dialog hides the field of the same name; each search creates and disposes
            ' its own instance.
            Dim frmDB As New frm_BASE_DB_Get
            Call frmDB.SetAction(53, m_Filter)
            frmDB.ShowDialog()
            If frmDB.isOK Then
                m_dtResult = CType(frmDB.ResObj, DataTable)
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                Call btnExpand_Click(Nothing, Nothing)
                ' Expanding before counting leaves every group open, and the count uses only
                ' filtered-in data rows, as SetHeader does.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmDB.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Syncs the filter with the checkboxes and builds m_FilterIspis in the same pass: each
    ''' criterion that is ticked and has a value adds a summary line, and each that is not has its
    ''' ID, name and label cleared so no stale value left by a picker reaches the query.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""
            ' STATUS_FINAL becomes 0 when only open items are wanted and -1 otherwise.
            If Me.cbOtvoreneStavke.Checked Then
                Call SetIspisFilter(cbOtvoreneStavke.Text)
                m_Filter.STATUS_FINAL = 0
            Else
                m_Filter.STATUS_FINAL = -1
            End If
            ' Ticking the box is not enough: with no company chosen (ID 0) the criterion is
            ' cleared as if the box were off.
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                Call SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If
            If cbContact.Checked And Not m_Filter.ContactID.Equals(System.Guid.Empty) Then
                Call SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                m_Filter.ContactName = ""
                lblContact.Text = ""
            End If
            If cbKorisnik.Checked And Not m_Filter.KorisnikID = 0 Then
                Call SetIspisFilter("Korisnik kreirao: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                m_Filter.Korisnik = ""
                lblKorisnik.Text = ""
            End If
            ' INDEX is reset to -1 on every search, whatever the controls hold.
            m_Filter.INDEX = -1
            ' Unlike company, contact and user, the status line is added whenever the box is
            ' ticked, even if no status has been picked yet.
            If cbStatus.Checked Then
                Call SetIspisFilter(cbStatus.Text & ": " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                m_Filter.STATUS = ""
            End If
            ' The search text is trimmed, so text made only of spaces clears the criterion.
            If txtFind.Text.Trim() <> "" Then
                m_Filter.FindString = txtFind.Text.Trim()
                Call SetIspisFilter("Naslov ili sadržaj iteracije sadrži: '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If
            ' Both ends of the range pass through DateToMinHour and DateToMaxHour before they are
            ' stored and summarised.
            If cbDate.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                Call SetIspisFilter("Datum događaja od " + DateToString(m_Filter.DateFrom, False) + " do " + DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one criterion to the summary, putting a line break before it only when text already
    ''' exists; for example "Firma: A" followed by "Kontakt: B" gives two lines, with no leading
    ''' blank line.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis + vbCrLf
            End If
            m_FilterIspis = m_FilterIspis + sMessage
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Ticking shows the company panel and, once the form has loaded, opens the company picker at
    ''' once; unticking only hides the panel, and SetFilter clears the value on the next search.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then
            Call btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the contact: show the panel and, after load, open the contact picker.
    ''' </summary>
    Private Sub cbContact_CheckedChanged(sender As Object, e As EventArgs) Handles cbContact.CheckedChanged
        panContact.Visible = cbContact.Checked
        If cbContact.Checked And m_FORM_LOADED Then
            Call btnListContacts_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the user: show the panel and, after load, open the user picker.
    ''' </summary>
    Private Sub cbKorisnik_CheckedChanged(sender As Object, e As EventArgs) Handles cbKorisnik.CheckedChanged
        panKorisnik.Visible = cbKorisnik.Checked
        If cbKorisnik.Checked And m_FORM_LOADED Then
            Call btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The date panel only changes visibility; the dates are read in SetFilter.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    ''' <summary>
    ''' Opens the company list in a modal dialog and, on OK with an active row, copies its name and
    ''' COMPANY_ID into the filter and the link label; cancelling leaves the previous choice
    ''' unchanged.
    ''' </summary>
    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim frmLCompanies As New frm_BASE_CompanyList(enumCompClass.COMP_CUSTOMER, True, False)
            If frmLCompanies.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmLCompanies.grdItems.ActiveRow Is Nothing Then
                    m_Filter.CompanyName = GetValue(frmLCompanies.grdItems.ActiveRow, "CompanyName")
                    lblCompany.Text = GetValue(frmLCompanies.grdItems.ActiveRow, "CompanyName")
                    m_Filter.CompanyID = CType(GetValue(frmLCompanies.grdItems.ActiveRow, "COMPANY_ID"), Integer)
                End If
            End If
            frmLCompanies.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The contact picker is opened with the current company, and a picked contact also overwrites
    ''' the filter's company with the contact's own company, so contact and company stay paired.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnListContacts.Click
        Try
            Dim frmLContacts As New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            If frmLContacts.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmLContacts.grdItems.ActiveRow Is Nothing Then
                    m_Filter.ContactName = GetValue(frmLContacts.grdItems.ActiveRow, "Kontakt")
                    lblContact.Text = GetValue(frmLContacts.grdItems.ActiveRow, "Kontakt")
                    m_Filter.ContactID = CType(GetValue(frmLContacts.grdItems.ActiveRow, "ID"), Guid)
                    m_Filter.CompanyName = GetValue(frmLContacts.grdItems.ActiveRow, "CompanyName")
                    lblCompany.Text = GetValue(frmLContacts.grdItems.ActiveRow, "CompanyName")
                    m_Filter.CompanyID = CType(GetValue(frmLContacts.grdItems.ActiveRow, "COMPANY_ID"), Integer)
                End If
            End If
            frmLContacts.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' On OK with an active row, stores the picked user's name and USR_ID in the filter and shows
    ''' the name in lblKorisnik.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim frmLUsers As New frm_BASE_UserList_1(True, True, False)
            If frmLUsers.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmLUsers.grdItems.ActiveRow Is Nothing Then
                    m_Filter.Korisnik = GetValue(frmLUsers.grdItems.ActiveRow, "Korisnik")
                    lblKorisnik.Text = GetValue(frmLUsers.grdItems.ActiveRow, "Korisnik")
                    m_Filter.KorisnikID = CType(GetValue(frmLUsers.grdItems.ActiveRow, "USR_ID"), Integer)
                End If
            End If
            frmLUsers.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes an incoming filter into the controls: each criterion ticks its checkbox and shows its
    ''' panel only when a value is present, for example a CompanyID greater than 0 or a ContactID
    ''' other than Guid.Empty.
    ''' </summary>
    Public Sub LoadFilter(ByVal oFilter As BASE_FILTER)
        Try
            If m_Filter.EVID_TIP <> "" Then
                lblTitle.Text = m_Filter.EVID_TIP
            End If
            ' Replaces the form's filter with the one passed in, so later edits by the pickers and
            ' SetFilter change this object.
            m_Filter = oFilter
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If
            If Not m_Filter.ContactID.Equals(System.Guid.Empty) Then
                cbContact.Checked = True
                panContact.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbContact.Checked = False
                panContact.Visible = False
            End If
            If m_Filter.KorisnikID > 0 Then
                cbKorisnik.Checked = True
                panKorisnik.Visible = True
                lblKorisnik.Text = m_Filter.Korisnik
            Else
                cbKorisnik.Checked = False
                panKorisnik.Visible = False
            End If
            ' A DateFrom equal to Date.MinValue is read as no date range, so the date controls
            ' stay off.
            If Not m_Filter.DateFrom.Equals(Date.MinValue) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If
            ' The search box is filled only when the filter has text; an empty filter leaves the
            ' box as it is.
            If m_Filter.FindString <> "" Then
                txtFind.Text = m_Filter.FindString
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' False until Form Load completes; the CheckedChanged handlers use it to tell user clicks from
    ''' the constructor's setup.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' True only when the logged-in user has administrate rights for this TIP; btnADD_Click and
    ''' btnDelete_Click refuse to act without it.
    ''' </summary>
    Private m_CAN_ADMINISTRATE As Boolean
    ''' <summary>
    ''' Reads the user's rights for the filter's EVID_TIP_ID, then loads the lookup data and copies
    ''' the filter into the controls before Load runs.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Select Case G_Korisnik_Logged.GetEvidencijaRights(oFilter.EVID_TIP_ID)
            Case TypeOfRights.RightDenide
                Me.Close()
            Case TypeOfRights.RightView
            Case TypeOfRights.RightAdministate
                m_CAN_ADMINISTRATE = True
        End Select
        ' The filter must be stored before LoadFilter, which reads the field as well as the
        ' argument.
        m_Filter = oFilter
        Call LoadControls()
        Call LoadFilter(m_Filter)
    End Sub

    ''' <summary>
    ''' Opens the filtered user only when a user ID other than 0 is set.
    ''' </summary>
    Private Sub lblKorisnik_Click(sender As Object, e As EventArgs) Handles lblKorisnik.Click
        Try
            If m_Filter.KorisnikID <> 0 Then
                ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses an empty result, then either shows the report in a preview window or, when the
    ''' ShowReportPreview setting is off, renders it into a LocalReport and prints it directly; both
    ''' paths get the same data and filter summary.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs)
        Try
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmReport As New frm_BASE_Report
            If My.Settings.ShowReportPreview Then
                frmReport.IspisKorespodencija(frmReport.rptViewer.LocalReport, m_dtResult, m_FilterIspis)
                frmReport.ShowDialog()
            Else
                Dim localReport As New Microsoft.Reporting.WinForms.LocalReport
                frmReport.IspisKorespodencija(localReport, m_dtResult, m_FilterIspis)
                Dim frmPrint As New BASE_PrintReport
                frmPrint.PrintReport(localReport, 1)
            End If
            frmReport.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Collapses every group, including nested ones.
    ''' </summary>
    Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Expands every group, including nested ones; btnFind_Click calls this after each search.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the search without pressing the button.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Runs action 50 through frm_BASE_DB_Get only while G_CRM_TYPES is Nothing, and shows the
    ''' dialog's error text if it fails.
    ''' </summary>
    Public Sub LoadControls()
        Try
            If G_CRM_TYPES Is Nothing Then
                Dim frmDB As New frm_BASE_DB_Get
                Call frmDB.SetAction(50, Nothing)
                frmDB.ShowDialog()
                If Not frmDB.isOK Then
                    MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frmDB.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other criteria: show the status panel and, after load, open the status
    ''' picker.
    ''' </summary>
    Private Sub cbStatus_CheckedChanged(sender As Object, e As EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
        If cbStatus.Checked And m_FORM_LOADED Then
            Call btnListStatus_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens frm_ITEM_LIST with fixed arguments and, on OK with an active row, takes the chosen ID
    ''' and name for the status criterion.
    ''' </summary>
    Private Sub btnListStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnListStatus.Click
        Try
            Dim frmLStatus As New frm_ITEM_LIST(True, 20, True, 550, 2, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frmLStatus.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmLStatus.grdItems.ActiveRow Is Nothing Then
                    m_Filter.STATUS_ID = frmLStatus.CHOSED_ID
                    m_Filter.STATUS = frmLStatus.CHOSED_NAME
                    lblStatus.Text = m_Filter.STATUS
                End If
            End If
            frmLStatus.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless the user may export; otherwise asks for a .xls path, writes the grid as
    ''' shown into a new workbook sheet, and offers to open the saved file.
    ''' </summary>
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try
            If Not G_Korisnik_Logged.CanExportToExcell Then
                Exit Sub
            End If
            Dim oSavefile As New SaveFileDialog
            With oSavefile
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim fileName As String
            If oSavefile.ShowDialog = DialogResult.OK Then
                fileName = oSavefile.FileName
            Else
                Exit Sub
            End If

            Dim workbook As New Workbook()
            Dim worksheet As Worksheet = workbook.Worksheets.Add("Upiti")
            ' Export starts at row 1, column 0 of the sheet, so the first row is left empty above
            ' the grid data.
            UltraGridExcelExporter1.Export(grdItems, worksheet, 1, 0)
            workbook.Save(fileName)
            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & fileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Starts a process with the saved workbook's path as the file name, plus the
                ' quoted path and /e as arguments.
                Dim p As New Process()
                p.StartInfo.Arguments = """" & fileName & """ /e"
                p.StartInfo.FileName = fileName
                p.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks the add when the system year is closed or the user lacks administrate rights, then
    ''' opens a new note prefilled with the filter's contact, company and TIP.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs) Handles btnADD.Click
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not m_CAN_ADMINISTRATE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim ParentNote As New CRM_Note
            ParentNote.ContactID = m_Filter.ContactID
            ParentNote.ContactName = m_Filter.ContactName
            ParentNote.CompanyID = m_Filter.CompanyID
            ParentNote.CompanyName = m_Filter.CompanyName
            ParentNote.TIP_ID = m_Filter.TIP_ID

            Dim frmDetail As New frm_CRM_Note_Upit
            frmDetail.SetParentNote(ParentNote, m_Filter.TIP_ID)
            frmDetail.ShowDialog()
            ' Only when the detail form reports a change is the list reloaded and the new note
            ' selected by the ID the detail form holds.
            If frmDetail.IsChanged Then
                Call btnRefreshData_Click(Nothing, Nothing)
                Call GridRowSelect(grdItems, frmDetail.m_Note.NoteID, "NOT_ID")
            End If
            frmDetail.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnNoteDetail_Click: open the active data row and, if ShowNoteDetail returns
    ''' True, reload and reselect it.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        If Not grdItems.ActiveRow Is Nothing Then
            Try
                If Not grdItems.ActiveRow.IsGroupByRow Then
                    Dim idNote As Guid = CType(GetValue(grdItems.ActiveRow, "NOT_ID"), Guid)
                    If ShowNoteDetail(idNote) = True Then
                        Call btnRefreshData_Click(Nothing, Nothing)
                        Call GridRowSelect(grdItems, idNote, "NOT_ID")
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' After the closed-year and rights checks, loads the active note and allows deletion only if
    ''' the current user created it and it has no related notes.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try

            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not m_CAN_ADMINISTRATE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sMess As String = ""
            Dim CanDelete As Boolean = True
            Dim idNote As Guid = CType(GetValue(grdItems.ActiveRow, "NOT_ID"), Guid)
            Dim Note As New CRM_Note(idNote)
            ' When both rules fail, the later related-notes message replaces this one, so the user
            ' sees only that reason.
            If Not Note.UserCreatedID.Equals(G_Korisnik_Logged.ID) Then
                sMess = "Stavku može brisati samo korisnik koji ju je kreirao!"
                CanDelete = False
            End If
            If Note.DT_OTHER_NOTES.Rows.Count > 0 Then
                sMess = "Moguće je brisati samo stavke koje nemaju vezanih radnji!"
                CanDelete = False
            End If

            If CanDelete Then
                ' Deletion runs through frm_BASE_DB_Get action 56 with the note's ID and only
                ' after the user confirms; a successful delete reruns the search.
                If MessageBox.Show("Jeste li sigurni da želite izbrisati stavku?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Dim frmD As New frm_BASE_DB_Get
                    frmD.SetAction(56, Note.NoteID)
                    frmD.ShowDialog()
                    If frmD.isOK Then
                        Call btnRefreshData_Click(Nothing, Nothing)
                    Else
                        MessageBox.Show(frmD.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    frmD.Dispose()
                End If
            Else
                MessageBox.Show(sMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the column-filter flag kept in the global G_Postavke_LOCAL settings, so the new
    ''' state outlives this form, then applies it to the grid.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            G_Postavke_LOCAL.FIN_ART_LIST_COLUMN_FILTER_ACTIVE = Not G_Postavke_LOCAL.FIN_ART_LIST_COLUMN_FILTER_ACTIVE
            Call SetFilterGrid()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When on, shows a filter row whose default operator is Contains and gives it clear buttons;
    ''' when off, hides row filtering and clears the column filters of every band, so rows hidden by
    ''' an old filter reappear.
    ''' </summary>
    Public Sub SetFilterGrid()
        Try
            If G_Postavke_LOCAL.FIN_ART_LIST_COLUMN_FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                grdItems.DisplayLayout.Override.FilterClearButtonLocation = FilterClearButtonLocation.RowAndCell
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                For Each oBand As UltraWinGrid.UltraGridBand In grdItems.DisplayLayout.Bands
                    oBand.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reruns the column layout so the description column follows the new checkbox state.
    ''' </summary>
    Private Sub cbShowDetail_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowDetail.CheckedChanged
        Call grdNotes_InitializeLayout(Nothing, Nothing)
    End Sub
End Class

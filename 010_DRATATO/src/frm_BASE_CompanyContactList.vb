''' <summary>
''' Shows the contacts of one company in a searchable grid and can run either as a browser or as a
''' picker dialog, depending on the constructor flag. The constructor stores the company and calls
''' SetData, which sets the title and loads rows through btnRefreshData_Click. That loader wraps the
''' fetched table in m_dvResult, binds it to grdContacts and reapplies the search text through
''' SetFilter. Adding or editing a contact reloads the grid and then reselects the affected row by
''' its ID. In picker mode, btnChose_Click_1 copies the active row into the public CHOSED_* fields
''' before returning OK, so callers read them after ShowDialog.
''' </summary>
Public Class frm_BASE_CompanyContactList
    Private m_CompamyName As String
    Private m_Company_ID As Integer
    ''' <summary>
    ''' The view bound to grdContacts. It is replaced on every refresh, and SetFilter narrows it
    ''' through RowFilter; it is Nothing until the first successful load.
    ''' </summary>
    Dim m_dvResult As DataView
    ''' <summary>
    ''' Also passed to the contact editor forms opened from btnAdd_Click.
    ''' </summary>
    Dim m_bChoseForm As Boolean = False
    ''' <summary>
    ''' These public results are filled only by btnChose_Click_1 and are meant to be read by the
    ''' caller after the dialog returns OK.
    ''' </summary>
    Public CHOSED_CONTACT_ID As Guid
    Public CHOSED_CONTACT_NAME As String = ""

    Public CHOSED_COMPANY_ID As Integer
    Public CHOSED_COMPANY_NAME As String = ""
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        ' Loads the rows again when the form is shown, so the grid and filter are set before the
        ' colours and fonts below are applied.
        Call btnRefreshData_Click(Nothing, Nothing)

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        Me.grdContacts.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        Me.grdContacts.Font = Var_Font_Mode_Edit
        Call SET_GUI_TEXTBOX(txtFind, True, False, False)

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try


            ' Escape closes, Ctrl combinations go to ShowPrecaci, and other keys are only
            ' redirected when the focused control is not one that accepts text.
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.Control Then
                Call ShowPrecaci(e)

            Else
                If ControlAceptText(Me.ActiveControl) Then
                    Exit Try
                End If

                ' Up and Down move focus into the grid and step one row, so the arrows work from
                ' anywhere on the form.
                If e.KeyCode = Keys.Down Then
                    If Not grdContacts.Focused Then
                        grdContacts.Focus()
                        grdContacts.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If Not grdContacts.Focused Then
                        grdContacts.Focus()
                        grdContacts.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
                    End If
                ElseIf SearchKeyText(e) <> "" Then
                    If Not txtFind.Focused Then
                        txtFind.Focus()
                        txtFind.Text = SearchKeyText(e)
                        txtFind.Select(txtFind.Text.Length, 0)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New(ByVal COMPANY_ID As Integer, ByVal COMPANY_NAME As String, ByVal bChoseForm As Boolean)
        InitializeComponent()

        m_CompamyName = COMPANY_NAME
        m_Company_ID = COMPANY_ID
        m_bChoseForm = bChoseForm
        ' Picker mode shows pan2 and hides pan3; browse mode does the opposite.
        If bChoseForm = True Then
            pan2.Visible = True
            pan3.Visible = False
        Else
            pan2.Visible = False
            pan3.Visible = True

        End If

        ' Loads the data during construction, before the form is shown.
        Call SetData()
    End Sub
    Public Sub SetData()

        Try
            Me.Text = "Kontakti firme: " & m_CompamyName
            btnRefreshData_Click(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub SetFilter()
        Try
            ' Blank or whitespace-only text removes the filter and shows every row.
            If txtFind.Text.Trim() = "" Then
                m_dvResult.RowFilter = ""
            Else
                ' Single quotes are doubled so the text stays a valid RowFilter literal: "O'Neil"
                ' becomes Kontakt like '%O''Neil%', which matches any contact name containing it.
                m_dvResult.RowFilter = "Kontakt like '%" & txtFind.Text.Trim().Replace("'", "''") & "%' "
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub btnRefreshData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshData.Click
        Try
            Dim frm As frm_BASE_DB_Get = New frm_BASE_DB_Get
            ' The fetch runs in its own modal form; only isOK, ResObj and m_bw_ErrMess are read
            ' back from it.
            frm.SetAction(141, m_Company_ID)
            frm.ShowDialog()
            If frm.isOK Then
                ' A new view is built on each load, so any filter on the old view is lost until it
                ' is reapplied below.
                m_dvResult = New DataView(frm.ResObj)
                Me.grdContacts.DataSource = m_dvResult
                ' Reapplies the current search text to the fresh view, so a refresh keeps what the
                ' user typed.
                Call txtFind_TextChanged(Nothing, Nothing)
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' No contact can be added once the year is closed; this check comes before the Try block,
        ' so the message is shown without opening any editor.
        If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' The MEM_CARD_TYPE setting chooses which of the two contact editors opens; both are
            ' opened with SetMode(3) and given this company ahead of time.
            If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then


                Dim frm As frm_BASE_Contact_FOOL_CK = New frm_BASE_Contact_FOOL_CK(m_bChoseForm)
                frm.SetMode(3)


                frm.SetCompany(m_Company_ID, m_CompamyName)

                frm.ShowDialog()
                If frm.IsChanged Then
                    ' The reload must come before GridRowSelect, because the reload rebinds the
                    ' grid to a new view and would lose any earlier selection.
                    btnRefreshData_Click(Nothing, Nothing)
                    Call GridRowSelect(grdContacts, frm.m_Contact.Contact_ID, "ID")
                End If
            Else

                Dim frm As frm_BASE_Contact_FOOL = New frm_BASE_Contact_FOOL(m_bChoseForm)
                frm.SetMode(3)
                frm.SetCompany(m_Company_ID, m_CompamyName)
                frm.ShowDialog()
                If frm.IsChanged Then
                    btnRefreshData_Click(Nothing, Nothing)
                    Call GridRowSelect(grdContacts, frm.m_Contact.Contact_ID, "ID")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try


            If Not grdContacts.ActiveRow Is Nothing Then
                ' The detail form receives the contact ID taken from the active row's "ID" column.
                Dim Temp_Contact_ID As Guid = GetValue(grdContacts.ActiveRow, "ID")
                Dim contact As BASE_Contact = Nothing
                contact = ShowContactDetail(Temp_Contact_ID, 2, False)
                ' A non-Nothing result is taken to mean the contact changed, so the grid reloads
                ' and the same contact is selected again.
                If Not contact Is Nothing Then
                    btnRefreshData_Click(Nothing, Nothing)
                    Call GridRowSelect(grdContacts, contact.Contact_ID, "ID")
                End If


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContacts.AfterRowActivate
        'Prebacio Me.grdContacts.ActiveRow.Selected Sa After_Initialize_Edit_Row na After_Row_Activate jer ne radi Multiselect
        Try
            ' Keeps the active row in grdContacts.Selected.Rows, which btnChose_Click_1 returns as
            ' CHOSED_ROWS.
            Me.grdContacts.ActiveRow.Selected = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdCompanys_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdContacts.InitializeLayout
        Try
            GridSettingsColors(grdContacts, True)
            ' Sets the five visible columns with their captions, widths and order from 0 to 4.
            GridSettingsColumns(grdContacts, "Kontakt", "Kontakt", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdContacts, "CompanyName", "Ime firme", 150, 1, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdContacts, "PHONE_MOBILE", "Mobitel", 90, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdContacts, "PHONE_WORK", "Telefon posao", 90, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdContacts, "Pozicija", "Pozicija", 90, 4, Infragistics.Win.HAlign.Left, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContacts.DoubleClick
        Try

            Dim TempPoint As System.Drawing.Point = System.Windows.Forms.Cursor.Position
            ' The screen cursor position is turned into grid client coordinates so the grid's UI
            ' element tree can be hit-tested.
            TempPoint = grdContacts.PointToClient(TempPoint)
            Dim TempElement As Infragistics.Win.UIElement = grdContacts.DisplayLayout.UIElement.ElementFromPoint(TempPoint)

            If Not TempElement Is Nothing Then


                ' Walks up from the clicked element through its parents; only a click inside a
                ' data cell opens the detail form. A header click reaches the root without finding
                ' a cell and ends when Parent is Nothing.
                While True
                    If TempElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        'Ok - sad je element jedna celija
                        btnDetail_Click(Nothing, Nothing)
                        Exit While 'Iskace iz beskonacne petlje
                    ElseIf TempElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf TempElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    If TempElement.Parent Is Nothing Then Exit While
                    TempElement = TempElement.Parent
                End While
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdContacts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdContacts.KeyDown
        ' Enter opens the detail form for the active row; with no active row the key is passed to
        ' ShowPrecaci instead.
        If e.KeyCode = Keys.Enter Then
            If Not grdContacts.ActiveRow Is Nothing Then
                btnDetail_Click(Nothing, Nothing)
            Else
                ShowPrecaci(e)
            End If
        End If
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        ' Down leaves the search box for the grid, and Enter opens the active row's detail form,
        ' which does nothing if no row is active.
        If e.KeyCode = Keys.Down Then
            grdContacts.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        ' Filtering runs on every keystroke, including when the text is set from the form's
        ' KeyDown handler.
        Call SetFilter()
    End Sub

    Private Sub btnChose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click
        ' Nothing happens without an active row, so the dialog stays open and the CHOSED_* fields
        ' keep their old values.
        If Not grdContacts.ActiveRow Is Nothing Then
            CHOSED_CONTACT_ID = GetValue(grdContacts.ActiveRow, "ID")
            CHOSED_CONTACT_NAME = CStr(GetValue(grdContacts.ActiveRow, "Kontakt"))

            CHOSED_COMPANY_ID = CInt(GetValue(grdContacts.ActiveRow, "COMPANY_ID"))
            CHOSED_COMPANY_NAME = CStr(GetValue(grdContacts.ActiveRow, "CompanyName"))
            CHOSED_ROWS = grdContacts.Selected.Rows
            ' Setting DialogResult closes the modal form and returns OK to the caller after the
            ' fields above are filled.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class

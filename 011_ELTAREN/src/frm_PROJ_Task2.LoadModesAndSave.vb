' Shows one project task in a dialog, lets the user edit it or create a new one, and saves it
' through the task object. The fields m_Task and m_mode hold the state that every method shares.
' LoadData copies a PROJ_Task into the controls and switches to read mode. btnEdit moves to edit
' mode once the approval and rights checks pass. btnSave runs ValidateFields, then SetData copies
' the controls back into m_Task, then it inserts or updates, refreshes, and reloads. SetMode picks
' the control layout, and FormClosing uses the current mode to decide whether to ask before
' closing.
Partial Public Class frm_PROJ_Task2
    Inherits System.Windows.Forms.Form

    Public WithEvents OFD As System.Windows.Forms.OpenFileDialog

    Public Sub New()
        MyBase.New()
        ' Ovaj poziv je zahtijevan Windows Form dizajneru.
        InitializeComponent()
        ' Dodajte sve inicijalizirajuće metode nakon poziva: InitializeComponent()

        LoadStaticStrings()
        ' The approval group's visibility is set once, from a database setting, and no method here
        ' changes it again.
        gbOdobrenje.Visible = G_Postavke_DB.PRO_IS_ODOBRENJE_ACTIVE

    End Sub


    Private Sub frm_pred_Radnja_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The mode is compared with literal numbers. Case 2 closes without asking, and cases 1 and
        ' 3 ask for confirmation first. Setting e.Cancel keeps the form open.
        Select Case m_mode
            Case 2
                Exit Select
            Case 1
                If MessageBox.Show("Izlaz iz izmjene zadatka bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If
            Case 3
                If MessageBox.Show("Izlaz bez pohrane zadatka?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Close raises FormClosing, so Escape goes through the same confirmation prompts as
            ' the other close paths.
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Applies the shared theme colours and puts the info labels into their display styles. Nothing
    ''' here depends on the task data.
    ''' </summary>
    Private Sub frm_PROJ_Zadatak_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle1.ForeColor = Var_Color_FontColor
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_LABEL_LINK(lbl_KorDodjeljen, False)
        SET_GUI_LABEL_LINK(lblProject, False)
        SET_GUI_LABEL_VALUE(lblTip, False)
        SET_GUI_LABEL_VALUE(lblStatus, False)
        SET_GUI_LABEL_VALUE(lblLangFrom, False)
        SET_GUI_LABEL_VALUE(lblLangTo, False)
        SET_GUI_LABEL_VALUE(lblPT_IS_CONFIRMED, False)
        SET_GUI_LABEL_VALUE(lblDateOdobrenja, False)


    End Sub

    Sub LoadStaticStrings()
        Try
            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the control values into m_Task and is the reverse of LoadData. btnSave calls it only
    ''' after ValidateFields has passed.
    ''' </summary>
    Sub SetData()
        Try
            m_Task.OPIS_ZAHTJEVA = Me.txtDescription.Text
            ' Only the planned start date goes through DateToMinHour. The planned end date is
            ' stored as the control returns it.
            m_Task.DATE_PLANED_START = DateToMinHour(CDate(dtDatePlanedStart.Value))
            m_Task.DATE_PLANED_END = CDate(dtDatePlanedEnd.Value)
            ' The finish date can be empty, so its value goes through Check_DBNULL before the
            ' CDate conversion.
            m_Task.DAT_ZAVRSETKA = CDate(Check_DBNULL(dtDateFinished.Value))
            m_Task.DONE_PERCENTAGE = CInt(numDonePercentage.Value)
            m_Task.COUNT_ASSESSMENT = CDbl(neKarticePlaned.Value)
            m_Task.COUNT_DONE = CDbl(neKarticeDelivered.Value)
            m_Task.COUNT_FACTURED = CDbl(neKarticeFactured.Value)
            m_Task.PT_IS_CONFIRMED = cbPT_IS_CONFIRMED.Checked

        Catch ex As Exception
            ' Rethrows, so btnSave's handler shows the message and skips Insert and Update for
            ' that attempt.
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Call this after SetMode(MODE_INSERT). SetMode creates a new m_Task with PROJ_ID taken from
    ''' m_ProjectId, and ClearData empties the planned end date. Calling SetProject first would lose
    ''' both the project id and the copied end date.
    ''' </summary>
    Public Sub SetProject(ByVal oProject As PROJ_Project)
        m_Task.PROJ_ID = oProject.ID
        lblProject.Text = oProject.LABEL
        If G_Postavke_LOCAL.PRO_DATE_FINISH_PASS_TO_TASK Then
            dtDatePlanedEnd.Value = oProject.Date_End
        End If
    End Sub


    ''' <summary>
    ''' m_Task is assigned before SetMode because SetGUIMode_ReadOnly reads its approval, percentage
    ''' and assignee fields.
    ''' </summary>
    Sub LoadData(ByVal oImput As PROJ_Task)
        Try
            m_Task = oImput
            SetMode(MODE_READ)

            ' The controls are cleared after the mode switch and then refilled from the task.
            ClearData()
            Me.Text = "ID: " & oImput.ID.ToString

            Me.txtDescription.Text = oImput.OPIS_ZAHTJEVA

            ''NOVO
            dtDatePlanedEnd.Value = oImput.DATE_PLANED_END
            dtDatePlanedStart.Value = oImput.DATE_PLANED_START
            dtDateFinished.Value = oImput.DAT_ZAVRSETKA
            lblProject.Text = m_Task.PROJ_LABEL
            lblStatus.Text = m_Task.STATUS_NAZIV
            lblTip.Text = m_Task.TASK_TIP
            lblLangFrom.Text = m_Task.LIST_OBLECT_IN_NAZIV
            lblLangTo.Text = m_Task.LIST_OBLECT_OUT_NAZIV
            lblDateOdobrenja.Text = DateToString(oImput.DAT_ODOBRENJA, False)

            lbl_KorDodjeljen.Text = oImput.KOR_DOD_NAZIV

            ' The approval text appears only at 100 percent done. At 99 percent the label is blank
            ' whatever the ODOBRENO value is.
            If m_Task.DONE_PERCENTAGE = 100 Then
                If m_Task.ODOBRENO Then
                    lblOdobrenje.Text = "ODOBRENO"
                    lblOdobrenje.ForeColor = Color.Green
                Else
                    lblOdobrenje.Text = "ČEKA NA ODOBRENJE"
                    lblOdobrenje.ForeColor = Color.Red
                End If
            Else
                lblOdobrenje.Text = ""
            End If

            numDonePercentage.Value = m_Task.DONE_PERCENTAGE
            neKarticePlaned.Value = m_Task.COUNT_ASSESSMENT
            neKarticeDelivered.Value = m_Task.COUNT_DONE
            neKarticeFactured.Value = m_Task.COUNT_FACTURED
            cbPT_IS_CONFIRMED.Checked = m_Task.PT_IS_CONFIRMED
            ' In read mode the checkbox is hidden, and this label shows its value as text instead.
            If m_Task.PT_IS_CONFIRMED Then
                lblPT_IS_CONFIRMED.Text = "DA"
            Else
                lblPT_IS_CONFIRMED.Text = "NE"
            End If

            Me.txtDescription.Select(0, 0)

            btnEdit.Focus()

            CheckFiles()

        Catch ex As Exception
            ' Failures are shown and not rethrown. A reload that fails after a save therefore does
            ' not undo the save or report failure to btnSave.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub SetGUIMode_ReadOnly()
        Me.ActiveControl = Me.btnClose
        ' Narrows pan1 to the main panel's width minus pan3's width and a 5 pixel gap, so the now
        ' visible pan3 fits beside it.
        Me.pan1.Size = New Size(Me.panMain.Width - Me.pan3.Width - 5, Me.panMain.Height)

        Me.pan3.Visible = True

        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, False)

        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, False)

        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedStart, False)

        SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)

        SET_GUI_NUMERIC_EDITOR(Me.neKarticeDelivered, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neKarticePlaned, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neKarticeFactured, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.numDonePercentage, False, False, 2) ''Nema pravo ni Admin nego na specCommand

        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        Me.btn_KorisnikList.Visible = False
        Me.btnListLangFrom.Visible = False
        Me.btnListLangTo.Visible = False
        Me.btnListTip.Visible = False
        Me.btnListStatus.Visible = False

        ' The approve and withdraw buttons are offered only to the user the task is assigned to,
        ' and only at 100 percent. Approve shows while the task is unapproved, and withdraw shows
        ' once it is approved.
        If m_Task.KOR_DOD_ID = G_Korisnik_Logged.ID Then
            If m_Task.DONE_PERCENTAGE = 100 Then
                If Not m_Task.ODOBRENO Then
                    btnOdobri.Visible = True
                    btnOdobriCancel.Visible = False
                Else
                    btnOdobri.Visible = False
                    btnOdobriCancel.Visible = True
                End If
            Else
                btnOdobri.Visible = False
                btnOdobriCancel.Visible = False
            End If
        Else
            btnOdobri.Visible = False
            btnOdobriCancel.Visible = False
        End If

        ' An admin gets the withdraw button on any approved task. This overrides whatever the
        ' block above decided.
        If m_Task.ODOBRENO And G_Korisnik_Logged.IsAdmin Then
            btnOdobriCancel.Visible = True
        End If


        cbPT_IS_CONFIRMED.Visible = False
        Me.lblPT_IS_CONFIRMED.Visible = True

        Me.lblOdobrenje.Visible = True

    End Sub

    ''' <summary>
    ''' Full edit is allowed when the task allows it or when a new task is being entered. Otherwise
    ''' the dates, description and counts stay locked.
    ''' </summary>
    Sub SetGUIMode_Edit()
        Me.ActiveControl = Me.btnListTip
        Me.pan1.Size = Me.panMain.Size
        Me.pan3.Visible = False

        Dim bEdit As Boolean

        ''IsAdmin / svi korisnici sa pravom ..
        If m_Task.CAN_EDIT Or m_mode = MODE_INSERT Then
            bEdit = True
            SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, True)
            SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, True)
            SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedStart, True)
            SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)

            SET_GUI_NUMERIC_EDITOR(Me.neKarticeDelivered, True, True, 2)
            SET_GUI_NUMERIC_EDITOR(Me.neKarticePlaned, True, True, 2)
            SET_GUI_NUMERIC_EDITOR(Me.neKarticeFactured, True, True, 2)

            Me.btn_KorisnikList.Visible = True
            Me.btnListLangFrom.Visible = True
            Me.btnListLangTo.Visible = True
            Me.btnListTip.Visible = True
            Me.btnListStatus.Visible = True

            PonistiToolStripMenuItem.Enabled = True


        Else
            bEdit = False
            SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, False)
            SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, False)
            SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedStart, False)
            SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)
            ' The invoiced count editor is not touched in this branch, so it keeps the state the
            ' previous layout gave it.
            SET_GUI_NUMERIC_EDITOR(Me.neKarticeDelivered, False, True, 2)
            SET_GUI_NUMERIC_EDITOR(Me.neKarticePlaned, False, True, 2)

            Me.btn_KorisnikList.Visible = False
            Me.btnListLangFrom.Visible = False
            Me.btnListLangTo.Visible = False
            Me.btnListTip.Visible = False
            Me.btnListStatus.Visible = False

            PonistiToolStripMenuItem.Enabled = False


        End If

        ' The finish date is enabled in both branches. This overrides the locked state set above
        ' for users without full edit rights.
        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, True)
        SET_GUI_NUMERIC_EDITOR(Me.numDonePercentage, True, False, 2) ''Nema pravo ni Admin nego na specCommand

        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False
        Me.btnOdobri.Visible = False
        Me.btnOdobriCancel.Visible = False

        ' The editable checkbox and the read-only yes/no label swap visibility according to the
        ' full-edit decision.
        cbPT_IS_CONFIRMED.Visible = bEdit
        Me.lblPT_IS_CONFIRMED.Visible = Not bEdit

        ' A new task has no approval state yet, so the approval label is hidden only while
        ' inserting.
        If m_mode = MODE_INSERT Then
            Me.lblOdobrenje.Visible = False
        Else
            Me.lblOdobrenje.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Builds a text block from the task's PROJECT value, one line at a time. Trim removes the
    ''' leading newline when s starts out empty.
    ''' </summary>
    Function GetTaskTXT_INFO() As String
        Dim s As String = ""
        If m_Task.TASK_TIP_ID = 1 Then

        End If

        ' Any exception here, for example from Trim on a missing value, is swallowed, and the text
        ' built so far is returned.
        Try
            If m_Task.PROJECT.Trim <> "" Then s = (s & vbNewLine & m_Task.PROJECT).Trim
            If m_Task.PROJECT.Trim <> "" Then s = (s & vbNewLine & m_Task.PROJECT).Trim
        Catch ex As Exception

        End Try

        Return s
    End Function
    Sub SetMode(ByVal mode As Integer)
        ' The mode is stored first because SetGUIMode_Edit reads m_mode to treat inserts as full
        ' edits.
        m_mode = mode
        Try
            If mode = MODE_INSERT Then

                ' ClearData runs while the previous task is still in m_Task. The new task then
                ' gets only the project id and, if configured, a default status.
                ClearData()
                m_Task = New PROJ_Task
                m_Task.PROJ_ID = m_ProjectId
                SetGUIMode_Edit()

                ''UÈITAVANJE VRIJEDNOSTI DEFAULT
                If G_Postavke_LOCAL.PRO_DEFAULT_STAT_ID_TASK > 0 Then
                    m_Task.STATUS_ID = G_Postavke_LOCAL.PRO_DEFAULT_STAT_ID_TASK
                    lblStatus.Text = GetProjectStatusByID(m_Task.STATUS_ID)
                End If

                Me.Text = "Unos projekta"
                Me.Text = ""

                ' A new task's planned start defaults to the current time, passed through
                ' DateToMinHour.
                dtDatePlanedStart.Value = DateToMinHour(Now)

                Me.Text = "Unos zadatka"

            ElseIf mode = MODE_READ Then 'PREGLED
                SetGUIMode_ReadOnly()
                Me.Text = "Detalji zadatka"
            ElseIf mode = MODE_EDIT Then
                SetGUIMode_Edit()
                Me.Text = "Izmjena zadatka"
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the description, planned end date, approval date and assignee label. Other
    ''' controls keep their values until the caller overwrites them.
    ''' </summary>
    Public Sub ClearData()
        btnListTip.Focus()
        txtDescription.Text = ""
        dtDatePlanedEnd.Value = Nothing
        lblDateOdobrenja.Text = ""
        lbl_KorDodjeljen.Text = ""
    End Sub
    Function ValidateFields() As Boolean

        ' Checks run in a fixed order and stop at the first failure. Only that message is shown,
        ' and focus moves to the matching control.
        ValidateFields = True
        Try
            Dim msg As String = ""


            If m_Task.TASK_TIP_ID = 0 Then
                msg = "Odaberite tip zadatka!"
                Me.btnListTip.Focus()
                ValidateFields = False
            ElseIf dtDatePlanedStart.Value Is Nothing Or System.DBNull.Value.Equals(dtDatePlanedStart.Value) Then
                msg = "Unesite datum planiranog početka zadatka!"
                Me.dtDatePlanedStart.Focus()
                ValidateFields = False

            ElseIf dtDatePlanedEnd.Value Is Nothing Or System.DBNull.Value.Equals(dtDatePlanedEnd.Value) Then
                msg = "Unesite datum planiranog završetka zadatka!"
                Me.dtDatePlanedEnd.Focus()
                ValidateFields = False
            ElseIf dtDatePlanedEnd.Value < dtDatePlanedStart.Value Then
                msg = "Datum planiranog početka ne može biti veći od datuma planiranog završetka zadatka!"
                Me.dtDatePlanedEnd.Focus()
                ValidateFields = False
            ElseIf m_Task.KOR_DOD_ID = 0 Then ' pitanje.. JUST IN CASE
                msg = "Odaberite korisnika kome je zadatak dodijeljen!"
                Me.btn_KorisnikList.Focus()
                ValidateFields = False

            ElseIf m_Task.STATUS_IS_FINAL And neKarticeDelivered.Value = 0 Then
                msg = "Zadatak upotpunosti izvršen. Unesite broj prijavljenih kartica!"
                Me.neKarticeDelivered.Focus()
                ValidateFields = False
            ElseIf m_Task.STATUS_IS_FINAL And (dtDateFinished.Value Is Nothing Or System.DBNull.Value.Equals(dtDateFinished.Value)) Then
                msg = "Zadatak upotpunosti izvršen. Unesite datum završetka zadatka!"
                Me.dtDateFinished.Focus()
                ValidateFields = False
            End If

            If ValidateFields = False Then
                MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
        Catch ex As Exception
            ' Any exception during validation counts as invalid, so no save happens.
            ValidateFields = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click


        ' Edit is only entered from read mode. Clicks in any other mode do nothing.
        If m_mode = Utils.MODE_READ Then 'CHECK ODOBRENO=1
            ' Approved tasks are blocked before the rights check. A user with full rights still
            ' cannot edit an approved task.
            If m_Task.ODOBRENO Then
                MessageBox.Show("Nisu dozvoljene izmjene na odobrenom zadatku!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Partial rights are enough to enter edit mode. SetGUIMode_Edit then decides which
            ' fields unlock.
            If (m_Task.CAN_EDIT_PARTIAL Or m_Task.CAN_EDIT) = False Then
                MessageBox.Show("Logirani korisnik nema pravo izmjene!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            m_mode = MODE_EDIT
            SetMode(m_mode)
        End If


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If ValidateFields() Then
                SetData()
                ' m_mode still says insert or edit here. LoadData below switches it back to read.
                If m_mode = MODE_INSERT Then
                    m_Task.Insert()
                Else
                    m_Task.Update()
                End If
                ' Flags the change so whoever opened the form can tell a save happened.
                Me.IsChanged = True
                ' Refresh runs before LoadData so the redisplay shows the stored state, including
                ' any values the save changed.
                m_Task.Refresh()
                LoadData(m_Task)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closing goes through FormClosing, so leaving edit or insert still asks for
            ' confirmation.
            Me.Close()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes a form shown with ShowDialog, and this too raises
        ' FormClosing.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub btnListTaskUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListTaskUsers.Click
        Try
            ' Opens the user list for the current task modally and disposes it once it closes.
            Dim f As New frm_PROJ_TaskUserLista(m_Task)
            f.ShowDialog()
            f.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

' Moves a user record between m_User and the form's controls and switches the form between a
' read-only view and an editing layout. LoadData keeps the given user in m_User, calls SetMode(2)
' for the read-only layout, clears the text boxes and then fills every control from the object.
' SetUser copies the controls back into m_User, and ValidateFields checks the required values.
' SetMode stores the mode in m_mode and picks a layout: 3 starts a blank new user in the editing
' layout, 2 shows the read-only layout and 1 switches to editing while keeping the current values.
' The town and ZIP combos fill each other in by filtering the shared G_ZIP_view, and RefreshData
' reloads the user by ID through a modal dialog and sends the result back into LoadData.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Partial Class frm_SER_EQ_User
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SET All static strings
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadStaticStrings()
        Try
            ' Labels take their text by key alone, while the tabs and message captions below use
            ' SetControlStatic, which also takes a literal text as its first argument.
            SetControlStaticText(statActivity, "BASE_ACTIVITY", True)
            SetControlStaticText(statAdmin, "BASE_ADMINISTRATOR", True)
            SetControlStaticText(statFamilyName, "BASE_NAME_FAMILY", True)
            SetControlStaticText(statFirstName, "BASE_NAME_FIRST", True)

            SetControlStaticText(statOIB, "BASE_OIB", True)
            SetControlStaticText(statOrgUnit, "BASE_ORGANISATION_UNIT", True)
            SetControlStaticText(statSifra, "BASE_LOGIN_CODE", True)
            SetControlStaticText(statUserName, "BASE_LOGIN_USERMANE", True)
            SetControlStaticText(statWorkPlace, "BASE_WORK_PLACE", True)

            SetControlStaticText(statZaporka, "BASE_LOGIN_PASSWORD", True)

            '-----TABS   
            UltraTabControl1.Tabs("TAB_BASE").Text = SetControlStatic("OSNOVNI PODACI", "BASE_T_BASIC_INFO", False)
            UltraTabControl1.Tabs("TAB_DESC").Text = SetControlStatic("NAPOMENA", "BASE_T_DESCRIPTION", False)

            ' Button captions come from preloaded variables and not from a lookup.
            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE
        Catch ex As Exception
            ' The error is shown and not rethrown, so the form still opens, with whichever
            ' captions were set before the failure.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#Region "___CONTROLS___"

    ''' <summary>
    ''' Occupation and organisation unit are not copied from controls here, because the form shows
    ''' them only in labels, and ValidateFields reads their IDs directly from m_User.
    ''' </summary>
    Sub SetUser()
        Try
            m_User.password = txtPassword.Text
            m_User.username = txtUserName.Text
            m_User.USR_SIFRA = txtSifra.Text

            m_User.Description = txtDescription.Text
            m_User.FAX = txtFAX.Text
            m_User.Email = txtMail.Text
            m_User.EmailAlternative = txtMail2.Text
            m_User.PhoneMobile = txtMob.Text
            m_User.FIRST_NAME = txtName.Text
            m_User.Street = txtStreet.Text
            m_User.LAST_NAME = txtSurname.Text

            m_User.PhoneWork = txtTelBuss.Text
            m_User.PhoneHome = txtTelPrvate.Text
            ' Only the three combo values are trimmed, so a town entered as " A " is stored as
            ' "A", while text box values are stored exactly as typed.
            m_User.Town = GetStringValue(CStr(cmbTown.Value)).Trim
            m_User.ZIP = GetStringValue(CStr(cmbZIP.Value)).Trim
            m_User.Country = GetStringValue(CStr(cmbState.Value)).Trim
            m_User.OIB = txtOIB.Text
            m_User.IsAdmin = cbAdmin.Checked
            m_User.USR_IS_ACTIVE = cbActivity.Checked
            m_User.USR_IS_EMPLOYEE = cbUSR_IS_EMPLOYEE.Checked
            m_User.IsAdmin = cbAdmin.Checked
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub LoadData(ByVal myUser As DRATATO.BASE_User)
        Try
            ' m_User is assigned before SetMode(2), and mode 2 keeps it; only mode 3 replaces it
            ' with a new object.
            m_User = myUser
            SetMode(2)
            ClearAllTextBoxes()
            ' The window caption is set to the ID after SetMode has run, so it overrides any
            ' caption that SetMode set.
            lblTitle.Text = SetControlStatic("Korisnik", "BASE_USER", True) + " " + myUser.FIRST_NAME + " " + myUser.LAST_NAME
            Me.Text = "ID: " + myUser.ID.ToString

            txtPassword.Text = myUser.password
            txtUserName.Text = myUser.username
            txtOIB.Text = myUser.OIB
            txtSifra.Text = myUser.USR_SIFRA

            txtDescription.Text = myUser.Description
            txtFAX.Text = myUser.FAX
            txtMail.Text = myUser.Email
            txtMail2.Text = myUser.EmailAlternative
            ' Each email is written both to a text box for editing and to a label for viewing, and
            ' the two Set GUI methods switch which one is visible.
            lblMail.Text = myUser.Email
            lblMail2.Text = myUser.EmailAlternative
            txtMob.Text = myUser.PhoneMobile
            txtName.Text = myUser.FIRST_NAME
            txtStreet.Text = myUser.Street
            txtSurname.Text = myUser.LAST_NAME
            txtTelBuss.Text = myUser.PhoneWork
            txtTelPrvate.Text = myUser.PhoneHome
            txtUserName.Text = myUser.username

            cmbTown.Value = myUser.Town
            cmbZIP.Value = myUser.ZIP
            cmbState.Value = myUser.Country
            ' Occupation and organisation unit appear only as labels; the editing layout narrows
            ' these labels to make room for their list buttons.
            lblOcupation.Text = myUser.OCUPATION
            lblOrganizationUnit.Text = myUser.OrganisationUnit


            ' Each flag is written both as a yes/no label for the read-only layout and as a
            ' checkbox for editing, so the values match in either mode.
            If myUser.USR_IS_ACTIVE = True Then lblActivity.Text = SetControlStatic("DA", "BASE_YES", False) Else lblActivity.Text = SetControlStatic("NE", "BASE_NO", False)
            cbActivity.Checked = myUser.USR_IS_ACTIVE

            If myUser.IsAdmin Then lblAdmin.Text = SetControlStatic("DA", "BASE_YES", False) Else lblAdmin.Text = SetControlStatic("NE", "BASE_NO", False)
            cbAdmin.Checked = myUser.IsAdmin

            If myUser.USR_IS_EMPLOYEE Then lblUSR_IS_EMPLOYEE.Text = SetControlStatic("DA", "BASE_YES", False) Else lblUSR_IS_EMPLOYEE.Text = SetControlStatic("NE", "BASE_NO", False)
            cbUSR_IS_EMPLOYEE.Checked = myUser.USR_IS_EMPLOYEE

            CheckFiles()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the town combo, the shared view is filtered by town, and any quote is doubled so
    ''' that O'X becomes 'O''X' in the filter expression. The ZIP and country are filled only if
    ''' exactly one row matches and the ZIP is still empty, so a town with two postal codes fills
    ''' nothing. The filter stays on the view afterwards.
    ''' </summary>
    Private Sub cmbTown_LostFocus(sender As Object, e As EventArgs) Handles cmbTown.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        G_ZIP_view.RowFilter = "CityTown='" + Replace(CStr(cmbTown.Value), "'", "''") + "'"
        If G_ZIP_view.Count = 1 And cmbZIP.Value = "" And Not cmbTown.Value = "" Then
            cmbZIP.Value = G_ZIP_view(0)("ZipCode").ToString
            cmbState.Value = G_ZIP_view(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the town handler but checks only that the town is empty. An empty ZIP therefore
    ''' filters on ZipCode='' and fills nothing unless exactly one row has an empty code.
    ''' </summary>
    Private Sub cmbZIP_Leave(sender As Object, e As EventArgs) Handles cmbZIP.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        G_ZIP_view.RowFilter = "ZipCode='" + Replace(CStr(cmbZIP.Value), "'", "''") + "'"
        If G_ZIP_view.Count = 1 And cmbTown.Value = "" Then
            cmbTown.Value = G_ZIP_view(0)("CityTown").ToString
            cmbState.Value = G_ZIP_view(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    ''' <summary>
    ''' Sets the view filter from whichever combo raised the event, using its typed Text. Empty text
    ''' exits and leaves the previous filter on the view.
    ''' </summary>
    Private Sub cmbZIP_TextChanged(sender As Object, e As EventArgs)
        Try
            If G_ZIP_view Is Nothing Then Exit Sub
            If sender.Equals(cmbTown) Then
                If cmbTown.Text.Length > 0 Then
                    G_ZIP_view.RowFilter = "CityTown='" + Replace(cmbTown.Text, "'", "''") + "'"
                Else
                    Exit Sub
                End If
            ElseIf sender.Equals(cmbZIP) Then
                If cmbZIP.Text.Length > 0 Then
                    G_ZIP_view.RowFilter = "ZipCode='" + Replace(cmbZIP.Text, "'", "''") + "'"
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' The read-only layout shows only Edit and Close and hides the list buttons, so the occupation
    ''' and organisation labels get the full text box width.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        SplitContainer1.Panel2Collapsed = True
        Me.ActiveControl = btnClose

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        btnListOcupation.Visible = False
        btnListOrganizationUnits.Visible = False
        lblOcupation.Width = txtSurname.Width
        lblOrganizationUnit.Width = txtSurname.Width

        ' Every text box here gets False as its second argument, where the editing layout passes
        ' True; cmbTown alone gets True as the third combo argument in both layouts.
        SET_GUI_TEXTBOX(txtOIB, False, False, False)
        SET_GUI_TEXTBOX(txtSifra, False, False, False)
        SET_GUI_TEXTBOX(txtMail, False, False, False)
        SET_GUI_TEXTBOX(txtMail2, False, False, False)

        SET_GUI_TEXTBOX(txtPassword, False, False, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        SET_GUI_TEXTBOX(txtFAX, False, False, False)
        SET_GUI_TEXTBOX(txtUserName, False, False, False)

        SET_GUI_TEXTBOX(txtMob, False, False, False)
        SET_GUI_TEXTBOX(txtStreet, False, False, False)
        SET_GUI_TEXTBOX(txtSurname, False, False, False)
        SET_GUI_TEXTBOX(txtTelBuss, False, False, False)
        SET_GUI_TEXTBOX(txtTelPrvate, False, False, False)
        SET_GUI_TEXTBOX(txtMob, False, False, False)
        SET_GUI_TEXTBOX(txtName, False, False, False)

        SET_GUI_COMBO(cmbState, False, False)
        SET_GUI_COMBO(cmbZIP, False, False)
        SET_GUI_COMBO(cmbTown, False, True)

        ' In this layout the emails appear as labels and the flags as yes/no labels, with the edit
        ' controls hidden.
        txtMail.Visible = False
        txtMail2.Visible = False
        lblMail.Visible = True
        lblMail2.Visible = True

        lblActivity.Visible = True : cbActivity.Visible = False
        lblAdmin.Visible = True : cbAdmin.Visible = False
        lblUSR_IS_EMPLOYEE.Visible = True : cbUSR_IS_EMPLOYEE.Visible = False
    End Sub

    ''' <summary>
    ''' The editing layout mirrors the read-only one, showing Save and Cancel in place of Edit and
    ''' Close and focusing the first-name box.
    ''' </summary>
    Sub SetGUI_EditMode()
        SplitContainer1.Panel2Collapsed = True

        Me.ActiveControl = txtName
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        btnListOcupation.Visible = True
        btnListOrganizationUnits.Visible = True
        ' The label shrinks by the button width plus a 5 px gap; for example, a width of 200 and a
        ' button of 25 give 170.
        lblOcupation.Width = txtSurname.Width - btnListOcupation.Width - 5
        lblOrganizationUnit.Width = txtSurname.Width - btnListOrganizationUnits.Width - 5

        SET_GUI_TEXTBOX(txtOIB, True, False, False)
        SET_GUI_TEXTBOX(txtSifra, True, False, False)
        SET_GUI_TEXTBOX(txtMail, True, False, False)
        SET_GUI_TEXTBOX(txtMail2, True, False, False)

        SET_GUI_TEXTBOX(txtPassword, True, False, False)
        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_TEXTBOX(txtFAX, True, False, False)
        SET_GUI_TEXTBOX(txtUserName, True, False, False)

        SET_GUI_TEXTBOX(txtMob, True, False, False)
        SET_GUI_TEXTBOX(txtStreet, True, False, False)
        SET_GUI_TEXTBOX(txtSurname, True, False, False)
        SET_GUI_TEXTBOX(txtTelBuss, True, False, False)
        SET_GUI_TEXTBOX(txtTelPrvate, True, False, False)
        SET_GUI_TEXTBOX(txtMob, True, False, False)
        SET_GUI_TEXTBOX(txtName, True, False, False)

        SET_GUI_COMBO(cmbState, True, False)
        SET_GUI_COMBO(cmbZIP, True, False)
        SET_GUI_COMBO(cmbTown, True, True)

        txtMail.Visible = True
        txtMail2.Visible = True
        lblMail.Visible = False
        lblMail2.Visible = False

        lblActivity.Visible = False : cbActivity.Visible = True
        lblAdmin.Visible = False : cbAdmin.Visible = True
        lblUSR_IS_EMPLOYEE.Visible = False : cbUSR_IS_EMPLOYEE.Visible = True
    End Sub

    Sub SetMode(ByVal mode As Integer)
        ' m_mode is stored before the Try, so it is recorded even if the layout code throws. A
        ' value other than 1, 2 or 3 changes only m_mode.
        m_mode = mode
        Try
            If mode = 3 Then
                Me.Text = SetControlStatic("Novi unos", "BASE_MODE_INSERT_TITLE", False)
                m_User = New DRATATO.BASE_User
                cbSelectAll.Visible = True
                ClearAllTextBoxes()
                ' ClearAllTextBoxes leaves txtOIB, txtSifra and the combos untouched, so a new
                ' entry clears them here.
                txtOIB.Text = ""
                txtSifra.Text = ""
                cmbTown.Value = ""
                cmbZIP.Value = ""
                cmbState.Value = ""
                ' The checkboxes take the new object's default flag values and not fixed values.
                cbActivity.Checked = m_User.USR_IS_ACTIVE
                cbAdmin.Checked = m_User.IsAdmin
                cbUSR_IS_EMPLOYEE.Checked = m_User.USR_IS_EMPLOYEE
                SetGUI_EditMode()
                LoadControls()
            ElseIf mode = 2 Then
                cbSelectAll.Visible = False
                LoadControls()
                SetGUI_ReadOnlyMode()
            ElseIf mode = 1 Then
                cbSelectAll.Visible = True
                SetGUI_EditMode()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub LoadControls()
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the text boxes listed here; txtOIB, txtSifra and the combos are cleared by the
    ''' callers or overwritten by LoadData.
    ''' </summary>
    Sub ClearAllTextBoxes()
        txtPassword.Text = ""
        txtUserName.Text = ""
        txtDescription.Text = ""
        txtFAX.Text = ""
        txtMail.Text = ""
        txtMail2.Text = ""
        txtMob.Text = ""
        txtName.Text = ""
        txtStreet.Text = ""
        txtSurname.Text = ""
        txtTelBuss.Text = ""
        txtTelPrvate.Text = ""
        txtUserName.Text = ""
    End Sub

#End Region

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, focusing that control and
    ''' showing one message. If both name fields are empty, only the first-name message appears. An
    ''' ID of 0 counts as no occupation or organisation unit chosen. The OIB is checked only when it
    ''' is not empty and all earlier checks have passed, and it is trimmed before CheckOIB.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim bOk As Boolean = True
            Dim sError As String = ""

            If txtName.Text = "" Then
                sError = "Unesite ime korisnika!"
                txtName.Focus()
                bOk = False
            ElseIf txtSurname.Text = "" Then
                sError = "Unesite prezime korisnika!"
                txtSurname.Focus()
                bOk = False
            ElseIf m_User.OCUPATION_ID = 0 Then
                sError = "Unesite radno mjesto korisnika!"
                btnListOcupation.Focus()
                bOk = False
            ElseIf m_User.OrganisationUnitID = 0 Then
                sError = "Unesite organizacijsku jedinicu korisnika!"
                btnListOrganizationUnits.Focus()
                bOk = False
            ElseIf Not txtOIB.Text = "" Then
                If Not CheckOIB(txtOIB.Text.Trim) Then
                    sError = "Neispravan OIB!"
                    txtOIB.Focus()
                    bOk = False
                End If
            End If


            If Not bOk Then
                MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return bOk
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Sub SetAutoCompleteCityZipCountry()
        Try
            ' A bound cmbZIP stands for all three combos, so calls after the first return before
            ' rebinding anything.
            If Not cmbZIP.DataSource Is Nothing Then Exit Sub

            cmbZIP.DataSource = G_acscZIP
            cmbZIP.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            cmbState.DataSource = G_acscCountry
            cmbState.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            cmbTown.DataSource = G_acscCity
            cmbTown.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Sub RefreshData()
        Try
            ' The dialog loads the user by m_User.ID. On success its result goes to LoadData,
            ' which resets the form to the read-only layout; on failure the dialog's own error
            ' text is shown.
            Dim _Frm As New DRATATO.frm_BASE_DB_Get

            _Frm.SetAction(DRATATO.BASE_ACTIONS.BASE_NEW_USER_BY_ID, m_User.ID)
            _Frm.ShowDialog()
            If _Frm.isOK Then
                LoadData(_Frm.ResObj)
            Else
                MessageBox.Show(_Frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _Frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Close is visible only in the read-only layout; the editing layout offers Cancel in its
    ''' place.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class

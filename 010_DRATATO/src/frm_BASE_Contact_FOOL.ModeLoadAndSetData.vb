' Runs the contact edit form. LoadData copies a BASE_Contact into the controls, and SetMode
' switches between the read-only, edit and new-record layouts. On save, ValidateFields, SetData
' and the contact's Insert or Update run in that order, then RefreshData reloads the record from
' the database. m_Contact is the object all of these share, and m_mode, set by SetMode, decides
' what Cancel, Save, Edit and closing do. The company and user pickers write into m_Contact
' directly, while address values filled by SetCompany or the town/ZIP lookups reach it only
' through SetData.
Partial Public Class frm_BASE_Contact_FOOL
    Inherits Form

    ''' <summary>
    ''' Resets only the controls that LoadData cannot overwrite with text: the sex combo, birth
    ''' date, do-not-call box and company label. It also empties m_ListBussID. The text boxes are
    ''' left as they are.
    ''' </summary>
    Public Sub ClearControls()
        Try
            ' An index of -1 means no selection, and SetData stores that index as-is in
            ' m_Contact.SEX.
            Me.cmbSEX.SelectedIndex = -1
            Me.datBirthday.Value = Nothing
            Me.cb_staBASE_CONTACT_DO_NOT_CALL.Checked = False
            Me.lblCompany.Text = ""
            'user assigns
            m_ListBussID.Clear()
        Catch ex As Exception
            ' Like every handler here, errors are caught and shown rather than rethrown; the
            ' dialog title comes from mod_Language.SetControlStatic with a default text and a
            ' resource key.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the address combos to shared global lists with suggest-style autocomplete; the country
    ''' list feeds both country and citizenship, and the city list feeds both town and birthplace.
    ''' </summary>
    Public Sub LoadControls()
        Try
            Me.cmbZIP.DataSource = G_acscZIP
            Me.cmbZIP.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            Me.cmbState.DataSource = G_acscCountry
            Me.cmbState.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            Me.cmbTown.DataSource = G_acscCity
            Me.cmbTown.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            Me.cmbCitizenship.DataSource = G_acscCountry
            Me.cmbCitizenship.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            Me.cmbBirthdayPlace.DataSource = G_acscCity
            Me.cmbBirthdayPlace.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' m_mode is stored before the Try, so it changes even if the layout switch below throws;
    ''' Cancel, Save, Edit and FormClosing all read it.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = G_enumFormMode.CREATE_NEW_RECORD Then
                'insert new
                Me.Text = mod_Language.SetControlStatic("Novi unos", "BASE_MODE_INSERT_TITLE", False).ToUpper & " -  " & mod_Language.SetControlStatic("Kontakt", "BASE_CONTACT", False).ToUpper
                ' A new record gets a fresh BASE_Contact, so anything later written by SetData
                ' goes into this new object rather than into one passed to LoadData.
                m_Contact = New BASE_Contact
                Me.ClearControls()
                ' SetGUI_EditMode reads m_Contact.CompanyID, so m_Contact must exist before this
                ' call; the line above guarantees that for new records.
                Me.SetGUI_EditMode()
            ElseIf mode = G_enumFormMode.VIEW_DATA_STATIC Then
                'static
                Me.SetGUI_ReadOnlyMode()
            ElseIf mode = G_enumFormMode.EDIT_DATA Then
                'edit
                Me.SetGUI_EditMode()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Links the contact to a company in m_Contact and on the label; SetData later turns a
    ''' CompanyID above zero into IS_PRIVATE = False.
    ''' </summary>
    Public Sub SetCompany(ByVal COMPANY_ID As Integer, ByVal COMPANY_NAME As String)
        Try
            'postavi ID kompanije
            m_Contact.CompanyID = COMPANY_ID
            m_Contact.CompanyName = COMPANY_NAME
            Me.lblCompany.Text = COMPANY_NAME

            'kod promjeni firme - promjeniti i adresu
            If G_Postavke_LOCAL.COPPY_COMPANY_ADDRESS_TO_CONTACT = True Then
                'load adress from company
                Dim tmp_Company As New BASE_Company(COMPANY_ID, "")
                ' The company's address is copied only into the controls, not into m_Contact; it
                ' reaches the contact when SetData reads these controls on save.
                Me.txtStreet.Text = tmp_Company.ADDRES_STREET
                Me.cmbTown.Text = tmp_Company.ADDRESS_CITY
                Me.cmbZIP.Text = tmp_Company.ADDRES_POSTALCODE
                Me.cmbState.Text = tmp_Company.ADDRES_COUNTRY
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' m_Contact is assigned before SetMode because SetGUI_EditMode reads m_Contact.CompanyID. If
    ''' iMODE is CREATE_NEW_RECORD, SetMode replaces m_Contact with an empty object, so the fields
    ''' shown come from oContact while saving writes into the new one.
    ''' </summary>
    Public Sub LoadData(ByVal oContact As BASE_Contact, Optional ByVal iMODE As Integer = 2)
        Try
            'set mod object
            m_Contact = oContact

            'clear GUI
            ClearControls()

            'set mode
            SetMode(iMODE)


            ' The title uses oContact directly, so the name shows even when SetMode has swapped
            ' m_Contact.
            Me.lblTitle.Text = mod_Language.SetControlStatic("Kontakt", "BASE_CONTACT", True) & "  " & oContact.FIRST_NAME & " " & oContact.FamilyName

            Me.cmbState.Text = oContact.Country

            'load data in to GUI controls
            Me.txtDepartment.Text = oContact.Department
            Me.txtDescription.Text = oContact.Description
            Me.txtFAX.Text = oContact.FAX
            Me.txtMail.Text = oContact.Email
            Me.txtMail2.Text = oContact.EmailAlternative

            ' The e-mail addresses go into both text boxes and labels, because read-only mode
            ' shows the labels and edit mode shows the text boxes.
            Me.lblMail.Text = oContact.Email
            Me.lblMail2.Text = oContact.EmailAlternative

            Me.txtMob.Text = oContact.PhoneMobile
            Me.txtName.Text = oContact.FIRST_NAME
            Me.txtStreet.Text = oContact.Street
            Me.txtFamilyName.Text = oContact.FamilyName
            Me.txtPhone.Text = oContact.PhoneWork
            Me.txtTelPrvate.Text = oContact.PhoneHome
            Me.txtTitle.Text = oContact.Title
            Me.cmbTown.Text = oContact.Town
            Me.cmbZIP.Text = oContact.ZIP

            Me.txtOIB.Text = oContact.OIB
            Me.lblUserAssign.Text = oContact.USER_ASSIGNED
            ' SEX is used as a list index, so its value must match the item order of cmbSEX, with
            ' -1 meaning none.
            Me.cmbSEX.SelectedIndex = oContact.SEX
            Me.datBirthday.Value = oContact.Birthdate

            Me.cmbBirthdayPlace.Text = oContact.BirthdayPlace
            Me.cmbCitizenship.Text = oContact.Citizenship
            Me.cmbZIP.Text = oContact.ZIP

            Me.cb_staBASE_CONTACT_DO_NOT_CALL.Checked = oContact.DoNotCallFlag

            'txtPersonRole -visible text sa posta
            Me.txtPersonRole.Text = oContact.PersonRole

            ' A CompanyID of 0 means no linked company, so the label is blanked even if a stale
            ' CompanyName is present.
            If oContact.CompanyID = 0 Then
                Me.lblCompany.Text = ""
            Else
                Me.lblCompany.Text = oContact.CompanyName
            End If

            'image setter - prikazi ga
            Dim IMG As Image = Nothing
            Byte2Image(IMG, oContact.Image)
            ' If IMG is still Nothing after Byte2Image, for example when the contact has no stored
            ' image, the NO_IMAGE resource is shown instead.
            If IMG Is Nothing Then
                Me.PictureBoxMAIN.Image = My.Resources.Resources.NO_IMAGE
            Else
                Me.PictureBoxMAIN.Image = IMG
            End If
            'CONTACT_IS_GDPR - DATED
            Me.cbCONTACT_IS_GDPR.Checked = oContact.CONTACT_IS_GDPR
            ' In read-only mode the checkbox is hidden and this label shows the flag as text, so
            ' both must be set here.
            If Me.cbCONTACT_IS_GDPR.Checked = True Then
                Me.lblCONTACT_IS_GDPR.Text = "DA"
            Else
                Me.lblCONTACT_IS_GDPR.Text = "NE"
            End If

            'kod load podatke provjeri ima sanego atačane ili ih nema te tako setiraj gumb za prikaz attachmenta dali je disablan ili ne
            Me.CheckFiles()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to viewing. pan1 shrinks to leave room for pan3 plus a 5-pixel gap; for example,
    ''' panMain 800 wide with pan3 200 gives pan1 a width of 595.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.PonistiToolStripMenuItem.Enabled = False
        Me.ActiveControl = btnClose
        Me.pan1.Size = New Drawing.Size(Me.panMain.Width - Me.pan3.Width - 5, Me.panMain.Height)
        Me.pan3.Visible = True

        Me.btnEdit.Visible = True
        ' Save and Cancel are hidden and Edit is shown, so the only way to change data from here
        ' is btnEdit_Click, which calls SetMode(EDIT_DATA).
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        Me.btnImageADD.Visible = False
        Me.btnImageDelete.Visible = False
        Me.btnImageCapture.Visible = False

        ' The three flags passed to SET_GUI_TEXTBOX differ between modes only in the first one,
        ' which is False here and True in SetGUI_EditMode.
        SET_GUI_TEXTBOX(Me.txtDepartment, False, False, False)
        SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)
        SET_GUI_TEXTBOX(Me.txtFamilyName, False, False, False)
        SET_GUI_TEXTBOX(Me.txtFAX, False, False, False)
        SET_GUI_TEXTBOX(Me.txtMail, False, False, False)
        SET_GUI_TEXTBOX(Me.txtMail2, False, False, False)

        SET_GUI_TEXTBOX(Me.txtMob, False, False, False)
        SET_GUI_TEXTBOX(Me.txtName, False, False, False)
        SET_GUI_TEXTBOX(Me.txtOIB, False, False, False)
        SET_GUI_TEXTBOX(Me.txtPersonRole, False, False, False)
        SET_GUI_TEXTBOX(Me.txtPhone, False, False, False)
        SET_GUI_TEXTBOX(Me.txtStreet, False, False, False)
        SET_GUI_TEXTBOX(Me.txtTelPrvate, False, False, False)
        SET_GUI_TEXTBOX(Me.txtTitle, False, False, False)


        SET_GUI_COMBO(Me.cmbBirthdayPlace, False, True)
        SET_GUI_COMBO(Me.cmbCitizenship, False, False)
        SET_GUI_COMBO(Me.cmbState, False, True)
        SET_GUI_COMBO(Me.cmbSEX, False, False)
        SET_GUI_COMBO(Me.cmbTown, False, True)
        SET_GUI_COMBO(Me.cmbZIP, False, True)

        SET_GUI_FORM_CALENDAR_COMBO(Me.datBirthday, False)


        'e-Mail
        Me.txtMail.Visible = False
        Me.txtMail2.Visible = False
        Me.lblMail2.Visible = True
        Me.lblMail.Visible = True

        'daj da ljudi vide "blebetali koliko hoće"
        Me.cb_staBASE_CONTACT_DO_NOT_CALL.Enabled = False

        ' With the picker buttons hidden, the company and user labels take the full width of
        ' txtPersonRole.
        Me.lblCompany.Width = Me.txtPersonRole.Width - 0
        Me.lblUserAssign.Width = Me.txtPersonRole.Width - 0

        Me.btnListComp.Visible = False
        Me.btnListUsers.Visible = False
        Me.btnDeleteCompany.Visible = False
        Me.lblCONTACT_IS_GDPR.Visible = True
        Me.cbCONTACT_IS_GDPR.Visible = False

    End Sub

    ''' <summary>
    ''' Switches to editing; pan3 is hidden and pan1 takes the whole of panMain.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Me.PonistiToolStripMenuItem.Enabled = True
        Me.ActiveControl = txtName
        Me.pan1.Size = Me.panMain.Size
        Me.pan3.Visible = False


        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False
        Me.btnImageADD.Visible = True
        Me.btnImageDelete.Visible = True
        Me.btnImageCapture.Visible = True

        SET_GUI_TEXTBOX(Me.txtDepartment, True, False, False)
        SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)
        SET_GUI_TEXTBOX(Me.txtFamilyName, True, False, False)
        SET_GUI_TEXTBOX(Me.txtFAX, True, False, False)
        SET_GUI_TEXTBOX(Me.txtMail, True, False, False)
        SET_GUI_TEXTBOX(Me.txtMail2, True, False, False)

        SET_GUI_TEXTBOX(Me.txtMob, True, False, False)
        SET_GUI_TEXTBOX(Me.txtName, True, False, False)


        SET_GUI_TEXTBOX(Me.txtOIB, True, False, False)
        SET_GUI_TEXTBOX(Me.txtPersonRole, True, False, False)
        SET_GUI_TEXTBOX(Me.txtPhone, True, False, False)
        SET_GUI_TEXTBOX(Me.txtStreet, True, False, False)
        SET_GUI_TEXTBOX(Me.txtTelPrvate, True, False, False)
        SET_GUI_TEXTBOX(Me.txtTitle, True, False, False)


        SET_GUI_COMBO(Me.cmbBirthdayPlace, True, True)
        SET_GUI_COMBO(Me.cmbCitizenship, True, False)
        SET_GUI_COMBO(Me.cmbState, True, False)
        SET_GUI_COMBO(Me.cmbSEX, True, False)
        SET_GUI_COMBO(Me.cmbTown, True, True)
        SET_GUI_COMBO(Me.cmbZIP, True, True)


        SET_GUI_FORM_CALENDAR_COMBO(Me.datBirthday, True)

        'e-Mail
        Me.txtMail.Visible = True
        Me.txtMail2.Visible = True
        Me.lblMail2.Visible = False
        Me.lblMail.Visible = False


        Me.cb_staBASE_CONTACT_DO_NOT_CALL.Enabled = True

        'sirina polja comopany TEXT box
        Me.lblCompany.Width = Me.txtPersonRole.Width - Me.btnListComp.Width - 5
        Me.lblUserAssign.Width = Me.txtPersonRole.Width - Me.btnListComp.Width - 5

        Me.btnListComp.Visible = True
        Me.btnListUsers.Visible = True
        Me.btnDeleteCompany.Visible = True


        ' Only one of the two company buttons stays visible: remove when a company is linked, pick
        ' when CompanyID is 0. btnDeleteComp_Click and btnListComp_Click swap them the same way.
        If m_Contact.CompanyID = 0 Then
            'ukloni delete  button
            Me.btnDeleteCompany.Visible = False
            Me.btnListComp.Visible = True
        Else
            Me.btnDeleteCompany.Visible = True
            Me.btnListComp.Visible = False
        End If

        'back
        Me.lblCONTACT_IS_GDPR.Visible = False
        Me.cbCONTACT_IS_GDPR.Visible = True


        ' The yellow background marks the mobile field when E.164 validation is enabled in
        ' ValidateFields.
        If G_Postavke_DB.BASE_CONTACT_MOBILE_E164_CHECK = True Then
            Me.txtMob.Appearance.BackColor = Color.Yellow
        End If

    End Sub

    ''' <summary>
    ''' The checks form one ElseIf chain, so only the first failing rule is reported and its field
    ''' focused. Returns True only when no rule fails; an exception also yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bRes As Boolean = True
            Dim sError As String = ""

            'kontakt mora imati barem ime ili prezime
            If Me.txtName.Text.Trim = "" And Me.txtFamilyName.Text.Trim = "" Then
                sError = "Unesite ime ili prezime kontakta!"
                Me.txtName.Focus()
                bRes = False


            ElseIf Me.txtOIB.Text <> "" AndAlso G_Postavke_LOCAL.CHECK_CONTACT_OIB_VALIDITY = True AndAlso CheckOIB(Me.txtOIB.Text.Trim) = False Then
                'ako postoji OIB - provjeri validnost format

                If G_Postavke_LOCAL.CHECK_CONTACT_OIB_VALIDITY = True Then
                    If CheckOIB(Me.txtOIB.Text.Trim) = False Then
                        sError = "Neispravan OIB!"
                        Me.txtOIB.Focus()
                        bRes = False
                    End If
                End If

            ElseIf EmailAddressCheck(Me.txtMail.Text.Trim) = False Then
                sError = "Neispravan format e-Maila!"
                Me.txtMail.Focus()
                bRes = False

            ElseIf EmailAddressCheck(Me.txtMail2.Text.Trim) = False Then
                sError = "Neispravan format e-Maila!"
                Me.txtMail2.Focus()
                bRes = False

            ElseIf G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" And Me.txtMob.Text.Trim = "" Then
                ' This branch is reached only when EXTERNAL_CARD_APP_RENVORIA is set; the mobile
                ' number then becomes mandatory.
                sError = "Obavezan unos mobitela za kontakt!"
                Me.txtMob.Focus()
                bRes = False

            ElseIf Me.txtMob.Text.Trim <> "" And G_Postavke_DB.BASE_CONTACT_MOBILE_E164_CHECK = True Then
                'provjeri validnost unosa (nakon potvde)
                Dim e164Valid As New System.Text.RegularExpressions.Regex("^\+[1-9]\d{10,14}$")
                Dim MatchCont As Boolean = e164Valid.IsMatch(Me.txtMob.Text.Trim)
                If MatchCont = False Then
                    sError = "Neispravan format mobitela - E.164 format obavezan!" & vbNewLine & "+385XXXXXXXXX  - [+] [country code] [subscriber number including area code]"
                    Me.txtMob.Focus()
                    bRes = False
                End If

            End If

            ' A single info box reports the one error found by the chain above.
            If bRes = False Then MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return bRes
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Adds an ID only if it is missing, so together with RemoveBussFromList the list holds each ID
    ''' at most once; ClearControls empties it.
    ''' </summary>
    Public Sub AddBussToList(ByVal bussID As Integer)
        Try
            If m_ListBussID.Contains(bussID) = False Then m_ListBussID.Add(bussID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub RemoveBussFromList(ByVal bussID As Integer)
        Try
            If m_ListBussID.Contains(bussID) = True Then m_ListBussID.Remove(bussID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the trimmed control values back into m_Contact; it must run after ValidateFields and
    ''' before Insert or Update.
    ''' </summary>
    Public Sub SetData()
        Try
            m_Contact.Country = Me.cmbState.Text.Trim
            m_Contact.PersonRole = Me.txtPersonRole.Text.Trim
            m_Contact.Department = Me.txtDepartment.Text.Trim
            m_Contact.Title = Me.txtTitle.Text.Trim
            m_Contact.Description = Me.txtDescription.Text.Trim
            m_Contact.FAX = Me.txtFAX.Text.Trim
            m_Contact.Email = Me.txtMail.Text.Trim
            m_Contact.EmailAlternative = Me.txtMail2.Text.Trim
            m_Contact.FIRST_NAME = Me.txtName.Text.Trim
            m_Contact.Street = Me.txtStreet.Text.Trim
            m_Contact.FamilyName = Me.txtFamilyName.Text.Trim
            m_Contact.PhoneMobile = Me.txtMob.Text.Trim
            m_Contact.PhoneWork = Me.txtPhone.Text.Trim
            m_Contact.PhoneHome = Me.txtTelPrvate.Text.Trim

            m_Contact.BirthdayPlace = Me.cmbBirthdayPlace.Text.Trim
            m_Contact.Citizenship = Me.cmbCitizenship.Text.Trim
            m_Contact.Town = Me.cmbTown.Text.Trim

            m_Contact.ZIP = Me.cmbZIP.Text.Trim

            m_Contact.OIB = Me.txtOIB.Text.Trim


            ' A CompanyID of 0 or below is normalised to 0 and marks the contact private; for
            ' example, -1 becomes 0 with IS_PRIVATE = True.
            If m_Contact.CompanyID > 0 Then
                m_Contact.IS_PRIVATE = False
            Else
                m_Contact.CompanyID = 0
                m_Contact.IS_PRIVATE = True
            End If

            m_Contact.DoNotCallFlag = Me.cb_staBASE_CONTACT_DO_NOT_CALL.Checked

            m_Contact.SEX = Me.cmbSEX.SelectedIndex
            ' The birth date value is passed through Check_DBNULL before CDate.
            m_Contact.Birthdate = CDate(Check_DBNULL(Me.datBirthday.Value))

            m_Contact.CONTACT_IS_GDPR = Me.cbCONTACT_IS_GDPR.Checked

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current contact through frm_BASE_DB_Get with action 115 and the contact's ID; on
    ''' success, LoadData redraws the form in mode 2, otherwise the loader's error text is shown.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim oForm As New frm_BASE_DB_Get
            oForm.SetAction(115, m_Contact.Contact_ID)
            oForm.ShowDialog()

            If oForm.isOK = True Then
                LoadData(oForm.ResObj, 2)
            Else
                MessageBox.Show(oForm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The loader form is disposed on both outcomes, since it is not used after its result
            ' is read.
            oForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the configured map site. Street and town are joined with a comma and the country is
    ''' added. For example, street S and town T give "?q=" plus the escaped form of "S,T,hrvatska";
    ''' with neither set, the bare base setting is opened.
    ''' </summary>
    Private Sub btnShowLocation_Click(sender As Object, e As EventArgs) Handles btnShowLocation.Click
        Try
            Dim sConId As String = My.Settings.WebSite_Location()
            Dim ADD As String = ""

            If Me.txtStreet.Text.Trim <> "" Then

                ADD = Me.txtStreet.Text.Trim
                If Me.cmbTown.Text.Trim <> "" Then
                    ADD = ADD & "," & Me.cmbTown.Text.Trim
                End If
            Else
                If Me.cmbTown.Text.Trim <> "" Then ADD = Me.cmbTown.Text.Trim
            End If

            If ADD = "" Then
                ADD = ""
            Else
                ' Uri.EscapeDataString encodes spaces and commas, so the address travels as one
                ' query value.
                ADD = "?q=" & Uri.EscapeDataString(ADD & ",hrvatska")
            End If

            Process.Start(sConId & ADD)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlinks the company. On save, SetData then sees CompanyID 0 and marks the contact private.
    ''' </summary>
    Private Sub btnDeleteComp_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click
        m_Contact.CompanyName = ""
        m_Contact.CompanyID = 0
        Me.lblCompany.Text = ""
        Me.btnDeleteCompany.Visible = False
        Me.btnListComp.Visible = True
    End Sub

    ''' <summary>
    ''' Links the contact to a partner picked from the partner list (SetCompany, which also copies the
    ''' partner's address when the local setting says so); btnDeleteComp_Click undoes it.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then
                ' The COMPANY_ID and CompanyName columns of the picked row feed SetCompany; if the
                ' dialog is cancelled or no row is active, nothing changes.
                SetCompany(CInt(GetValue(frm.grdItems.ActiveRow, "COMPANY_ID")), CStr(GetValue(frm.grdItems.ActiveRow, "CompanyName")))
                Me.btnDeleteCompany.Visible = True
                Me.btnListComp.Visible = False
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared colour settings and styles both e-mail labels as links for read-only
    ''' mode.
    ''' </summary>
    Private Sub frm_BASE_Contact_FOOL_Load(sender As Object, e As EventArgs) Handles Me.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor
        SET_GUI_LABEL_LINK(lblMail, False)
        SET_GUI_LABEL_LINK(lblMail2, False)
    End Sub

    Private Sub frm_BASE_Contact_FOOL_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing in view mode needs no question; in other modes, any answer but OK cancels the
        ' close and keeps unsaved edits.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then
            'ok
        ElseIf Not (MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            ' Escape goes through Close, so the FormClosing prompt above still applies.
            Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Serves two menu items and copies the text of whichever control opened the context menu; the
    ''' False argument means the clipboard copy is not kept after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim item As ToolStripMenuItem = sender
            Dim sourceControl As ContextMenuStrip = item.Owner
            Clipboard.SetDataObject(sourceControl.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' A new contact has nothing to revert to, so cancel closes the form; an existing one is
            ' reloaded from the database.
            If m_mode = G_enumFormMode.CREATE_NEW_RECORD Then
                Me.Close()
            Else
                RefreshData()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit only acts from view mode; in other modes the click does nothing.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then SetMode(G_enumFormMode.EDIT_DATA)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Nothing is written unless validation passes, and ValidateFields has already shown
            ' the reason.
            If Not ValidateFields() Then Exit Sub
            SetData()
            ' m_mode picks Insert for a new record and Update for an existing one.
            If m_mode = G_enumFormMode.CREATE_NEW_RECORD Then
                m_Contact.Insert()
            Else
                m_Contact.Update()
            End If
            ' IsChanged is set only after the database call succeeded, since a failure jumps to
            ' the Catch.
            IsChanged = True
            ' RefreshData reloads the saved contact in view mode, so closing after an insert asks
            ' nothing.
            RefreshData()
            ' m_CLOSE_AVTER_INSERT is checked after both inserts and updates.
            If m_CLOSE_AVTER_INSERT Then Me.Close()
        Catch ex As Exception
            ' Save errors go through GetErrorMessage and are shown as info rather than as an
            ' error.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnImageADD_Click(sender As Object, e As EventArgs) Handles btnImageADD.Click
        Try
            ' The file is both displayed and converted into the bytes stored on m_Contact, so the
            ' picture and the saved image come from the same file.
            If OpenFileDialog_Image.ShowDialog = DialogResult.OK Then
                PictureBoxMAIN.Image = Image.FromFile(OpenFileDialog_Image.FileName)
                m_Contact.Image = ConvertImageFiletoBytes(OpenFileDialog_Image.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnImageDelete_Click(sender As Object, e As EventArgs) Handles btnImageDelete.Click
        ' Only a Yes answer removes the image; it is cleared on m_Contact and replaced on screen
        ' by the NO_IMAGE resource.
        If Not Windows.Forms.MessageBox.Show("Jeste li sigurni da želite brisati sliku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Exit Sub
        Me.PictureBoxMAIN.Image = My.Resources.NO_IMAGE
        m_Contact.Image = Nothing
    End Sub

    Private Sub btnGroupList_Click(sender As Object, e As EventArgs) Handles btnGroupList.Click
        Try
            ' Opens the group dialog for the current Contact_ID and disposes it on return.
            Dim frmGroup As New frm_BASE_ContactGrupe(m_Contact.Contact_ID)
            frmGroup.ShowDialog()
            frmGroup.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnConrespondation_Click(sender As Object, e As EventArgs) Handles btnConrespondation.Click
        Try
            ' The CRM check comes first, so without a CRM licence the notes list never opens.
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The filter carries both the contact and its company by name and ID, with INDEX set
            ' to -1.
            Dim n_filter As New BASE_FILTER
            n_filter.ContactName = m_Contact.FIRST_NAME & " " & m_Contact.FamilyName
            n_filter.ContactID = m_Contact.Contact_ID
            n_filter.CompanyName = m_Contact.CompanyName
            n_filter.CompanyID = m_Contact.CompanyID
            n_filter.INDEX = -1
            Dim frmNote As New frm_CRM_List_Note(n_filter)
            frmNote.ShowDialog()
            frmNote.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNewNote_Click(sender As Object, e As EventArgs) Handles btnNewNote.Click
        Try
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The new note is pre-filled with the contact and company taken from m_Contact before
            ' the note form opens.
            Dim new_Note As New CRM_Note
            new_Note.ContactID = m_Contact.Contact_ID
            new_Note.ContactName = m_Contact.FIRST_NAME & " " & m_Contact.FamilyName
            new_Note.CompanyID = m_Contact.CompanyID
            new_Note.CompanyName = m_Contact.CompanyName
            Dim frmNote As New frm_CRM_Note
            frmNote.SetParentNote(new_Note, 1)
            frmNote.ShowDialog()
            frmNote.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Assigns a user from the list: the Korisnik column sets both the label and USER_ASSIGNED, and
    ''' USR_ID sets USER_ASSIGNED_ID; a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frms As New frm_BASE_UserList_1(True, True, False)
            If frms.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not (frms.grdItems.ActiveRow Is Nothing) Then
                    m_Contact.USER_ASSIGNED = CStr(GetValue(frms.grdItems.ActiveRow, "Korisnik"))
                    lblUserAssign.Text = CStr(GetValue(frms.grdItems.ActiveRow, "Korisnik"))
                    m_Contact.USER_ASSIGNED_ID = CInt(GetValue(frms.grdItems.ActiveRow, "USR_ID"))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the town up in the shared ZIP view. Quotes are doubled for the filter, so a'b becomes
    ''' CityTown='a''b'. The filter is left in place on the shared view.
    ''' </summary>
    Private Sub cmbTown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTown.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        G_ZIP_view.RowFilter = "CityTown='" + Convert.ToString(cmbTown.Value).Replace("'", "''") + "'"
        ' ZIP and country are filled only when exactly one row matches, the ZIP is still blank and
        ' a town was entered, so user input is never overwritten.
        If G_ZIP_view.Count = 1 And cmbZIP.Text = "" And Not cmbTown.Text = "" Then
            cmbZIP.Value = G_ZIP_view.Item(0)("ZipCode").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    ''' <summary>
    ''' Works the other way round: an exact single ZIP match fills town and country, but only while
    ''' the town is blank.
    ''' </summary>
    Private Sub cmbZIP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZIP.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        G_ZIP_view.RowFilter = "ZipCode='" + Convert.ToString(cmbZIP.Value).Replace("'", "''") + "'"
        If G_ZIP_view.Count = 1 And cmbTown.Text = "" Then
            cmbTown.Value = G_ZIP_view.Item(0)("CityTown").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

End Class

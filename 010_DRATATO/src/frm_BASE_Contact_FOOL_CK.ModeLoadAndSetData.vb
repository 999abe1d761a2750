' Shows, edits and saves one contact on this variant of the contact card, with m_Contact as the
' state all the methods share. LoadData stores the given contact before SetMode runs, so SetGUI
' can read its CompanyID when it chooses which company buttons to show. SetGUI then switches the
' card between a read-only layout and an edit layout. While editing, SetCompany attaches a
' company, and ValidateFields is meant to pass before SetData copies the trimmed control values
' back into m_Contact. RefreshData reloads the contact from the database on a wait dialog and runs
' it through LoadData again. SetCompany, SetData and RefreshData all need m_Contact to be set
' first, either by LoadData or by SetMode in new-record mode.
Partial Public Class frm_BASE_Contact_FOOL_CK
    Inherits Form

    ' The card's own members, as frm_BASE_Contact_FOOL has them, on the controls of this variant
    ' (county, municipality and district instead of birthplace and citizenship).

    Public Sub ClearControls()
        ' An index of -1 leaves no sex chosen, and LoadData keeps it that way for a SEX value
        ' outside the list. m_ListBussID is emptied together with the fields.
        Me.cmbSEX.SelectedIndex = -1
        Me.datBirthday.Value = Nothing
        Me.cbNotCall.Checked = False
        Me.lblCompany.Text = ""
        m_ListBussID.Clear()
    End Sub

    ''' <summary>
    ''' The mode is stored first. Any value other than the three handled ones changes nothing else.
    ''' New-record mode swaps in an empty BASE_Contact and clears the fields. View and edit modes
    ''' only change the layout and keep the current contact and field values.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = G_enumFormMode.CREATE_NEW_RECORD Then
                Me.Text = mod_Language.SetControlStatic("Novi unos", "BASE_MODE_INSERT_TITLE", False).ToUpper & " -  " & mod_Language.SetControlStatic("Kontakt", "BASE_CONTACT", False).ToUpper
                m_Contact = New BASE_Contact
                ClearControls()
                SetGUI(True)
            ElseIf mode = G_enumFormMode.VIEW_DATA_STATIC Then
                SetGUI(False)
            ElseIf mode = G_enumFormMode.EDIT_DATA Then
                SetGUI(True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the company onto m_Contact at once. When the local setting is on, it also loads the
    ''' company and overwrites the street, town, ZIP and country fields. Those fields reach
    ''' m_Contact only through SetData.
    ''' </summary>
    Public Sub SetCompany(ByVal COMPANY_ID As Integer, ByVal COMPANY_NAME As String)
        Try
            m_Contact.CompanyID = COMPANY_ID
            m_Contact.CompanyName = COMPANY_NAME
            Me.lblCompany.Text = COMPANY_NAME
            If G_Postavke_LOCAL.COPPY_COMPANY_ADDRESS_TO_CONTACT = True Then
                Dim tmp_Company As New BASE_Company(COMPANY_ID, "")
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
    ''' The contact is assigned before SetMode so that SetGUI sees its company. ClearControls runs
    ''' first so that sex and birthday, which are set only conditionally below, do not keep values
    ''' from the previous contact.
    ''' </summary>
    Public Sub LoadData(ByVal oContact As BASE_Contact, Optional ByVal iMODE As Integer = 2)
        Try
            m_Contact = oContact
            ClearControls()
            SetMode(iMODE)
            Me.lblTitle.Text = mod_Language.SetControlStatic("Kontakt", "BASE_CONTACT", True) & "  " & oContact.FIRST_NAME & " " & oContact.FamilyName
            Me.cmbState.Text = oContact.Country
            Me.txtDepartment.Text = oContact.Department
            Me.txtDescription.Text = oContact.Description
            Me.txtFAX.Text = oContact.FAX
            Me.txtMail.Text = oContact.Email
            Me.txtMail2.Text = oContact.EmailAlternative
            ' Each e-mail goes into both a text box and a label. SetGUI shows the text boxes when
            ' editing and the labels otherwise.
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
            Me.txtZupanija.Text = oContact.ZUPANIJA
            Me.txtOpcina.Text = oContact.OPCINA
            Me.txtKotar.Text = oContact.KOTAR
            Me.lblUserAssign.Text = oContact.USER_ASSIGNED
            ' For example, with three items a SEX of 2 selects the third one, while 3 or -1 leaves
            ' the index at -1.
            If oContact.SEX >= 0 AndAlso oContact.SEX < Me.cmbSEX.Items.Count Then Me.cmbSEX.SelectedIndex = oContact.SEX
            ' Date.MinValue means there is no birthdate, so the control keeps the value
            ' ClearControls gave it.
            If oContact.Birthdate <> Date.MinValue Then Me.datBirthday.Value = oContact.Birthdate
            Me.cbNotCall.Checked = oContact.DoNotCallFlag
            Me.txtPersonRole.Text = oContact.PersonRole
            ' A CompanyID of 0 shows no name, even if CompanyName holds text.
            Me.lblCompany.Text = If(oContact.CompanyID = 0, "", oContact.CompanyName)
            Dim IMG As Image = Nothing
            ' Byte2Image fills IMG through its ByRef argument. If IMG is still Nothing afterwards,
            ' the NO_IMAGE resource is shown.
            Byte2Image(IMG, oContact.Image)
            Me.PictureBoxMAIN.Image = If(IMG Is Nothing, My.Resources.Resources.NO_IMAGE, IMG)
            Me.cbCONTACT_IS_GDPR.Checked = oContact.CONTACT_IS_GDPR
            ' The label shows DA or NE in view mode, and SetGUI shows the checkbox instead when
            ' editing.
            Me.lblCONTACT_IS_GDPR.Text = If(oContact.CONTACT_IS_GDPR, "DA", "NE")
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Read-only (bEdit False) or edit layout of the card's buttons and fields.</summary>
    Private Sub SetGUI(ByVal bEdit As Boolean)
        Me.PonistiToolStripMenuItem.Enabled = bEdit
        Me.btnEdit.Visible = Not bEdit
        Me.btnClose.Visible = Not bEdit
        Me.btnSave.Visible = bEdit
        Me.btnCancel.Visible = bEdit
        Me.btnImageADD.Visible = bEdit
        Me.btnImageDelete.Visible = bEdit
        Me.btnImageCapture.Visible = bEdit
        ' Every editable text field is switched in this single loop, so a new text editor follows
        ' the mode only if it is added to this array.
        For Each txt As Infragistics.Win.UltraWinEditors.UltraTextEditor In New Infragistics.Win.UltraWinEditors.UltraTextEditor() {txtDepartment, txtDescription, txtFamilyName, txtFAX, txtMail, txtMail2, txtMob, txtName, txtOIB, txtPersonRole, txtPhone, txtStreet, txtTelPrvate, txtTitle, txtZupanija, txtOpcina, txtKotar}
            SET_GUI_TEXTBOX(txt, bEdit, False, False)
        Next
        SET_GUI_COMBO(Me.cmbState, bEdit, True)
        SET_GUI_COMBO(Me.cmbSEX, bEdit, False)
        SET_GUI_COMBO(Me.cmbTown, bEdit, True)
        SET_GUI_COMBO(Me.cmbZIP, bEdit, True)
        SET_GUI_FORM_CALENDAR_COMBO(Me.datBirthday, bEdit)
        Me.txtMail.Visible = bEdit
        Me.txtMail2.Visible = bEdit
        Me.lblMail.Visible = Not bEdit
        Me.lblMail2.Visible = Not bEdit
        Me.cbNotCall.Enabled = bEdit
        Me.btnListUsers.Visible = bEdit
        ' With a company attached, only the remove-company button is offered; without one, only
        ' the pick-company button. In view mode neither is shown.
        Dim bHasCompany As Boolean = Not m_Contact Is Nothing AndAlso m_Contact.CompanyID <> 0
        Me.btnListComp.Visible = bEdit And Not bHasCompany
        Me.btnDeleteCompany.Visible = bEdit And bHasCompany
        Me.lblCONTACT_IS_GDPR.Visible = Not bEdit
        Me.cbCONTACT_IS_GDPR.Visible = bEdit
        ' Edit mode puts focus on the first name, and view mode puts it on Close.
        Me.ActiveControl = If(bEdit, CType(txtName, Control), btnClose)
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure sets the message and the focus. Either a
    ''' first name or a family name is enough. The OIB is checked only when it is filled in and the
    ''' local setting asks for it.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Dim sError As String = ""
        If Me.txtName.Text.Trim = "" And Me.txtFamilyName.Text.Trim = "" Then
            sError = "Unesite ime ili prezime kontakta!" : Me.txtName.Focus()
        ElseIf Me.txtOIB.Text.Trim <> "" AndAlso G_Postavke_LOCAL.CHECK_CONTACT_OIB_VALIDITY AndAlso Not CheckOIB(Me.txtOIB.Text.Trim) Then
            sError = "Neispravan OIB!" : Me.txtOIB.Focus()
        ElseIf EmailAddressCheck(Me.txtMail.Text.Trim) = False Then
            sError = "Neispravan format e-Maila!" : Me.txtMail.Focus()
        ElseIf EmailAddressCheck(Me.txtMail2.Text.Trim) = False Then
            sError = "Neispravan format e-Maila!" : Me.txtMail2.Focus()
        End If
        If sError = "" Then Return True
        MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

    ''' <summary>
    ''' Copies the trimmed field values into m_Contact without validating them itself.
    ''' </summary>
    Public Sub SetData()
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
        m_Contact.Town = Me.cmbTown.Text.Trim
        m_Contact.ZIP = Me.cmbZIP.Text.Trim
        m_Contact.OIB = Me.txtOIB.Text.Trim
        m_Contact.ZUPANIJA = Me.txtZupanija.Text.Trim
        m_Contact.OPCINA = Me.txtOpcina.Text.Trim
        m_Contact.KOTAR = Me.txtKotar.Text.Trim
        ' A positive CompanyID makes this a company contact. Zero or a negative value is stored as
        ' 0 and marks the contact as private.
        If m_Contact.CompanyID > 0 Then
            m_Contact.IS_PRIVATE = False
        Else
            m_Contact.CompanyID = 0
            m_Contact.IS_PRIVATE = True
        End If
        m_Contact.DoNotCallFlag = Me.cbNotCall.Checked
        ' With nothing chosen, -1 is stored.
        m_Contact.SEX = Me.cmbSEX.SelectedIndex
        m_Contact.Birthdate = CDate(Check_DBNULL(Me.datBirthday.Value))
        m_Contact.CONTACT_IS_GDPR = Me.cbCONTACT_IS_GDPR.Checked
    End Sub

    ''' <summary>
    ''' Action 115 of frm_BASE_DB_Get builds a new BASE_Contact from the Contact_ID Guid on its
    ''' worker. On success the contact is reloaded in mode 2; otherwise the worker's error text is
    ''' shown. The dialog is disposed on both paths.
    ''' </summary>
    Public Sub RefreshData()
        Dim oForm As New frm_BASE_DB_Get
        oForm.SetAction(115, m_Contact.Contact_ID)
        oForm.ShowDialog()
        If oForm.isOK = True Then
            LoadData(oForm.ResObj, 2)
        Else
            MessageBox.Show(oForm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        oForm.Dispose()
    End Sub

End Class

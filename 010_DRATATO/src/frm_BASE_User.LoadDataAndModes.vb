' Shows one BASE_User in this form and switches the form between read-only, edit and insert
' layouts. LoadData first calls SetMode(2), which rebuilds the rights grid source, loads the
' lookup controls and applies the read-only layout. LoadData then clears the controls and copies
' every user field into them. SetMode(1) later only swaps the layout, so the values LoadData wrote
' stay in place for editing. The town and ZIP handlers share G_ZIP_view: they set its RowFilter
' and, when exactly one row matches, fill the other field and the country.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Newtonsoft.Json

Partial Public Class frm_BASE_User
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the form from myUser. SetMode(2) must run before the controls are filled because its
    ''' layout and rights setup would otherwise come after the values. ClearAllTextBoxes then
    ''' removes values left from an earlier user. m_User keeps the object for the rest of the form.
    ''' </summary>
    Public Sub LoadData(myUser As BASE_User)
        Try
            ' m_User and myUser are the same object from here on, so the later reads through
            ' m_User get the same values as reads through myUser.
            m_User = myUser
            SetMode(2)
            ClearAllTextBoxes()

            ' The title joins the name parts with a space. For example, first name Ana and last
            ' name Horvat give "Korisnik: Ana Horvat".
            lblTitle.Text = "Korisnik: " & myUser.FIRST_NAME & " " & myUser.LAST_NAME
            Me.Text = "ID: " & myUser.ID.ToString

            txtPassword.Text = myUser.password
            txtUserName.Text = myUser.username

            txtOIB.Text = myUser.OIB
            txtOznaka.Text = myUser.OZNAKA
            txtSifra.Text = myUser.USR_SIFRA
            txtTitula.Text = myUser.USR_TITULA
            txtTitula_SUFIX.Text = myUser.USR_TITULA_SUFIX
            txtSpecijalizacija.Text = myUser.USR_SPECIJALIZACIJA
            txtLicenca.Text = myUser.USR_LICENCA

            txtDescription.Text = myUser.Description
            txtFAX.Text = myUser.FAX
            txtMail.Text = myUser.Email
            txtMail2.Text = myUser.EmailAlternative

            ' The labels hold the same addresses as the text boxes, because read-only mode hides
            ' the text boxes and shows these labels.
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

            lblOcupation.Text = myUser.OCUPATION
            lblOrganizationUnit.Text = myUser.OrganisationUnit

            ' Each flag is written twice: as a DA/NE label for read-only mode and as a checkbox
            ' state for edit mode. Switching modes then only changes which control is visible and
            ' needs no reload.
            If myUser.USR_IS_ACTIVE Then
                lblActivity.Text = "DA"
            Else
                lblActivity.Text = "NE"
            End If
            cbActivity.Checked = myUser.USR_IS_ACTIVE
            If myUser.USR_IS_EMPLOYEE Then
                lblUSR_IS_EMPLOYEE.Text = "DA"
            Else
                lblUSR_IS_EMPLOYEE.Text = "NE"
            End If
            cbUSR_IS_EMPLOYEE.Checked = myUser.USR_IS_EMPLOYEE

            If myUser.USR_SHOW_IN_REZERVACIJE_MODUL Then
                lblUSR_SHOW_IN_REZERVACIJE_MODUL.Text = "DA"
            Else
                lblUSR_SHOW_IN_REZERVACIJE_MODUL.Text = "NE"
            End If
            cbUSR_SHOW_IN_REZERVACIJE_MODUL.Checked = myUser.USR_SHOW_IN_REZERVACIJE_MODUL

            txtUSR_TRAN_LAN_PREV.Text = m_User.USR_TRAN_LAN_PREV
            txtUSR_TRAN_LAN_TUMAC.Text = m_User.USR_TRAN_LAN_TUMAC
            txtUSR_TRAN_PRICE_OBRACUN.Text = m_User.USR_TRAN_PRICE_OBRACUN
            txtUSR_TRAN_SOFTVARE.Text = m_User.USR_TRAN_SOFTVARE
            txtUSR_TRAN_SPEC.Text = m_User.USR_TRAN_SPEC
            txtUSR_TRAN_SUD.Text = m_User.USR_TRAN_SUD
            txtUSR_TRAN_USM.Text = m_User.USR_TRAN_USM

            ' CStr turns each numeric field into text for the numeric editors. The editors get
            ' their value through Text, not through a typed property.
            neUSR_TRAN_PRICE_BASE.Text = CStr(m_User.USR_TRAN_PRICE_BASE)
            neUSR_TRAN_PRICE_LEK.Text = CStr(m_User.USR_TRAN_PRICE_LEK)
            neUSR_TRAN_PRICE_LEK_OV.Text = CStr(m_User.USR_TRAN_PRICE_LEK_OV)
            neUSR_TRAN_PRICE_OV.Text = CStr(m_User.USR_TRAN_PRICE_OV)
            neUSR_TRAN_PRICE_USM.Text = CStr(m_User.USR_TRAN_PRICE_USM)

            neUSR_TRAN_PRICE_BASE.Text = CStr(m_User.USR_TRAN_PRICE_BASE)
            neUSR_TRAN_POUZDANOST.Text = CStr(m_User.USR_TRAN_POUZDANOST)
            neUSR_TRAN_FORMATIRANJE.Text = CStr(m_User.USR_TRAN_FORMATIRANJE)
            neUSR_TRAN_TOCNOST.Text = CStr(m_User.USR_TRAN_TOCNOST)
            neUSR_TRAN_KVALITETA.Text = CStr(m_User.USR_TRAN_KVALITETA)

            cbUSR_TRAN_IZJAVA.Checked = m_User.USR_TRAN_IZJAVA
            If myUser.USR_TRAN_IZJAVA Then
                lblUSR_TRAN_IZJAVA.Text = "DA"
            Else
                lblUSR_TRAN_IZJAVA.Text = "NE"
            End If

            ' CheckFiles runs only after every field is filled, so it sees the complete state of
            ' this user.
            CheckFiles()

        Catch ex As Exception
            ' Any exception stops filling at the failing field and is reported in a message box
            ' with a localized caption. Controls that were already filled keep their values.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' When the town combo loses focus, this handler tries to fill the ZIP code and the country
    ''' from the ZIP lookup view. It returns early when the view has not been loaded.
    ''' </summary>
    Private Sub cmbTown_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTown.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        ' Single quotes are doubled so that a quote in the name cannot end the filter literal. For
        ' example, D'Ora becomes CityTown='D''Ora'. Convert.ToString turns a Nothing value into an
        ' empty string.
        G_ZIP_view.RowFilter = "CityTown='" + Convert.ToString(cmbTown.Value).Replace("'", "''") + "'"
        ' The ZIP and country are filled only when the filter matches exactly one row, the ZIP is
        ' still empty and a town was entered. A ZIP the user typed is never overwritten, and a
        ' town shared by several ZIP codes fills nothing.
        If G_ZIP_view.Count = 1 And cmbZIP.Value = "" And Not cmbTown.Value = "" Then
            cmbZIP.Value = G_ZIP_view.Item(0)("ZipCode").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    Private Sub cmbZIP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZIP.Leave
        ' This handler mirrors the town handler. It filters on ZipCode with the same quote
        ' doubling.
        G_ZIP_view.RowFilter = "ZipCode='" + Convert.ToString(cmbZIP.Value).Replace("'", "''") + "'"
        ' Town and country are filled only for a unique match and only when the town is still
        ' empty.
        If G_ZIP_view.Count = 1 And cmbTown.Value = "" Then
            cmbTown.Value = G_ZIP_view.Item(0)("CityTown").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    ''' <summary>
    ''' Narrows G_ZIP_view to the text of whichever combo raised the event. It only changes the
    ''' filter and writes no other control. Empty text leaves the previous filter unchanged. A
    ''' sender other than the two combos does nothing.
    ''' </summary>
    Private Sub cmbZIP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If G_ZIP_view Is Nothing Then Exit Sub
            If sender.Equals(cmbTown) Then
                If cmbTown.Text.Length > 0 Then
                    G_ZIP_view.RowFilter = "CityTown='" + cmbTown.Text.Replace("'", "''") + "'"
                Else
                    Exit Sub
                End If
            ElseIf sender.Equals(cmbZIP) Then
                If cmbZIP.Text.Length > 0 Then
                    G_ZIP_view.RowFilter = "ZipCode='" + cmbZIP.Text.Replace("'", "''") + "'"
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Filter errors are shown as information, not as errors.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only layout: shows the second split panel and the Edit and Close buttons, locks every
    ''' input and puts labels in place of the checkboxes and email boxes.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        SplitContainer1.Panel2Collapsed = False

        Me.ActiveControl = btnClose
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        btnListOcupation.Visible = False
        btnListOrganizationUnits.Visible = False

        ' With the list buttons hidden, the labels take the full text box width. Edit mode narrows
        ' them by the button width plus 5. For example, a width of 200 and a button of 25 give
        ' 170.
        Me.lblOcupation.Width = txtSurname.Width
        Me.lblOrganizationUnit.Width = txtSurname.Width


        ' In SET_GUI_TEXTBOX, the first flag is False here and True in SetGUI_EditMode. The other
        ' two arguments are the same in both modes.
        SET_GUI_TEXTBOX(txtOIB, False, False, False)

        SET_GUI_TEXTBOX(txtSifra, False, False, False)
        SET_GUI_TEXTBOX(txtTitula, False, False, False)
        SET_GUI_TEXTBOX(txtTitula_SUFIX, False, False, False)
        SET_GUI_TEXTBOX(txtSpecijalizacija, False, False, False)

        SET_GUI_TEXTBOX(txtLicenca, False, False, False)
        SET_GUI_TEXTBOX(txtOznaka, False, False, False)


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

        SET_GUI_TEXTBOX(txtUSR_TRAN_LAN_PREV, False, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_LAN_TUMAC, False, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_SUD, False, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_PRICE_OBRACUN, False, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_SPEC, False, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_USM, False, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_SOFTVARE, False, False, False)

        ' The five price editors pass True as the second flag, and the four rating editors below
        ' pass False. All of them pass 2 as the last argument, in both modes.
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_OV, False, True, 2)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_BASE, False, True, 2)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_USM, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_LEK, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_LEK_OV, False, True, 2)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_POUZDANOST, False, False, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_TOCNOST, False, False, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_KVALITETA, False, False, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_FORMATIRANJE, False, False, 2)

        Me.lblUSR_TRAN_IZJAVA.Visible = True
        Me.cbUSR_TRAN_IZJAVA.Visible = False

        SET_GUI_COMBO(cmbState, False, False)
        SET_GUI_COMBO(cmbZIP, False, False)
        ' Only the town combo passes True as the second flag, and it does so in both modes.
        SET_GUI_COMBO(cmbTown, False, True)

        Me.txtMail.Visible = False
        Me.txtMail2.Visible = False
        Me.lblMail.Visible = True
        Me.lblMail2.Visible = True

        Me.lblActivity.Visible = True
        Me.cbActivity.Visible = False
        Me.lblUSR_IS_EMPLOYEE.Visible = True
        Me.cbUSR_IS_EMPLOYEE.Visible = False

        Me.lblUSR_SHOW_IN_REZERVACIJE_MODUL.Visible = True
        Me.cbUSR_SHOW_IN_REZERVACIJE_MODUL.Visible = False


        ' Both rights columns are locked. Edit mode never unlocks NAME, and it unlocks VALUE only
        ' for an admin.
        grdRights.DisplayLayout.Bands(0).Columns("NAME").CellActivation = Activation.NoEdit
        grdRights.DisplayLayout.Bands(0).Columns("VALUE").CellActivation = Activation.NoEdit

    End Sub
    ''' <summary>
    ''' Edit layout, the reverse of SetGUI_ReadOnlyMode. It collapses the second panel, shows Save
    ''' and Cancel, unlocks the inputs and shows the checkboxes and email text boxes instead of
    ''' their labels. Focus starts on the first name.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        SplitContainer1.Panel2Collapsed = True

        Me.ActiveControl = txtName
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        btnListOcupation.Visible = True
        btnListOrganizationUnits.Visible = True

        Me.lblOcupation.Width = txtSurname.Width - btnListOcupation.Width - 5
        Me.lblOrganizationUnit.Width = txtSurname.Width - btnListOcupation.Width - 5


        SET_GUI_TEXTBOX(txtOIB, True, False, False)

        SET_GUI_TEXTBOX(txtSifra, True, False, False)
        SET_GUI_TEXTBOX(txtTitula, True, False, False)
        SET_GUI_TEXTBOX(txtTitula_SUFIX, True, False, False)
        SET_GUI_TEXTBOX(txtSpecijalizacija, True, False, False)

        SET_GUI_TEXTBOX(txtLicenca, True, False, False)
        SET_GUI_TEXTBOX(txtOznaka, True, False, False)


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

        SET_GUI_TEXTBOX(txtUSR_TRAN_LAN_PREV, True, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_LAN_TUMAC, True, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_SUD, True, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_PRICE_OBRACUN, True, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_SPEC, True, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_USM, True, False, False)
        SET_GUI_TEXTBOX(txtUSR_TRAN_SOFTVARE, True, False, False)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_OV, True, True, 2)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_BASE, True, True, 2)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_USM, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_LEK, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_PRICE_LEK_OV, True, True, 2)

        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_POUZDANOST, True, False, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_TOCNOST, True, False, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_KVALITETA, True, False, 2)
        SET_GUI_NUMERIC_EDITOR(neUSR_TRAN_FORMATIRANJE, True, False, 2)

        Me.lblUSR_TRAN_IZJAVA.Visible = False
        Me.cbUSR_TRAN_IZJAVA.Visible = True

        SET_GUI_COMBO(cmbState, True, False)
        SET_GUI_COMBO(cmbZIP, True, False)
        SET_GUI_COMBO(cmbTown, True, True)

        Me.txtMail.Visible = True
        Me.txtMail2.Visible = True
        Me.lblMail.Visible = False
        Me.lblMail2.Visible = False

        Me.lblActivity.Visible = False
        Me.cbActivity.Visible = True
        Me.lblUSR_IS_EMPLOYEE.Visible = False
        Me.cbUSR_IS_EMPLOYEE.Visible = True

        Me.lblUSR_SHOW_IN_REZERVACIJE_MODUL.Visible = False
        Me.cbUSR_SHOW_IN_REZERVACIJE_MODUL.Visible = True

        ' Rights values can be edited only when the logged-in user is an admin. Otherwise VALUE
        ' keeps whatever activation it had before.
        If G_Korisnik_Logged.IsAdmin Then
            grdRights.DisplayLayout.Bands(0).Columns("VALUE").CellActivation = Activation.AllowEdit
        End If

    End Sub
    ''' <summary>
    ''' Resets current form state according to the mode.
    ''' </summary>
    Public Sub SetMode(mode As Integer)
        ' m_mode is stored before the Try block, so it records the requested mode even if the
        ' layout change fails. A value other than 1, 2 or 3 only updates m_mode.
        m_mode = mode

        Try
            ' Insert starts from a fresh BASE_User and cleared fields, rebuilds the rights source
            ' and applies the edit layout before loading the lookup controls.
            If mode = 3 Then 'insert 
                lblTitle.Text = "Unos korisnika"
                m_User = New BASE_User
                cbSelectAll.Visible = True
                ClearAllTextBoxes()
                CreateRights_DataSource()
                SetGUI_EditMode()
                LoadControls()
            ElseIf mode = 2 Then 'readonly mode
                cbSelectAll.Visible = False
                CreateRights_DataSource()
                LoadControls()
                SetGUI_ReadOnlyMode()
            ElseIf mode = 1 Then 'edit mode
                cbSelectAll.Visible = True
                SetGUI_EditMode()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Load all combos
    ''' </summary>
    Public Sub LoadControls()
        Try


            ' The only lookup step is the city, ZIP and country autocomplete setup. Any failure is
            ' reported here and is not passed to SetMode.
            SetAutoCompleteCityZipCountry()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

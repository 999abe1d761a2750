' Manages a membership card form: it shows one card read-only, switches it into add or edit
' layout, copies edits back onto the card, validates them and reloads the card from the database.
' The card object m_ClanskaIskaznica, the mode m_mode and the m_FORM_LOADED flag are shared by all
' methods. LoadClanskaIskaznica and SetMode choose the layout, and SetGUI_ReadOnlyMode and
' SetGUI_EditMode toggle the same controls in opposite directions. The company and contact
' pick-lists write their choice straight onto the card, while SetData copies only the free-edit
' controls. Database reads go through the modal frm_BASE_DB_Get dialog.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports DRATATO.mod_DB

Partial Public Class frm_MEM_ClanskaIskaznicaZaduzenja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the global panel and form colours, styles the contact and company labels as links
    ''' and the status labels as values, and sets the shortcut tooltips. The option-one panel and
    ''' the medical validity date panel are shown only when their settings enable them.
    ''' m_FORM_LOADED is set last, so SetGUI_EditMode enables the sign-out date only after loading
    ''' has finished.
    ''' </summary>
    Private Sub uctrlArticle_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pan2.BackColor = Var_Color_PanelBackground
        pan1.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblCompany, False)

        SET_GUI_LABEL_VALUE(lblActive, False)
        SET_GUI_LABEL_VALUE(lblOptionOne, False)
        SET_GUI_LABEL_VALUE(lblClanarinaTip, False)

        tt_INFO.SetToolTip(btnEdit, "Izmjena iskaznice (F6)")
        tt_INFO.SetToolTip(btnSave, "Spremanje iskaznice (F9 / F5)")
        tt_INFO.SetToolTip(btnClose, "Zatvaranje iskaznice (Esc)")
        tt_INFO.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        ' The option-one caption comes from the membership settings, so the panel appears only
        ' together with its configured text.
        If G_POSTAVKE_MEMBERSHIP.OPTION_1_ACTIVE Then
            panOptionOne.Visible = True
            statOptionOne.Text = G_POSTAVKE_MEMBERSHIP.OPTION_1_TEXT
        Else
            panOptionOne.Visible = False
        End If
        panDateValidityLjecnicki.Visible = G_Postavke_LOCAL.MEM_SHOW_DATUM_VALIDITY_LJECNICKI

        m_FORM_LOADED = True

    End Sub


    ''' <summary>
    ''' Fills captions and button texts from the language variables; any exception is shown in an
    ''' error box instead of being propagated.
    ''' </summary>
    Sub LoadStaticStrings()
        Try

            Me.Text = var_MEM_MemberCard

            statCardNumber.Text = var_MEM_MemberCardNumber
            statOrganisation.Text = var_MEM_UmbrellaOrganisation
            statClan.Text = var_MEM_Member
            statVrsta.Text = var_MEM_MembershipType
            statDateValidity.Text = var_MEM_DateValidity
            statDateValidityLjecnicki.Text = var_MEM_DateValidityMedical
            statNapomena.Text = var_MEM_Note

            statActivity.Text = var_MEM_Activity
            statIznos.Text = var_MEM_Iznos
            statDateUpisa.Text = var_MEM_DateSigned
            statDatePrestankaClanstva.Text = var_MEM_DateSignedOut

            '-------------------------------------------------------------
            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE

            btnDokumentiIspis.Text = var_button_DOKUMENT_PREVIEW_CHOSE
            btnHistory.Text = var_button_HISTORY

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Clears the controls, switches to the read-only layout, then stores the given card as
    ''' m_ClanskaIskaznica and copies each field into the editors and the read-mode labels.
    ''' </summary>
    Sub LoadClanskaIskaznica(ByVal myClanskaIskaznica As MEM_MembershipCard)
        Try
            ClearAllTextBoxes()

            SetMode(mod_Global.enumTreBoxMode.Read)
            m_ClanskaIskaznica = myClanskaIskaznica

            neIznos.Value = m_ClanskaIskaznica.IZNOS

            ' The title then shows the card ID, replacing the caption set by LoadStaticStrings.
            Me.Text = "ID: " & myClanskaIskaznica.ID.ToString

            txtBrojClanskeIskaznice.Text = m_ClanskaIskaznica.IDENTIFICATION
            txtDescription.Text = m_ClanskaIskaznica.DESCRIPTION

            lblClanarinaTip.Text = m_ClanskaIskaznica.TYPE
            lblCompany.Text = m_ClanskaIskaznica.CompanyName
            lblContact.Text = m_ClanskaIskaznica.ContactName

            datDatumValjanosti.Value = m_ClanskaIskaznica.DATE_VALIDITY
            datDatumUpisa.Value = m_ClanskaIskaznica.DATE_STARTED
            datDatumValjanostiLjecnicki.Value = m_ClanskaIskaznica.DATE_VALIDITY_LJECNICKI
            datPrestankaClanstva.Value = m_ClanskaIskaznica.DATE_SIGNEOUT

            ' Each boolean is shown twice, as a checkbox for edit mode and as a label text for
            ' read mode; the two layout methods swap which of them is visible.
            cbOptionOne.Checked = m_ClanskaIskaznica.HAVE_OPTION_1
            If m_ClanskaIskaznica.HAVE_OPTION_1 Then
                lblOptionOne.Text = "DA"
            Else
                lblOptionOne.Text = "NE"
            End If

            cbActive.Checked = m_ClanskaIskaznica.IS_ACTIVE
            If m_ClanskaIskaznica.IS_ACTIVE Then
                lblActive.Text = "AKTIVNA"
            Else
                lblActive.Text = "NEAKTIVNA"
            End If

            ' DateTime.MinValue counts as no validity date and hides the status label. Otherwise
            ' the date is compared with the current time: a validity of tomorrow gives the green
            ' status, while an earlier hour today or any past date gives the red one.
            If m_ClanskaIskaznica.DATE_VALIDITY.Equals(DateTime.MinValue) Then
                lblVALIDITY_STATUS.Visible = False
            Else
                lblVALIDITY_STATUS.Visible = True
                If m_ClanskaIskaznica.DATE_VALIDITY > Now Then
                    lblVALIDITY_STATUS.ForeColor = Color.Green
                    lblVALIDITY_STATUS.Text = "VALJANA"
                Else
                    lblVALIDITY_STATUS.ForeColor = Color.Red
                    lblVALIDITY_STATUS.Text = "NEVALJALA"
                End If
            End If

            ' The member photo is built from the card's byte data, and the NO_IMAGE resource is
            ' used when no image results. Either way the previous card's photo is replaced.
            Dim myimg As Image = Nothing
            Byte2Image(myimg, m_ClanskaIskaznica.IMAGE_CLAN)
            If myimg Is Nothing Then
                PictureBoxMAIN.Image = My.Resources.NO_IMAGE
            Else
                PictureBoxMAIN.Image = myimg
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the editable controls back onto m_ClanskaIskaznica and stamps the current time and
    ''' the logged-in user as the modifier. Company and contact are not read here because their
    ''' pick-list handlers already write them to the card.
    ''' </summary>
    Public Sub SetData()
        Try

            m_ClanskaIskaznica.DESCRIPTION = txtDescription.Text
            m_ClanskaIskaznica.DATE_MODIFIED = Now()
            m_ClanskaIskaznica.USER_MODIFIED_ID = G_Korisnik_Logged.ID

            m_ClanskaIskaznica.IS_ACTIVE = cbActive.Checked
            m_ClanskaIskaznica.IDENTIFICATION = txtBrojClanskeIskaznice.Text

            m_ClanskaIskaznica.IZNOS = neIznos.Value

            m_ClanskaIskaznica.HAVE_OPTION_1 = cbOptionOne.Checked

            m_ClanskaIskaznica.DATE_STARTED = datDatumUpisa.Value
            ' The three optional dates go through Check_DBNULL because their editors are set to
            ' Nothing when empty. The start date is assigned directly; add mode presets it to Now.
            m_ClanskaIskaznica.DATE_VALIDITY = Check_DBNULL(datDatumValjanosti.Value)
            m_ClanskaIskaznica.DATE_VALIDITY_LJECNICKI = Check_DBNULL(datDatumValjanostiLjecnicki.Value)
            m_ClanskaIskaznica.DATE_SIGNEOUT = Check_DBNULL(datPrestankaClanstva.Value)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Empties the texts, the optional dates and the labels. The start date, the amount, the
    ''' checkboxes and the photo are not reset here, so they keep earlier values until a caller sets
    ''' them.
    ''' </summary>
    Sub ClearAllTextBoxes()
        txtBrojClanskeIskaznice.Text = ""
        txtDescription.Text = ""
        datDatumValjanosti.Value = Nothing
        datDatumValjanostiLjecnicki.Value = Nothing
        datPrestankaClanstva.Value = Nothing

        lblCompany.Text = ""
        lblContact.Text = ""
        lblActive.Text = ""
        lblClanarinaTip.Text = ""
    End Sub


    ''' <summary>
    ''' Builds the read-only layout. Focus goes to Close, and Pan4 is shown with pan1 shrunk to the
    ''' main panel width minus Pan4's width minus 5 pixels. The pick-list and camera buttons are
    ''' hidden, Edit and Close replace Save and Cancel, and all date, text and numeric editors are
    ''' disabled.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        Me.ActiveControl = btnClose

        PonistiToolStripMenuItem.Enabled = False
        pan1.Size = New Size(panMain.Width - Pan4.Width - 5, panMain.Height)
        Pan4.Visible = True

        btnListClanarinaTip.Visible = False
        btnListComp.Visible = False
        btnListContacts.Visible = False

        btnImageCapture_HICVISION.Visible = False


        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanosti, False)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumUpisa, False)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanostiLjecnicki, False)
        SET_GUI_FORM_CALENDAR_COMBO(datPrestankaClanstva, False)

        SET_GUI_TEXTBOX(txtBrojClanskeIskaznice, False, False, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        ' The amount editor keeps two decimals in both modes; only the first flag differs between
        ' read and edit.
        SET_GUI_NUMERIC_EDITOR(neIznos, False, True, 2)

        ' The checkboxes are hidden and their text labels shown, so the state is visible but
        ' cannot be toggled.
        cbActive.Visible = False
        lblActive.Visible = True

        cbOptionOne.Visible = False
        lblOptionOne.Visible = True
    End Sub


    ''' <summary>
    ''' Builds the edit layout, the mirror of SetGUI_ReadOnlyMode. pan1 takes the full main panel
    ''' size and Pan4 is hidden. The pick-list buttons appear, with the company button only when
    ''' several umbrella companies are allowed, and Save and Cancel replace Edit and Close.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        PonistiToolStripMenuItem.Enabled = True
        pan1.Size = panMain.Size

        Pan4.Visible = False

        btnListClanarinaTip.Visible = True

        btnListComp.Visible = G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES

        btnListContacts.Visible = True

        ' The camera button is only ever shown here; it is hidden again by SetGUI_ReadOnlyMode.
        If G_Postavke_DB.ISAPI_IS_ACTIVE = True Then
            btnImageCapture_HICVISION.Visible = True
        End If

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(datDatumUpisa, True)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanosti, True)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanostiLjecnicki, True)

        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_NUMERIC_EDITOR(neIznos, True, True, 2)

        ' Sets the initial focus: the card number box when changing it is allowed, otherwise the
        ' company button when several companies exist, otherwise the contact button.
        If G_POSTAVKE_MEMBERSHIP.ALLOW_MEM_IDENTIFICATION_CHANGE Then
            SET_GUI_TEXTBOX(txtBrojClanskeIskaznice, True, False, False)
            Me.ActiveControl = txtBrojClanskeIskaznice
        Else
            SET_GUI_TEXTBOX(txtBrojClanskeIskaznice, False, False, False)
            If G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES = True Then
                Me.ActiveControl = btnListComp
            Else
                Me.ActiveControl = btnListContacts

            End If
        End If

        cbActive.Visible = True
        lblActive.Visible = False

        cbOptionOne.Visible = True
        lblOptionOne.Visible = False

        ' The sign-out date becomes editable only for an inactive card, once loading has finished
        ' and outside read mode. SetMode stores m_mode before calling this, so the check sees the
        ' new mode. For example, pressing Edit on an inactive card enables the field, while an
        ' active card keeps it disabled.
        If cbActive.Checked = False And Me.m_FORM_LOADED = True And m_mode <> enumTreBoxMode.Read Then
            SET_GUI_FORM_CALENDAR_COMBO(datPrestankaClanstva, True)
        Else
            SET_GUI_FORM_CALENDAR_COMBO(datPrestankaClanstva, False)
        End If

    End Sub


    ''' <summary>
    ''' Checks the card's company, contact and type, and depending on the settings also the date
    ''' editors. The function name is the result: it starts True and the failing rule sets it False.
    ''' An exception also returns False after showing an error box.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ValidateFields = True

            Dim vMSG As String = ""

            ' Only the first failing rule in this ElseIf chain is reported and focused. The order
            ' is organisation, member, membership type, then the validity and sign-out date rules.
            If m_ClanskaIskaznica.COMPANY_ID = 0 Then
                vMSG = "Odaberite organizaciju!"
                btnListComp.Focus()
                ValidateFields = False
            ElseIf m_ClanskaIskaznica.CONTACT_ID.Equals(Nothing) Then
                vMSG = "Odaberite člana!"
                btnListContacts.Focus()
                ValidateFields = False
            ElseIf m_ClanskaIskaznica.TYPE_ID = 0 Then
                vMSG = "Odaberite vrstu članarine!"
                btnListClanarinaTip.Focus()
                ValidateFields = False
            ElseIf m_ClanskaIskaznica.COMPANY_ID = 0 And m_ClanskaIskaznica.CONTACT_ID.Equals(Nothing) Then
                vMSG = "Odaberite člana!"
                btnListContacts.Focus()
                ValidateFields = False
            ElseIf G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY Then
                If datDatumValjanosti.Value Is Nothing OrElse datDatumValjanosti.Value.Equals(DBNull.Value) Then
                    vMSG = "Unesite datum valjanosti iskaznice!"
                    datDatumValjanosti.Focus()
                    ValidateFields = False
                ElseIf (datPrestankaClanstva.Value Is Nothing OrElse datPrestankaClanstva.Value.Equals(DBNull.Value)) And cbActive.Checked = False Then
                    vMSG = "Unesite datum prestanka članstva!"
                    datPrestankaClanstva.Focus()
                    ValidateFields = False
                End If
            Else
                If (datPrestankaClanstva.Value Is Nothing OrElse datPrestankaClanstva.Value.Equals(DBNull.Value)) And cbActive.Checked = False Then
                    vMSG = "Unesite datum prestanka članstva!"
                    datPrestankaClanstva.Focus()
                    ValidateFields = False
                End If
            End If

            ' The info box appears only when a rule failed with a message; the failing control
            ' already has focus at that point.
            If ValidateFields = False And vMSG <> "" Then MessageBox.Show(vMSG, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidateFields = False
        End Try
    End Function


    ''' <summary>
    ''' Stores the mode, then makes sure the global membership titles and types are loaded. A load
    ''' error is reported but does not stop the mode change. It then applies the layout for Add,
    ''' Read or Edit; any other value only updates m_mode.
    ''' </summary>
    Sub SetMode(ByVal mode As Integer)
        Try

            m_mode = mode

            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim myDBget As New frm_BASE_DB_Get
                myDBget.SetAction(Enum_DB_Get_Action.MEM_GET_TitleTypes, Nothing)
                myDBget.ShowDialog()
                If myDBget.isOK = False Then MessageBox.Show(myDBget.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                myDBget.Dispose()
            End If

            ' Add mode starts a new card. It presets the company from the single configured
            ' company, or, when several are allowed, from the local default organisation if its ID
            ' is above zero. It also presets the membership type and its amount from the local
            ' default type when one is set.
            If m_mode = enumTreBoxMode.Add Then
                ClearAllTextBoxes()
                m_ClanskaIskaznica = New MEM_MembershipCard()

                Me.Text = var_MEM_ClanskaIskaznica_Insert
                ' SetGUI_EditMode runs with m_mode already set to Add, so the sign-out date is
                ' explicitly disabled again below and a new card starts without it.
                SetGUI_EditMode()

                If G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES = False Then
                    m_ClanskaIskaznica.COMPANY_ID = G_Postavke_DB.COMPANY.Company_ID
                    lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
                Else
                    If G_Postavke_LOCAL.MEM_ORGANIZATION_ID > 0 Then
                        m_ClanskaIskaznica.COMPANY_ID = G_Postavke_LOCAL.MEM_ORGANIZATION_ID
                        lblCompany.Text = G_Postavke_LOCAL.MEM_ORGANIZATION
                    End If
                End If

                If G_Postavke_LOCAL.MEM_CLANARINA_TIP_ID > 0 Then
                    Dim myTip As New MEM_ClanarinaTip(G_Postavke_LOCAL.MEM_CLANARINA_TIP_ID)
                    m_ClanskaIskaznica.TYPE = myTip.NAZIV
                    m_ClanskaIskaznica.TYPE_ID = myTip.ID
                    lblClanarinaTip.Text = myTip.NAZIV
                    neIznos.Value = myTip.IZNOS
                End If

                datDatumValjanosti.Value = Nothing
                ' The start date defaults to the current time; the other dates stay empty.
                datDatumUpisa.Value = Now()
                datDatumValjanostiLjecnicki.Value = Nothing
                datPrestankaClanstva.Value = Nothing

                SET_GUI_FORM_CALENDAR_COMBO(datPrestankaClanstva, False)

            ElseIf m_mode = enumTreBoxMode.Read Then
                SetGUI_ReadOnlyMode()
            ElseIf m_mode = enumTreBoxMode.Edit Then
                SetGUI_EditMode()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Reloads the current card by its ID through the modal loader and passes the result to
    ''' LoadClanskaIskaznica, which also returns the form to read mode. On failure the loader's
    ''' error text is shown and the displayed data stays unchanged.
    ''' </summary>
    Sub RefreshData()
        Try

            Dim myDBget As New frm_BASE_DB_Get
            myDBget.SetAction(Enum_DB_Get_Action.MEM_GET_CLAN_ISKAZNICA, m_ClanskaIskaznica.ID)
            myDBget.ShowDialog()
            If myDBget.isOK Then
                LoadClanskaIskaznica(CType(myDBget.ResObj, MEM_MembershipCard))
            Else
                MessageBox.Show(myDBget.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myDBget.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' F6 enters edit only from read mode, and F9 or F5 saves only outside read mode. Esc closes
    ''' the form in any mode, and all other keys are passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F6 Then
            If m_mode = enumTreBoxMode.Read Then btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode <> enumTreBoxMode.Read Then btnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Opens the company list for the memberships authorisation. On OK the chosen name and ID go to
    ''' both the card and the label; on cancel the card is left unchanged.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListComp.Click
        Try

            Dim myCompanyList As New frm_BASE_CompanyList(USER_AUTH_TYPE.MEMBERSHIPS, True, False)
            If myCompanyList.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_ClanskaIskaznica.CompanyName = myCompanyList.CHOSED_COMPANY_NAME
                lblCompany.Text = myCompanyList.CHOSED_COMPANY_NAME
                m_ClanskaIskaznica.COMPANY_ID = myCompanyList.CHOSED_COMPANY_ID
            End If
            myCompanyList.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the member; after a pick, SetContactImage replaces the photo with the
    ''' chosen contact's image.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListContacts.Click
        Try

            Dim myContactList As New frm_BASE_ContactList(True, False)
            If myContactList.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_ClanskaIskaznica.ContactName = myContactList.CHOSED_CONTACT_NAME
                lblContact.Text = myContactList.CHOSED_CONTACT_NAME
                m_ClanskaIskaznica.CONTACT_ID = myContactList.CHOSED_CONTACT_ID
                SetContactImage()
            End If
            myContactList.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the contact by CONTACT_ID and shows its photo, or NO_IMAGE when it has none.
    ''' Exceptions are swallowed, so a failed photo load keeps the previous picture and does not
    ''' interrupt the pick.
    ''' </summary>
    Sub SetContactImage()
        Try

            If Not m_ClanskaIskaznica.CONTACT_ID.Equals(Nothing) Then
                Dim myContact As New BASE_Contact(m_ClanskaIskaznica.CONTACT_ID)
                Dim myimg As Image = Nothing
                Byte2Image(myimg, myContact.Image)
                If myimg Is Nothing Then
                    PictureBoxMAIN.Image = My.Resources.NO_IMAGE
                Else
                    PictureBoxMAIN.Image = myimg
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the company details only when a company ID above zero is set on the card; exceptions
    ''' are ignored.
    ''' </summary>
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try

            If m_ClanskaIskaznica.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_ClanskaIskaznica.COMPANY_ID)
            End If

        Catch ex As Exception

        End Try
    End Sub


End Class

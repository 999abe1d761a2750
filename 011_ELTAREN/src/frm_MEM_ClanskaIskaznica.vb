' Shows one membership card in a modal form that switches between read-only (mode 2), editing
' (mode 1) and creating (mode 3) through SetMode, which redraws the controls through
' SetGUI_ReadOnlyMode or SetGUI_EditMode. All handlers share the card object m_ClanskaIskaznica:
' the pickers write company, contact and type straight into it, SetData copies the typed fields,
' and btnSave_Click sends it through a frm_BASE_DB_Get dialog with an action code. Each successful
' save ends in RefreshData, which reloads the card by ID and, through LoadClanskaIskaznica, puts
' the form back into read-only mode. After saves, bill changes or contact edits, btnSync_Click can
' push the card either to the configured terminals or to an external database and card app.
Imports System.ComponentModel
Imports DRATATO

Public Class frm_MEM_ClanskaIskaznica
    ''' <summary>
    ''' Set to True after a successful save or a bill change, so the code that opened this form can
    ''' tell that the card changed.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' The card being shown or edited. Pickers and SetData write into it directly, so unsaved edits
    ''' live here until RefreshData replaces it with the stored copy.
    ''' </summary>
    Public m_ClanskaIskaznica As MEM_MembershipCard
    Dim m_errMess As String
    Private err_messageTitle As String
    ''' <summary>
    ''' 1 = editing an existing card, 2 = read-only, 3 = new card. Key handling, closing, cancelling
    ''' and the sync button all branch on this value.
    ''' </summary>
    Private m_mode As Integer
    Private myObjUser As New DAL_DB_CLANARINE(G_ConString)
    ''' <summary>
    ''' Replaced on each pass of the terminal loop in btnSync_Click, so after the loop it holds the
    ''' client for the last terminal handled.
    ''' </summary>
    Private _oISAPI As cls_ISAPI_FARE_FINGERPRINT

    ''' <summary>
    ''' Read-only mode closes without asking. In modes 1 and 3, choosing Cancel in the prompt keeps
    ''' the form open, which also covers Esc and btnClose.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then Exit Sub

        If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING"), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
        Else
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Applies the global panel and form colours and styles the link and value labels. The tooltips
    ''' list the same keys that frm_KeyDown handles.
    ''' </summary>
    Private Sub uctrlArticle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan3.BackColor = mod_Global.Var_Color_PanelBackground
        Pan4.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground
        SET_GUI_LABEL_LINK(Me.lblContact)
        SET_GUI_LABEL_LINK(Me.lblCompany)
        SET_GUI_LABEL_VALUE(Me.lblActive)
        SET_GUI_LABEL_VALUE(Me.lblClanarinaTip)
        SET_GUI_LABEL_VALUE(Me.lblMobitel)
        tt_INFO.SetToolTip(Me.btnEdit, "Izmjena iskaznice (F6)")
        tt_INFO.SetToolTip(Me.btnSave, "Spremanje iskaznice (F9 / F5)")
        tt_INFO.SetToolTip(Me.btnClose, "Zatvaranje iskaznice (Esc)")
        tt_INFO.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")
    End Sub
    ''' <summary>
    ''' Fills the captions from the global localized strings. It is called from New after
    ''' InitializeComponent, because the controls must already exist.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Me.Text = var_MEM_MemberCard
            Me.statCardNumber.Text = var_MEM_MemberCardNumber
            Me.statOrganisation.Text = var_MEM_UmbrellaOrganisation
            Me.statClan.Text = var_MEM_Member
            Me.statVrsta.Text = var_MEM_MembershipType
            Me.statDateValidity.Text = var_MEM_DateValidity
            Me.statNapomena.Text = var_MEM_Note
            Me.statActivity.Text = var_MEM_Activity
            Me.btnCancel.Text = var_BASE_BTN_CANCEL
            Me.btnClose.Text = var_BASE_BTN_CLOSE
            Me.btnEdit.Text = var_BASE_BTN_EDIT
            Me.btnSave.Text = var_BASE_BTN_SAVE
            Me.btnPrint.Text = var_BASE_BTN_PRINT
            Me.btnHistory.Text = var_button_HISTORY
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the form and switches it to read-only before showing the card. As a result, every
    ''' reload, including the one after a save or cancel, leaves the form in mode 2.
    ''' </summary>
    Public Sub LoadClanskaIskaznica(ByVal myClanskaIskaznica As MEM_MembershipCard)
        Try
            ClearAllTextBoxes()
            SetMode(2)
            Me.Text = "ID: " & myClanskaIskaznica.ID.ToString
            m_ClanskaIskaznica = myClanskaIskaznica
            txtBrojClanskeIskaznice.Text = m_ClanskaIskaznica.IDENTIFICATION
            txtDescription.Text = m_ClanskaIskaznica.DESCRIPTION
            lblClanarinaTip.Text = m_ClanskaIskaznica.TYPE
            lblCompany.Text = m_ClanskaIskaznica.CompanyName
            lblContact.Text = m_ClanskaIskaznica.ContactName
            lblMobitel.Text = m_ClanskaIskaznica.CONTACT_MOBILE
            ' Date.MinValue marks an unset date on the card, and it is shown as an empty picker
            ' rather than as the minimum date.
            If Not m_ClanskaIskaznica.DATE_VALIDITY.Equals(Date.MinValue) Then
                Me.datDatumValjanosti.Value = m_ClanskaIskaznica.DATE_VALIDITY
            Else
                Me.datDatumValjanosti.Value = Nothing
            End If
            If Not m_ClanskaIskaznica.DATE_VALIDITY_SINC.Equals(Date.MinValue) Then
                Me.datDatumValjanosti_SINC.Value = m_ClanskaIskaznica.DATE_VALIDITY_SINC
            Else
                Me.datDatumValjanosti_SINC.Value = Nothing
            End If
            If Not m_ClanskaIskaznica.MEM_DATE_API_RENVORIA_SINC.Equals(Date.MinValue) Then
                Me.datDatumValjanosti_Renvoria_app.Value = m_ClanskaIskaznica.MEM_DATE_API_RENVORIA_SINC
            Else
                Me.datDatumValjanosti_Renvoria_app.Value = Nothing
            End If
            Me.cbActive.Checked = m_ClanskaIskaznica.IS_ACTIVE
            If m_ClanskaIskaznica.IS_ACTIVE Then
                Me.lblActive.Text = "AKTIVNA"
            Else
                Me.lblActive.Text = "NEAKTIVNA"
            End If
            ' Byte2Image fills myImage by reference. When it leaves it Nothing, for example
            ' because the card has no stored picture, the NO_IMAGE resource is shown.
            Dim myImage As Image = Nothing
            Byte2Image(myImage, m_ClanskaIskaznica.IMAGE_CLAN)
            If myImage Is Nothing Then
                Me.PictureBoxMAIN.Image = My.Resources.NO_IMAGE
            Else
                Me.PictureBoxMAIN.Image = myImage
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies only the typed fields and the audit fields into the card, because company, contact
    ''' and type were already written by their pickers. Errors are rethrown, so btnSave_Click's
    ''' handler shows them and the save is not attempted.
    ''' </summary>
    Public Sub SetData()
        Try
            m_ClanskaIskaznica.DESCRIPTION = txtDescription.Text
            m_ClanskaIskaznica.DATE_MODIFIED = Now
            m_ClanskaIskaznica.USER_MODIFIED_ID = G_Korisnik_Logged.ID
            m_ClanskaIskaznica.IS_ACTIVE = Me.cbActive.Checked
            m_ClanskaIskaznica.IDENTIFICATION = txtBrojClanskeIskaznice.Text
            ' The picker value is converted to Date and passed through DateToMaxHour and
            ' Check_DBNULL before it is stored as the validity date.
            m_ClanskaIskaznica.DATE_VALIDITY = CType(Check_DBNULL(DateToMaxHour(CType(Me.datDatumValjanosti.Value, Date))), Date)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Resets the visible fields only. The card object, the picture and the mobile label keep their
    ''' values until they are overwritten.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        Me.txtBrojClanskeIskaznice.Text = ""
        Me.txtDescription.Text = ""
        Me.datDatumValjanosti.Value = Nothing
        Me.lblCompany.Text = ""

        Me.lblContact.Text = ""
        Me.lblActive.Text = ""

        Me.lblClanarinaTip.Text = ""
    End Sub
    ''' <summary>
    ''' Hides every picker button and locks the text and date fields. It shrinks pan3 so that Pan4,
    ''' with the extra action buttons, fits beside it.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = Me.btnListContacts

        Me.PonistiToolStripMenuItem.Enabled = False

        Me.pan3.Size = New Size(Me.panMain.Width - Me.Pan4.Width - 5, Me.panMain.Height)
        Me.Pan4.Visible = True

        Me.btnListClanarinaTip.Visible = False
        Me.btnListComp.Visible = False
        Me.btnListContacts.Visible = False
        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        SET_GUI_FORM_CALENDAR_COMBO(Me.datDatumValjanosti, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.datDatumValjanosti_SINC, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.datDatumValjanosti_Renvoria_app, False)
        SET_GUI_TEXTBOX(Me.txtBrojClanskeIskaznice, False)
        SET_GUI_TEXTBOX(Me.txtDescription, False)
        Me.cbActive.Visible = False
        Me.lblActive.Visible = True


        ' Sync is enabled only when an external database path or the terminal integration is
        ' configured, and never for a card that has not been saved yet (mode 3).
        If G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = "" And Not G_Postavke_DB.ISAPI_IS_ACTIVE Then
            Me.btnSync.Enabled = False
        ElseIf m_mode = 3 Then
            Me.btnSync.Enabled = False
        Else
            Me.btnSync.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Opens the main validity date and the description for editing. The two sync-date pickers stay
    ''' read-only in every mode.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        Me.PonistiToolStripMenuItem.Enabled = True

        Me.pan3.Size = Me.panMain.Size
        Me.Pan4.Visible = False

        Me.btnListClanarinaTip.Visible = True
        ' The company picker is shown only when several umbrella companies are allowed; otherwise
        ' SetMode fills in the single company for new cards.
        Me.btnListComp.Visible = G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES
        Me.btnListContacts.Visible = True
        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False
        SET_GUI_FORM_CALENDAR_COMBO(Me.datDatumValjanosti, True)
        SET_GUI_FORM_CALENDAR_COMBO(Me.datDatumValjanosti_SINC, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.datDatumValjanosti_Renvoria_app, False)
        SET_GUI_TEXTBOX(Me.txtDescription, True)
        ' Whether the card number can be changed is a membership setting. Initial focus goes to
        ' the first editable control: card number, then company picker, then contact picker.
        If G_POSTAVKE_MEMBERSHIP.ALLOW_MEM_IDENTIFICATION_CHANGE Then
            SET_GUI_TEXTBOX(Me.txtBrojClanskeIskaznice, True)
            Me.ActiveControl = Me.txtBrojClanskeIskaznice
        Else
            SET_GUI_TEXTBOX(Me.txtBrojClanskeIskaznice, False)
            If G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES Then
                Me.ActiveControl = Me.btnListComp
            Else
                Me.ActiveControl = Me.btnListContacts
            End If
        End If

        If G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = "" And Not G_Postavke_DB.ISAPI_IS_ACTIVE Then
            Me.btnSync.Enabled = False
        ElseIf m_mode = 3 Then
            Me.btnSync.Enabled = False
        Else
            Me.btnSync.Enabled = True
        End If

        Me.cbActive.Visible = True
        Me.lblActive.Visible = False
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which gets a message and focus on
    ''' its picker. For example, a card with no company and no contact reports only the missing
    ''' company.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim isValid As Boolean = True
            Dim mymess As String = ""
            If m_ClanskaIskaznica.COMPANY_ID = 0 Then
                mymess = "Odaberite organizaciju!"
                Me.btnListComp.Focus()
                isValid = False
            ElseIf m_ClanskaIskaznica.CONTACT_ID.Equals(Guid.Empty) Then
                mymess = "Odaberite člana!"
                Me.btnListContacts.Focus()
                isValid = False
            ElseIf m_ClanskaIskaznica.TYPE_ID = 0 Then
                mymess = "Odaberite vrstu članarine!"
                Me.btnListClanarinaTip.Focus()
                isValid = False
            ElseIf G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" And Me.lblMobitel.Text.Trim = "" Then
                mymess = "Obavezan unos mobitela za kontakt!"
                Me.lblContact.Focus()
                isValid = False
            ElseIf G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY Then
                ' The date check runs only when every earlier check has passed and the membership
                ' settings make the date mandatory. An empty picker may hold Nothing or DBNull, so
                ' both are rejected.
                If Me.datDatumValjanosti.Value Is Nothing OrElse Me.datDatumValjanosti.Value.Equals(DBNull.Value) Then
                    mymess = "Unesite datum valjanosti iskaznice!"
                    Me.datDatumValjanosti.Focus()
                    isValid = False
                End If
            End If
            If Not isValid And mymess <> "" Then MessageBox.Show(mymess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return isValid
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any exception counts as a failed validation, so btnSave_Click skips the save.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Records the mode first, because SetGUI_ReadOnlyMode and SetGUI_EditMode read m_mode when
    ''' deciding whether sync is enabled.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try
            m_mode = mode

            ' If either global membership list is still Nothing, it is loaded through a modal
            ' frm_BASE_DB_Get with action 413 before the form is drawn. A failure is only
            ' reported, and the mode change goes on.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim myDBGet As New frm_BASE_DB_Get
                myDBGet.SetAction(413, Nothing)
                myDBGet.ShowDialog()
                If Not myDBGet.isOK Then
                    MessageBox.Show(myDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                myDBGet.Dispose()
            End If
            ' New card: a fresh MEM_MembershipCard replaces the current one. The single company
            ' and the locally configured default type are filled in, so validation can pass
            ' without using those pickers.
            If m_mode = 3 Then
                ClearAllTextBoxes()
                m_ClanskaIskaznica = New MEM_MembershipCard
                Me.Text = var_MEM_ClanskaIskaznica_Insert
                SetGUI_EditMode()
                If Not G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES Then
                    m_ClanskaIskaznica.COMPANY_ID = G_Postavke_DB.COMPANY.Company_ID
                    lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
                End If
                Me.datDatumValjanosti.Value = Nothing
                If G_Postavke_LOCAL.MEM_CLANARINA_TIP_ID > 0 Then
                    Dim Clanarina As New MEM_ClanarinaTip(G_Postavke_LOCAL.MEM_CLANARINA_TIP_ID)
                    m_ClanskaIskaznica.TYPE = Clanarina.NAZIV
                    m_ClanskaIskaznica.TYPE_ID = Clanarina.ID
                    Me.lblClanarinaTip.Text = Clanarina.NAZIV
                End If

            ElseIf m_mode = 2 Then
                SetGUI_ReadOnlyMode()
            ElseIf m_mode = 1 Then
                SetGUI_EditMode()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the card with action 415 by its current ID and shows it through
    ''' LoadClanskaIskaznica, which also drops unsaved edits and returns to read-only mode.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim myDBGET As New frm_BASE_DB_Get
            myDBGET.SetAction(415, m_ClanskaIskaznica.ID)
            myDBGET.ShowDialog()
            If myDBGET.isOK Then
                LoadClanskaIskaznica(CType(myDBGET.ResObj, MEM_MembershipCard))
            Else
                MessageBox.Show(myDBGET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myDBGET.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Esc closes the form, and FormClosing may still ask for confirmation. F6 acts only in
    ''' read-only mode and F9/F5 only while editing or creating; other keys go to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.F6 Then
            If m_mode = 2 Then btnEdit_Click(Nothing, Nothing)
            Exit Sub
        End If
        If e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode <> 2 Then btnSave_Click(Nothing, Nothing)
            Exit Sub
        End If
        ' PRIKAZ PRECACA
        ShowPrecaci(e)
        ' PRIKAZ PRECACA
    End Sub
    ''' <summary>
    ''' Writes the chosen company name and ID straight into the card. Cancelling the list leaves the
    ''' card unchanged.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim myCompanyList As New frm_BASE_CompanyList(1, True, False)

            If myCompanyList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_ClanskaIskaznica.CompanyName = myCompanyList.CHOSED_COMPANY_NAME
                Me.lblCompany.Text = myCompanyList.CHOSED_COMPANY_NAME
                m_ClanskaIskaznica.COMPANY_ID = myCompanyList.CHOSED_COMPANY_ID
            End If
            myCompanyList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies name, mobile and ID of the chosen contact into the card and labels, then shows that
    ''' contact's picture in place of the card picture.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            Dim myContactList As New frm_BASE_ContactList(True, False)
            If myContactList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_ClanskaIskaznica.ContactName = myContactList.CHOSED_CONTACT_NAME
                Me.lblContact.Text = myContactList.CHOSED_CONTACT_NAME
                Me.lblMobitel.Text = myContactList.CHOSED_CONTACT_MOBILE
                m_ClanskaIskaznica.CONTACT_ID = myContactList.CHOSED_CONTACT_ID
                SetContactImage()
            End If
            myContactList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing while no contact is chosen (Guid.Empty). Errors while loading the contact or
    ''' picture are ignored, and the previous picture stays.
    ''' </summary>
    Public Sub SetContactImage()
        Try
            If Not m_ClanskaIskaznica.CONTACT_ID.Equals(Guid.Empty) Then
                Dim tmpContact As New BASE_Contact(m_ClanskaIskaznica.CONTACT_ID)
                Dim myImage As Image = Nothing
                Byte2Image(myImage, tmpContact.Image)
                If myImage Is Nothing Then
                    Me.PictureBoxMAIN.Image = My.Resources.NO_IMAGE
                Else
                    Me.PictureBoxMAIN.Image = myImage
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            If m_ClanskaIskaznica.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_ClanskaIskaznica.COMPANY_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the contact details. If the contact was changed there, the card is reloaded and, when
    ''' the card app or the terminals are configured, synced again so that name and phone reach
    ''' them.
    ''' </summary>
    Private Sub lblContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            If Not m_ClanskaIskaznica.CONTACT_ID.Equals(Guid.Empty) Then
                Dim myContact As BASE_Contact = ShowContactDetail(m_ClanskaIskaznica.CONTACT_ID, 2, False)
                If myContact.IS_CHANGED Then RefreshData()
                If myContact.IS_CHANGED And (G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE) Then btnSync_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' In read-only mode this button only switches to editing, and only for administrators. In
    ''' modes 1 and 3 it validates, copies fields and saves the card.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If m_mode = 2 Then
            If G_Korisnik_Logged.IsAdmin Then
                SetMode(1)
            Else
                MessageBox.Show("Korisnik nije administrator!" & vbCrLf & " Za mjenjanje parametara artikla obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Exit Sub
        End If

        Try
            If ValidateFields() Then
                SetData()
                Dim myDBSet As New frm_BASE_DB_Get
                ' A new card (mode 3) is saved with action 410 and an existing one with action
                ' 411. In both cases ResObj holds the card ID, which RefreshData then needs.
                If m_mode = 3 Then
                    myDBSet.SetAction(410, m_ClanskaIskaznica)
                Else
                    myDBSet.SetAction(411, m_ClanskaIskaznica)
                End If
                myDBSet.ShowDialog()
                If myDBSet.isOK Then
                    m_ClanskaIskaznica.ID = CType(myDBSet.ResObj, Integer)
                    IsChanged = True
                    ' The reload puts the form into read-only mode. The following sync then sends
                    ' the card as it was reloaded from the database.
                    RefreshData()
                    If (G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE) Then btnSync_Click(Nothing, Nothing)
                Else
                    MessageBox.Show(myDBSet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                myDBSet.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads the chosen row of the type list by its MTY_ID and MTY_NAZIV columns. Nothing changes
    ''' if no row is active or the chosen type equals the current one; the Using block still
    ''' disposes the list on that early exit.
    ''' </summary>
    Private Sub btnListClanarinaTip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListClanarinaTip.Click
        Try
            Using myclanarinatipList As New frm_MEM_ClanarinaTipLista(True)

            If myclanarinatipList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not myclanarinatipList.grdImputs.ActiveRow Is Nothing Then
                    If m_ClanskaIskaznica.TYPE_ID.Equals(GetValue(myclanarinatipList.grdImputs.ActiveRow, "MTY_ID")) Then Exit Sub
                    m_ClanskaIskaznica.TYPE = CType(GetValue(myclanarinatipList.grdImputs.ActiveRow, "MTY_NAZIV"), String)
                    Me.lblClanarinaTip.Text = CType(GetValue(myclanarinatipList.grdImputs.ActiveRow, "MTY_NAZIV"), String)
                    m_ClanskaIskaznica.TYPE_ID = CType(GetValue(myclanarinatipList.grdImputs.ActiveRow, "MTY_ID"), Integer)
                End If
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' While editing, confirmation switches back to read-only and reloads the card, discarding
    ''' picker and text changes. For a new card, confirmation sets DialogResult, which closes the
    ''' modal form.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If m_mode = 1 Then
                If MessageBox.Show("Izlaz iz izmjene radnje bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    ' Leaving edit mode redraws the form in read-only mode and reloads the
                    ' card.
                    m_mode = 2
                    ' m_mode is already 2 at this point, so the new-card branch below does not
                    ' also run.
                    SetMode(m_mode)
                    RefreshData()
                End If
            End If
            If m_mode = 3 Then
                If MessageBox.Show("Izlaz bez pohrane novostvorene radnje?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Enters edit mode only from read-only mode. Unlike the edit path in btnSave_Click, this path
    ''' has no administrator check.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If m_mode = 2 Then
            m_mode = 1
            SetMode(m_mode)
        End If
    End Sub
    ''' <summary>
    ''' With no card template path configured, the labels form is opened instead. Otherwise the
    ''' report viewer is shown only when IspisIskaznice reports that it prepared the report.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH = "" Then
                Dim myFRM_CLANSKE_NALJEPNICE As New frm_MEM_CLANSKE_NALJEPNICE(m_ClanskaIskaznica)
                myFRM_CLANSKE_NALJEPNICE.ShowDialog()
                myFRM_CLANSKE_NALJEPNICE.Dispose()
                Exit Sub
            End If
            Dim myReportViewer As New frm_Report
            If myReportViewer.IspisIskaznice(myReportViewer.rptViewer.LocalReport, m_ClanskaIskaznica) Then
                myReportViewer.ShowDialog()
            End If
            myReportViewer.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Administrators only. Action 416 returns the card's change history as a DataTable, which
    ''' frm_MEM_History displays.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Try
            If G_Korisnik_Logged.IsAdmin Then
                Dim myDBGET As New frm_BASE_DB_Get
                myDBGET.SetAction(416, m_ClanskaIskaznica.ID)
                myDBGET.ShowDialog()
                If myDBGET.isOK Then
                    Dim myHistory As New frm_MEM_History
                    myHistory.LoadDATA(CType(myDBGET.ResObj, DataTable))
                    myHistory.ShowDialog()
                    myHistory.Dispose()
                Else
                    MessageBox.Show(myDBGET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                myDBGET.Dispose()
            Else
                MessageBox.Show("Samo administrator ima ovlasti pokretanja ove opcije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Handles two menu items and copies the text of whichever control opened the context menu.
    ''' Failures are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim m As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
            Dim cms As System.Windows.Forms.ContextMenuStrip = DirectCast(m.Owner, System.Windows.Forms.ContextMenuStrip)
            System.Windows.Forms.Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears whichever of the company, contact or type labels opened the menu, together with the
    ''' matching card fields, so ValidateFields will then require a new choice. It does nothing in
    ''' read-only mode.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PonistiToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim m As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
        Dim cms As System.Windows.Forms.ContextMenuStrip = DirectCast(m.Owner, System.Windows.Forms.ContextMenuStrip)
        If cms.SourceControl.Equals(lblCompany) Then
            m_ClanskaIskaznica.CompanyName = ""
            m_ClanskaIskaznica.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf cms.SourceControl.Equals(lblContact) Then
            m_ClanskaIskaznica.ContactName = ""
            ' Assigning Nothing to the Guid field sets it to Guid.Empty, which is the value
            ' ValidateFields and SetContactImage test for.
            m_ClanskaIskaznica.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf cms.SourceControl.Equals(lblClanarinaTip) Then
            m_ClanskaIskaznica.TYPE = ""
            m_ClanskaIskaznica.TYPE_ID = 0
            lblClanarinaTip.Text = ""
        End If
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        LoadStaticStrings()
    End Sub
    ''' <summary>
    ''' Requires a sales licence and no back-office licence, plus the bill administration right.
    ''' Only after the bill list reports a change is the card's validity extended.
    ''' </summary>
    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBill.Click
        If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            If G_LicenceStruct.IS_BackOffice_Registered Then
                MessageBox.Show("Nedostupna opcija." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim myCards As New frm_FIN_BillList(False, Nothing, Me.m_ClanskaIskaznica, Nothing, Nothing)
            myCards.ShowDialog()
            If myCards.ISChanged Then
                Me.IsChanged = True

                Dim tip As MEM_ClanarinaTip = mod_Functions.GetMembershipTypeByID_ID(m_ClanskaIskaznica.TYPE_ID)
                ' A membership type with a duration of zero or less leaves the validity date as it
                ' is.
                If tip.TRAJANJE > 0 Then

                    Dim ExpireDATE As Date = Nothing
                    Dim AddMonth As Boolean = False
                    ' A card without a validity date (Date.MinValue) can only start a new period
                    ' from today, so the extension option is not offered.
                    If m_ClanskaIskaznica.DATE_VALIDITY.Equals(Date.MinValue) Then
                        AddMonth = True
                        ExpireDATE = DateToMinHour(Now)
                    Else
                        ExpireDATE = DateToMinHour(m_ClanskaIskaznica.DATE_VALIDITY)
                    End If
                    Dim tmpValNew As Date
                    Dim tmpValPost As Date
                    Dim monthsToAdd As Integer
                    ' The duration is checked as whole months first, then as whole years, then
                    ' used as days. For example, 90 gives 3 months, 360 gives 12 months, 365 gives
                    ' 1 year, 730 gives 2 years, and 45 gives 45 days.
                    If tip.TRAJANJE Mod 30 = 0 Then
                        monthsToAdd = CInt(tip.TRAJANJE / 30)
                        tmpValNew = Now.AddMonths(monthsToAdd)
                        tmpValPost = m_ClanskaIskaznica.DATE_VALIDITY.AddMonths(monthsToAdd)
                    ElseIf tip.TRAJANJE Mod 365 = 0 Then
                        monthsToAdd = CInt(tip.TRAJANJE / 365)
                        tmpValNew = Now.AddYears(monthsToAdd)
                        tmpValPost = m_ClanskaIskaznica.DATE_VALIDITY.AddYears(monthsToAdd)
                    Else
                        tmpValNew = Now.AddDays(tip.TRAJANJE)
                        tmpValPost = m_ClanskaIskaznica.DATE_VALIDITY.AddDays(tip.TRAJANJE)
                    End If

                    Dim myfrm_BASE_ChoseFORM As New frm_BASE_ChoseFORM(True)
                    myfrm_BASE_ChoseFORM.StartPosition = FormStartPosition.CenterScreen
                    ' Option 1 counts from the current validity date and option 2 from now. Option
                    ' 3, or any other choice confirmed with OK, leaves without saving.
                    If Not AddMonth Then
                        myfrm_BASE_ChoseFORM.ADD_OPTION(1, "Produljenje članarine - datum valjanosti od datuma valjanosti iskaznice", 0)
                    End If
                    myfrm_BASE_ChoseFORM.ADD_OPTION(2, "Nova članarina - datum valjanosti od trenutnog datuma", 0)
                    myfrm_BASE_ChoseFORM.ADD_OPTION(3, "Odustani", 0)

                    If myfrm_BASE_ChoseFORM.ShowDialog() = Windows.Forms.DialogResult.OK Then

                        If myfrm_BASE_ChoseFORM.OptionChosed = 1 Then
                            ' The new date is moved back one day and passed through DateToMaxHour.
                            ' For example, a 3-month extension from validity date D gives D plus 3
                            ' months minus one day.
                            tmpValPost = DateToMaxHour(tmpValPost.AddDays(-1))
                            m_ClanskaIskaznica.DATE_VALIDITY = tmpValPost
                        ElseIf myfrm_BASE_ChoseFORM.OptionChosed = 2 Then
                            tmpValNew = DateToMaxHour(tmpValNew.AddDays(-1))
                            m_ClanskaIskaznica.DATE_VALIDITY = tmpValNew
                        Else
                            myfrm_BASE_ChoseFORM.Dispose()
                            myCards.Dispose()
                            Exit Sub
                        End If
                        ' TU JE SIGURNO DA ZAMJENJUJEMO DATUM VALJANOSTI

                        Dim myDBSet As New frm_BASE_DB_Get
                        ' The card already exists here, so it is always saved with the update
                        ' action 411. Then it is reloaded and synced, as in btnSave_Click.
                        myDBSet.SetAction(411, m_ClanskaIskaznica)
                        myDBSet.ShowDialog()
                        If myDBSet.isOK Then
                            m_ClanskaIskaznica.ID = CType(myDBSet.ResObj, Integer)
                            IsChanged = True
                            RefreshData()
                            If G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE Then btnSync_Click(Nothing, Nothing)
                        Else
                            MessageBox.Show(myDBSet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        myDBSet.Dispose()
                    End If
                    myfrm_BASE_ChoseFORM.Dispose()
                End If
            End If
            myCards.Dispose()
        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the entry and exit list for this card, filtered by its ID and number, from the first
    ''' day of the current month until now.
    ''' </summary>
    Private Sub btnPosjete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosjete.Click
        Try
            Dim MyFilters As New BASE_FILTER
            MyFilters.INDEX = 0
            MyFilters.CLANSKA_ISKAZNICA_ID = Me.m_ClanskaIskaznica.ID
            MyFilters.CLANSKA_ISKAZNICA_IDENTIFICATION = Me.m_ClanskaIskaznica.IDENTIFICATION
            MyFilters.DateFrom = New Date(Now.Year, Now.Month, 1)
            MyFilters.DateTo = Now
            Dim myDOCULIST As New frm_UI_ULAZI_IZLAZI_Lista(MyFilters)
            myDOCULIST.ShowDialog()
            myDOCULIST.Dispose()
        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Action 441 with a filter holding only the card ID returns the loyalty data as a DataTable,
    ''' which frm_MEM_LOYALTY_INFO displays.
    ''' </summary>
    Private Sub btnLoyalty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoyalty.Click
        Try
            Dim MyFilters As New BASE_FILTER
            MyFilters.CLANSKA_ISKAZNICA_ID = Me.m_ClanskaIskaznica.ID
            Dim myBaseDBGET As New frm_BASE_DB_Get
            myBaseDBGET.SetAction(441, MyFilters)
            myBaseDBGET.ShowDialog()
            If myBaseDBGET.isOK Then
                Dim myLoayalty As New frm_MEM_LOYALTY_INFO
                myLoayalty.LoadData(CType(myBaseDBGET.ResObj, DataTable))
                myLoayalty.ShowDialog()
                myLoayalty.Dispose()
            Else
                MessageBox.Show(myBaseDBGET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myBaseDBGET.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Other handlers call this Async Sub directly. They cannot await it, so they continue as soon
    ''' as the first terminal call is pending. When the terminal integration is active, only the
    ''' terminals are synced and the database and card-app branch is skipped.
    ''' </summary>
    Private Async Sub btnSync_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSync.Click
        If G_Postavke_DB.ISAPI_IS_ACTIVE Then
            Try
                Dim USERNAME As String
                Dim PASSWORD As String
                Dim STRTERMIPADD As String
                ' Each terminal row provides an address and credentials, and the card is sent to
                ' each terminal in turn, awaiting each call before the next. An error stops the
                ' loop and the remaining terminals are not handled.
                If G_MEMBERSHIP_TERMINALS.Rows.Count > 0 Then
                    For i As Integer = 0 To G_MEMBERSHIP_TERMINALS.Rows.Count - 1
                        USERNAME = CStr(GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_USERNAME"))
                        PASSWORD = CStr(GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_PASSWORD"))
                        STRTERMIPADD = CStr(GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IP"))
                        ' Addresses of six characters or fewer are skipped. A first character that
                        ' is not a digit is removed before connecting.
                        If STRTERMIPADD.Length > 6 Then
                            If IsNumeric(STRTERMIPADD(0)) = False Then STRTERMIPADD = STRTERMIPADD.Substring(1)
                            _oISAPI = New cls_ISAPI_FARE_FINGERPRINT(STRTERMIPADD, USERNAME, PASSWORD)
                            Await _oISAPI.USER_CreateOnTterminal(m_ClanskaIskaznica, True)
                        End If
                    Next
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        Else
            ' NewSaleID stays 0 if the external database call fails. The card-app sync still runs
            ' with a sale ID of "0", but the sync dates on the card are then not updated.
            Dim APP_SYNC As Boolean = False
            Dim NewSaleID As Integer
            Try
                Dim DB_SYNC As New DAL_DB_CLANARINE(G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH)
                NewSaleID = DB_SYNC.FENSAVO_TELRAVO_SINC_SALE(Me.m_ClanskaIskaznica.IDENTIFICATION, Me.m_ClanskaIskaznica.IS_ACTIVE, Me.m_ClanskaIskaznica.DATE_VALIDITY, Me.m_ClanskaIskaznica.TYPE_ID, Me.m_ClanskaIskaznica.TYPE)
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Try
                If G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" Then
                    Dim dleSYNC As New cls_API_MEMPERSKIP_RENVORIA
                    Dim RenvoriaDAta As New API_RENVORIA_SYNC
                    RenvoriaDAta.user = New API_RENVORIA_user
                    RenvoriaDAta.user.externalIdentifier = Me.m_ClanskaIskaznica.ID.ToString
                    RenvoriaDAta.user.externalCardNumber = Me.m_ClanskaIskaznica.IDENTIFICATION
                    RenvoriaDAta.user.isActive = Me.m_ClanskaIskaznica.IS_ACTIVE
                    RenvoriaDAta.user.name = Me.m_ClanskaIskaznica.ContactName
                    RenvoriaDAta.user.phone = Me.m_ClanskaIskaznica.CONTACT_MOBILE
                    Dim membership As New API_DULR_memberships
                    ' The expiry date is sent as the number of seconds since the Unix epoch,
                    ' computed from DATE_VALIDITY as stored. Fractional seconds may appear in the
                    ' string.
                    membership.expDate = Me.m_ClanskaIskaznica.DATE_VALIDITY.Subtract(New Date(1970, 1, 1, 0, 0, 0, 0)).TotalSeconds.ToString
                    membership.externalSaleID = NewSaleID.ToString
                    membership.membershipType = Me.m_ClanskaIskaznica.TYPE_ID.ToString
                    membership.userExternalId = Me.m_ClanskaIskaznica.ID.ToString
                    RenvoriaDAta.membership = New List(Of API_DULR_memberships)
                    RenvoriaDAta.membership.Add(membership)
                    APP_SYNC = dleSYNC.SINC_Membership(RenvoriaDAta, True)
                End If
                ' The card's sync dates are updated only when the external database returned a
                ' positive sale ID. APP_SYNC records whether the card-app call succeeded, and the
                ' card is then shown again with the new dates.
                If Not NewSaleID <= 0 Then
                    Me.m_ClanskaIskaznica.UpdateDateValidity_SYNC(m_ClanskaIskaznica.DATE_VALIDITY, APP_SYNC)
                    LoadClanskaIskaznica(Me.m_ClanskaIskaznica)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

End Class

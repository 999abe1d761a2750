' A dialog for viewing, editing and inserting one MEM_MembershipCard held in m_ClanskaIskaznica.
' Callers either pass an existing card to LoadClanskaIskaznica, which always switches the form to
' read-only mode 2, or call SetMode(3) to start a new card. Edit (button or F6) moves mode 2 to
' mode 1. Save validates the input, copies the controls into the object with SetData, and sends it
' through the modal frm_BASE_DB_Get as an insert or an update. It then reloads the card by ID,
' which returns the form to read-only. The shared m_mode value gates the close prompt, the
' keyboard shortcuts and clearing through the context menu, and IsChanged tells the caller that
' something was stored.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main

Public Class frm_MEM_ClanskaIskaznica_TELRETRA
    ''' <summary>
    ''' Set to True after a successful save or visit-count update and never reset here, so the
    ''' caller can read it after the dialog closes to decide whether to refresh its own list.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' The company and contact pickers write straight into this object. Every other field reaches
    ''' it only when SetData runs during a save. It is replaced by LoadClanskaIskaznica or by a
    ''' fresh instance in SetMode(3).
    ''' </summary>
    Public m_ClanskaIskaznica As MEM_MembershipCard
    Private m_errMess As String
    Private err_messageTitle As String
    ''' <summary>
    ''' Values used by the code: 1 edits an existing card, 2 is read-only, 3 inserts a new card. It
    ''' is changed only by SetMode, btnEdit_Click and btnCancel_Click_1.
    ''' </summary>
    Private m_mode As Integer

    Private myObjUser As New DAL_DB_CLANARINE(G_ConString)
    Private m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' Closing in modes 1 and 3 asks for confirmation, and answering Cancel keeps the form open. In
    ''' mode 2 the form closes silently, which is why btnCancel_Click_1 sets mode 2 before calling
    ''' Close so the user is not asked twice.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> 2 Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only colours, link styling and tooltips are set here. Data and mode come from the caller
    ''' through LoadClanskaIskaznica or SetMode.
    ''' </summary>
    Private Sub uctrlArticle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        Pan4.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground


        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblCompany, False)

        tt_INFO.SetToolTip(btnEdit, "Izmjena iskaznice (F6)")
        tt_INFO.SetToolTip(btnSave, "Spremanje iskaznice (F9 / F5)")
        tt_INFO.SetToolTip(btnClose, "Zatvaranje iskaznice (Esc)")
        tt_INFO.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Called from the constructor after InitializeComponent, so all controls already exist. The
    ''' caption set here is later overwritten by SetMode in modes 2 and 3.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Text = var_MEM_MemberCard
            statCardNumber.Text = var_MEM_MemberCardNumber
            statClan.Text = var_MEM_Member
            statNapomena.Text = var_MEM_Note

            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE
            btnPrint.Text = var_BASE_BTN_PRINT

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Every load forces read-only mode 2 before the controls are filled, so a reload after saving
    ''' always leaves the form in read-only view. SetMode may first open a modal fetch of membership
    ''' configuration.
    ''' </summary>
    Public Sub LoadClanskaIskaznica(myClanskaIskaznica As MEM_MembershipCard)
        Try
            ' Only the four text fields are cleared here. The picture, combos, date and counter
            ' are overwritten by the assignments below.
            ClearAllTextBoxes()
            SetMode(2)

            m_ClanskaIskaznica = myClanskaIskaznica

            txtBrojClanskeIskaznice.Text = m_ClanskaIskaznica.IDENTIFICATION
            txtDescription.Text = m_ClanskaIskaznica.DESCRIPTION
            lblCompany.Text = m_ClanskaIskaznica.CompanyName
            lblContact.Text = m_ClanskaIskaznica.ContactName

            Dim myOBJ As Image = Nothing
            ' Byte2Image fills myOBJ through its first argument. When it stays Nothing, the
            ' placeholder resource is shown instead.
            Byte2Image(myOBJ, m_ClanskaIskaznica.IMAGE_CLAN)

            If myOBJ Is Nothing Then
                PictureBoxMAIN.Image = My.Resources.NO_IMAGE
            Else
                PictureBoxMAIN.Image = myOBJ
            End If

            cmb_KRV_GRUPA.Text = m_ClanskaIskaznica.KRV_GRUPA
            cmbKRV_RH.Text = m_ClanskaIskaznica.KRV_RH

            cmbStatus.Text = m_ClanskaIskaznica.STATUS
            txtIskaznica_DDK.Text = m_ClanskaIskaznica.ISKAZNICA_DDK

            ' The picker is loaded from ZADNJA_POSJETA, while SetData writes the same picker back
            ' to DATE_VALIDITY_LJECNICKI.
            datDatumValjanostiLjecnicki.Value = m_ClanskaIskaznica.ZADNJA_POSJETA
            neBrojDavanja.Value = m_ClanskaIskaznica.POSJETE_COUNT.ToString
            cmbDDK_PRIZNANJE.Text = m_ClanskaIskaznica.DDK_PRIZNANJE
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Company and contact are not copied here because the pickers already stored them in the
    ''' object. An exception is shown but not rethrown, so btnSave_Click goes on to save whatever
    ''' fields were copied before the failure.
    ''' </summary>
    Public Sub SetData()
        Try
            m_ClanskaIskaznica.DESCRIPTION = txtDescription.Text
            ' The modification stamp is refreshed on every save, including inserts.
            m_ClanskaIskaznica.DATE_MODIFIED = Now
            m_ClanskaIskaznica.USER_MODIFIED_ID = G_Korisnik_Logged.ID

            m_ClanskaIskaznica.IDENTIFICATION = txtBrojClanskeIskaznice.Text

            ' Only this field is trimmed; the others are stored exactly as typed or selected.
            m_ClanskaIskaznica.ISKAZNICA_DDK = txtIskaznica_DDK.Text.Trim
            m_ClanskaIskaznica.KRV_GRUPA = cmb_KRV_GRUPA.Text
            m_ClanskaIskaznica.KRV_RH = cmbKRV_RH.Text

            m_ClanskaIskaznica.DDK_PRIZNANJE = cmbDDK_PRIZNANJE.Text
            m_ClanskaIskaznica.STATUS = cmbStatus.Text
            ' CInt rounds to the nearest whole number, with ties going to the even one, so 2.5
            ' becomes 2.
            m_ClanskaIskaznica.POSJETE_COUNT = CInt(neBrojDavanja.Value)
            m_ClanskaIskaznica.DATE_VALIDITY_LJECNICKI = CDate(Check_DBNULL(datDatumValjanostiLjecnicki.Value))

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The picture, combos, date and counter keep their previous values; callers overwrite them
    ''' separately.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        txtBrojClanskeIskaznice.Text = ""
        txtDescription.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
    End Sub

    ''' <summary>
    ''' pan1 is narrowed to leave room for Pan4 plus a 5-pixel gap. For example, a 900-pixel panMain
    ''' with a 200-pixel Pan4 gives pan1 a width of 695.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = btnClose
        ' Disabling this menu prevents clearing company or contact while viewing;
        ' PonistiToolStripMenuItem_Click checks m_mode as well.
        PonistiToolStripMenuItem.Enabled = False

        pan1.Size = New Size(panMain.Width - Pan4.Width - 5, panMain.Height)
        Pan4.Visible = True
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnEdit.Visible = True

        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        SET_GUI_TEXTBOX(txtIskaznica_DDK, False, False, False)
        SET_GUI_COMBO(cmb_KRV_GRUPA, False, False)
        SET_GUI_COMBO(cmbKRV_RH, False, False)
        SET_GUI_COMBO(cmbDDK_PRIZNANJE, False, False)

        SET_GUI_TEXTBOX(txtBrojClanskeIskaznice, False, False, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        SET_GUI_COMBO(cmbDDK_PRIZNANJE, False, False)
        SET_GUI_COMBO(cmbStatus, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanostiLjecnicki, False)
        SET_GUI_NUMERIC_EDITOR(neBrojDavanja, False, False, 2)
    End Sub

    ''' <summary>
    ''' Pan4 is hidden while editing, so pan1 takes the whole panMain area again.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        PonistiToolStripMenuItem.Enabled = True

        pan1.Size = panMain.Size
        Pan4.Visible = False
        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnEdit.Visible = False

        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False


        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_TEXTBOX(txtIskaznica_DDK, True, False, False)
        SET_GUI_COMBO(cmb_KRV_GRUPA, True, False)
        SET_GUI_COMBO(cmbKRV_RH, True, False)

        SET_GUI_COMBO(cmbDDK_PRIZNANJE, True, False)

        SET_GUI_COMBO(cmbDDK_PRIZNANJE, True, False)
        SET_GUI_COMBO(cmbStatus, True, False)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanostiLjecnicki, True)
        SET_GUI_NUMERIC_EDITOR(neBrojDavanja, True, False, 2)

        ' The card number is editable only when the membership setting allows it. Initial focus
        ' goes to the first thing the user must fill: the number if editable, otherwise the
        ' company picker when several umbrella companies exist, otherwise the contact picker.
        If G_POSTAVKE_MEMBERSHIP.ALLOW_MEM_IDENTIFICATION_CHANGE Then
            SET_GUI_TEXTBOX(txtBrojClanskeIskaznice, True, False, False)
            Me.ActiveControl = txtBrojClanskeIskaznice
        Else
            SET_GUI_TEXTBOX(txtBrojClanskeIskaznice, False, False, False)

            If G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES Then
                Me.ActiveControl = btnListComp
            Else
                Me.ActiveControl = btnListContacts
            End If
        End If


    End Sub

    ''' <summary>
    ''' Checks company, then contact, then status. Only the first failure is reported and focused.
    ''' For example, COMPANY_ID 0 with a contact chosen shows "Odaberite klub!" and focuses the
    ''' company button. Any exception counts as invalid.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim myRet As Boolean = True

            Dim sMess = ""

            If m_ClanskaIskaznica.COMPANY_ID = 0 Then
                sMess = "Odaberite klub!"
                btnListComp.Focus()
                myRet = False
            ElseIf m_ClanskaIskaznica.CONTACT_ID = Nothing Then
                sMess = "Odaberite člana!"
                btnListContacts.Focus()
                myRet = False
            ElseIf cmbStatus.SelectedIndex = -1 Then
                sMess = "Odaberite status članarine!"
                cmbStatus.Focus()
                myRet = False
            ElseIf m_ClanskaIskaznica.COMPANY_ID = 0 And m_ClanskaIskaznica.CONTACT_ID = Nothing Then
                sMess = "Odaberite člana!"
                btnListContacts.Focus()
                myRet = False
            End If

            If Not myRet And sMess <> "" Then
                MessageBox.Show(sMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return myRet
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The mode is stored before anything else, so the GUI methods and later handlers see the new
    ''' value. Membership configuration is fetched only when either global list is still Nothing. A
    ''' failed fetch is reported, but the mode switch still continues.
    ''' </summary>
    Public Sub SetMode(mode As Integer)
        Try
            m_mode = mode

            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim myFrm As New frm_BASE_DB_Get
                myFrm.SetAction(mod_const.DB_Action.Get_Membership_Config_Data, Nothing)
                myFrm.ShowDialog()
                If Not myFrm.isOK Then
                    MessageBox.Show(myFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                myFrm.Dispose()
            End If

            ' A new card gets its company preset either from the single database company, or from
            ' the local organization when several companies exist and its ID is above 0. Otherwise
            ' COMPANY_ID stays 0 and ValidateFields forces the user to pick one.
            If m_mode = 3 Then
                ClearAllTextBoxes()
                m_ClanskaIskaznica = New MEM_MembershipCard
                Me.Text = var_MEM_ClanskaIskaznica_Insert
                SetGUI_EditMode()

                If Not G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES Then
                    m_ClanskaIskaznica.COMPANY_ID = G_Postavke_DB.COMPANY.Company_ID
                    lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
                Else
                    If G_Postavke_LOCAL.MEM_ORGANIZATION_ID > 0 Then
                        m_ClanskaIskaznica.COMPANY_ID = G_Postavke_LOCAL.MEM_ORGANIZATION_ID
                        lblCompany.Text = G_Postavke_LOCAL.MEM_ORGANIZATION
                    End If
                End If
                ' This requires cmbStatus to contain at least one item; otherwise the exception is
                ' caught below.
                cmbStatus.SelectedIndex = 0


            ElseIf m_mode = 2 Then

                Me.Text = var_MEM_ClanskaIskaznica_Details
                SetGUI_ReadOnlyMode()

            ElseIf m_mode = 1 Then
                SetGUI_EditMode()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the card by m_ClanskaIskaznica.ID, so the ID must already be set, as a save does. On
    ''' success LoadClanskaIskaznica returns the form to mode 2.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim myFRM As New frm_BASE_DB_Get
            myFRM.SetAction(mod_const.DB_Action.Get_Membership_Card, m_ClanskaIskaznica.ID)
            myFRM.ShowDialog()
            If myFRM.isOK Then
                LoadClanskaIskaznica(myFRM.ResObj)
            Else
                MessageBox.Show(myFRM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myFRM.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Escape goes through Close and therefore through the FormClosing prompt. F6 works only in
    ''' read-only mode, and F9 or F5 only while editing. Any other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            ' The handler ignores its sender and event arguments, so passing Nothing is enough.
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' The chosen name and ID go straight into the card object. The label only mirrors the name.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim myFRM As New frm_BASE_CompanyList(1, True, False)

            If myFRM.ShowDialog = DialogResult.OK Then
                m_ClanskaIskaznica.CompanyName = myFRM.CHOSED_COMPANY_NAME
                lblCompany.Text = myFRM.CHOSED_COMPANY_NAME
                m_ClanskaIskaznica.COMPANY_ID = myFRM.CHOSED_COMPANY_ID

            End If

            myFRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try

            Dim myFRM As New frm_BASE_ContactList(True, False)

            If myFRM.ShowDialog = DialogResult.OK Then
                m_ClanskaIskaznica.ContactName = myFRM.CHOSED_CONTACT_NAME
                lblContact.Text = myFRM.CHOSED_CONTACT_NAME
                m_ClanskaIskaznica.CONTACT_ID = myFRM.CHOSED_CONTACT_ID

                ' After a contact is picked, the picture shows that contact's image.
                SetContactImage()
            End If

            myFRM.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the contact from its ID and shows its image, or the placeholder when there is none.
    ''' Errors are swallowed, so the previous picture simply stays.
    ''' </summary>
    Sub SetContactImage()
        Try
            If m_ClanskaIskaznica.CONTACT_ID <> Nothing Then
                Dim myObjContact As New BASE_Contact(m_ClanskaIskaznica.CONTACT_ID)
                Dim myObjImage As Image = Nothing
                Byte2Image(myObjImage, myObjContact.Image)

                If myObjImage Is Nothing Then
                    PictureBoxMAIN.Image = My.Resources.NO_IMAGE
                Else
                    PictureBoxMAIN.Image = myObjImage
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens company details only when a company is set; errors are ignored.
    ''' </summary>
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If m_ClanskaIskaznica.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_ClanskaIskaznica.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If m_ClanskaIskaznica.CONTACT_ID <> Nothing Then
                ' The picture is refreshed from the contact returned by the detail form, so a
                ' photo changed there appears here immediately.
                Dim myContact = ShowContactDetail(m_ClanskaIskaznica.CONTACT_ID, 2, False)

                Dim myObjImage As Image = Nothing
                Byte2Image(myObjImage, myContact.Image)

                If myObjImage Is Nothing Then
                    PictureBoxMAIN.Image = My.Resources.NO_IMAGE
                Else
                    PictureBoxMAIN.Image = myObjImage
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In mode 2 a click acts as an edit request limited to administrators. In modes 1 and 3 it
    ''' validates, copies the controls, saves and reloads. btnEdit_Click and F6 perform no
    ''' administrator check.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If m_mode = 2 Then
            If Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nije administrator!" & vbNewLine & " Za mjenjanje parametara artikla obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                SetMode(1)
            End If
        Else
            Try
                If Me.ValidateFields Then

                    SetData()

                    Dim myFRM As New frm_BASE_DB_Get

                    ' Mode 3 inserts; mode 1, and any other mode reaching this branch, updates.
                    If m_mode = 3 Then
                        myFRM.SetAction(mod_const.DB_Action.Insert_Membership_Card, m_ClanskaIskaznica)
                    Else
                        myFRM.SetAction(mod_const.DB_Action.Update_Membership_Card, m_ClanskaIskaznica)
                    End If

                    myFRM.ShowDialog()

                    If myFRM.isOK Then
                        ' ResObj is taken as the card ID, which gives a new card its ID so
                        ' RefreshData can reload it. If ResObj is not numeric, CInt throws and the
                        ' error is shown by the Catch below.
                        m_ClanskaIskaznica.ID = CInt(myFRM.ResObj)
                        IsChanged = True
                        RefreshData()
                    Else
                        MessageBox.Show(myFRM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    myFRM.Dispose()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Close goes through FormClosing, which prompts only outside mode 2.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel does not revert the object. After confirmation it closes the form, and setting mode 2
    ''' first stops FormClosing from asking again.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            If m_mode = 1 Or m_mode = 3 Then
                If MessageBox.Show("Izlaz iz izmjene radnje bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    m_mode = 2
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Switches only from read-only to edit; clicks in other modes do nothing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If m_mode = 2 Then
            m_mode = 1
            SetMode(m_mode)
        End If
    End Sub

    ''' <summary>
    ''' An empty template path prints through the label form. Otherwise IspisIskaznice prepares the
    ''' report, and the viewer opens only when it returns True.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try

            If G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH = "" Then
                Dim myFRM As New frm_MEM_CLANSKE_NALJEPNICE(m_ClanskaIskaznica)
                myFRM.ShowDialog()
                myFRM.Dispose()
            Else

                Dim myFRM As New frm_Report
                If myFRM.IspisIskaznice(myFRM.rptViewer.LocalReport, m_ClanskaIskaznica) Then myFRM.ShowDialog()
                myFRM.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only administrators may load the card history, which is then displayed in frm_MEM_History.
    ''' </summary>
    Private Sub btnHistory_Click(sender As Object, e As EventArgs)
        Try
            If G_Korisnik_Logged.IsAdmin Then
                Dim myFRM As New frm_BASE_DB_Get
                myFRM.SetAction(DB_Action.Get_MEMBERS_CARD_History, m_ClanskaIskaznica.ID)
                myFRM.ShowDialog()

                If myFRM.isOK Then
                    Dim myFrm2 As New frm_MEM_History
                    myFrm2.LoadDATA(myFRM.ResObj)
                    myFrm2.ShowDialog()
                Else
                    MessageBox.Show(myFRM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                myFRM.Dispose()
            Else
                MessageBox.Show("Samo administrator ima ovlasti pokretanja ove opcije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both copy menu items. It copies the text of whichever control opened the context
    ''' menu, and ignores any failure, such as a sender that is not a menu item.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mnu = CType(sender, ToolStripMenuItem)
            Dim cms = CType(mnu.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears company or contact depending on which label opened the menu, and only while editing.
    ''' The cleared values (0 or Nothing) are then rejected by ValidateFields until a new one is
    ''' picked.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        If m_mode <> 2 Then
            Dim mnu = CType(sender, ToolStripMenuItem)
            Dim cms = CType(mnu.Owner, ContextMenuStrip)

            If cms.SourceControl.Equals(lblCompany) Then
                m_ClanskaIskaznica.CompanyName = ""
                m_ClanskaIskaznica.COMPANY_ID = 0
                lblCompany.Text = ""
            ElseIf cms.SourceControl.Equals(lblContact) Then
                m_ClanskaIskaznica.ContactName = ""
                m_ClanskaIskaznica.CONTACT_ID = Nothing
                lblContact.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' LoadStaticStrings needs the controls that InitializeComponent creates, so the order of these
    ''' calls matters.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        LoadStaticStrings()
    End Sub

    ''' <summary>
    ''' Opens the list filtered by both the card ID and the card identification.
    ''' </summary>
    Private Sub btnBill_Click(sender As Object, e As EventArgs)
        Try
            Dim myFILTER As New BASE_FILTER()
            myFILTER.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
            myFILTER.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION

            Dim myFRM As New frm_MEM_ZaduzenjaLista(myFILTER, False)
            myFRM.ShowDialog()
            myFRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After the visit list closes, its m_AddedItem tells whether an entry was added for this card.
    ''' If so, the user is offered an incremented count and the entry's start date. For example,
    ''' POSJETE_COUNT 4 makes the prompt show 5.
    ''' </summary>
    Private Sub btnPosjete_Click(sender As Object, e As EventArgs) Handles btnPosjete.Click
        Try
            Dim myFilter As New BASE_FILTER()

            myFilter.INDEX = 0
            myFilter.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
            myFilter.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION

            Dim myFRM As New frm_UI_ULAZI_IZLAZI_Lista(myFilter)
            myFRM.ShowDialog()

            If myFRM.m_AddedItem.MEM_ID = m_ClanskaIskaznica.ID Then

                If MessageBox.Show("Da li želite broj davanja postaviti na '" & (m_ClanskaIskaznica.POSJETE_COUNT + 1).ToString & "' te datum zadnjeg davanja na '" & DateToString(myFRM.m_AddedItem.DATUM_START, False) & "'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    m_ClanskaIskaznica.POSJETE_COUNT += 1
                    ' This is the same property SetData fills from the date picker.
                    m_ClanskaIskaznica.DATE_VALIDITY_LJECNICKI = myFRM.m_AddedItem.DATUM_START

                    Dim myFRM_db As New frm_BASE_DB_Get
                    ' Saved immediately as an update from the in-memory object, without
                    ' ValidateFields or SetData, so values still sitting in the edit controls are
                    ' not included.
                    myFRM_db.SetAction(DB_Action.Update_Membership_Card, m_ClanskaIskaznica)
                    myFRM_db.ShowDialog()

                    If myFRM_db.isOK Then
                        m_ClanskaIskaznica.ID = CInt(myFRM_db.ResObj)
                        IsChanged = True
                        RefreshData()
                    Else
                        MessageBox.Show(myFRM_db.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    myFRM_db.Dispose()

                End If
            End If
            myFRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

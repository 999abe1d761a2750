' Manages the edit, view and add modes of a form built around one record object, M_Stroj (type
' SER_STROJEVIOPREMA), along with every button, picker and context-menu action on that form.
' SetMode stores the mode in m_mode and lays out the controls, and btnSave reads m_mode to choose
' between Insert and Update. Each picker opens a modal list and writes the chosen id and name into
' both M_Stroj and a label. The context-menu Cancel item clears one of those id/name/label triples
' again. Document, recap, records and duplicate actions also work on M_Stroj, mainly its SO_ID,
' and some of them are gated by m_CAN_ADMINISTRATE or global settings.
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Media
Imports System.IO
Imports System.Data
Imports System.Math
Imports System.IO.Packaging

Imports DRATATO
Imports DRATATO.mod_Language
Partial Public Class frm_SER_Stroj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into editing layout. SetMode calls it for both ADD_ACTION and EDIT_DATA, and
    ''' DuplicateItem calls it as well.
    ''' </summary>
    Public Sub SetGUIMode_Edit()
        'Iz razloga sto se postavlja na Panel2Collapsed te ni jedan kontroler nije dostupn a podatke korisnik odabirom Edit-a predslava u EditMode.
        Me.ActiveControl = txtNaziv

        Me.SplitContainer1.Panel2Collapsed = True

        'Buttons controll
        btnEdit.Visible = False
        ' Save and Cancel replace Edit and Close. Cancel only forwards to btnClose_Click, so both
        ' ways out end with DialogResult.Cancel.
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        'Texts Controls
        Dim CAN_EDIT As Boolean = True

        ' CAN_EDIT is fixed at True here, so every picker button and field set up below is
        ' switched on.
        btnListCompPro.Visible = CAN_EDIT
        btnListCompDob.Visible = CAN_EDIT

        btnListUsers.Visible = CAN_EDIT
        btnListLokacija.Visible = CAN_EDIT
        btnListVrsta.Visible = CAN_EDIT

        ' Enabling this item makes the clearing logic in PonistiToolStripMenuItem_Click reachable
        ' while editing.
        CancelToolStripMenuItem.Enabled = CAN_EDIT

        mod_GUI.SET_GUI_TEXTBOX(txtNapomena, CAN_EDIT, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtSerijskiBroj, CAN_EDIT, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtInventurskiBroj, CAN_EDIT, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtURA, CAN_EDIT, False, False)

        mod_GUI.SET_GUI_TEXTBOX(txtNaziv, CAN_EDIT, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtOznaka, CAN_EDIT, False, False)

        mod_GUI.SET_GUI_TEXTBOX(txtPLAN_ODRZAVANJA, CAN_EDIT, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtSASTAVNI_DJELOVI, CAN_EDIT, False, False)

        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtZaduzenje, CAN_EDIT)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateNabava, CAN_EDIT)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtRazduzenje, CAN_EDIT)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_NEXT_NADZOR, CAN_EDIT)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_NEXT_VALIDACIJA, CAN_EDIT)

        ' The three price editors get identical arguments, which differ from the ones passed to
        ' the year editor below.
        mod_GUI.SET_GUI_NUMERIC_EDITOR(nePriceNabava, CAN_EDIT, True, 2)
        mod_GUI.SET_GUI_NUMERIC_EDITOR(nePriceHour, CAN_EDIT, True, 2)
        mod_GUI.SET_GUI_NUMERIC_EDITOR(nePriceHourCalculated, CAN_EDIT, True, 2)

        mod_GUI.SET_GUI_NUMERIC_EDITOR(neGODINA_PROIZVODNJE, CAN_EDIT, False, 0)

        ' The activity label and combo are driven in opposite directions, so in edit layout the
        ' combo is shown and the label is hidden.
        lblAktivnost.Visible = Not CAN_EDIT
        cbAktivnost.Visible = CAN_EDIT

    End Sub
    'Set Form Status
    Public Sub SetMode(ByVal mode As Integer)
        ' m_mode is stored before the Try, so btnSave and btnEdit see the new mode even if the
        ' layout code below throws.
        m_mode = mode

        Try
            ' Only the three known modes change the layout. Any other value is still stored in
            ' m_mode but leaves the controls as they were.
            If mode = mod_Global.enumFormMode.ADD_ACTION Then
                'Add 
                ClearData()

                ' The order is clear, then edit layout, then a fresh M_Stroj. Pickers and SetData
                ' then write into a new object, which btnSave sends to Insert because m_mode is
                ' ADD_ACTION.
                SetGUIMode_Edit()
                'create new object
                M_Stroj = New SER_STROJEVIOPREMA
                ' The window title uses the localized, upper-cased text from SetControlStatic
                ' followed by the add suffix.
                Me.Text = SetControlStatic("Stroj", "STROJ_JED_NOM", False).ToUpper & " - " & "Unos  "
                lblTitle.Text = "Unos"
            ElseIf mode = mod_Global.enumFormMode.VIEW_DATA Then
                'Read _Only
                SetGUIMode_ReadOnly()
                Me.Text = "Kartica"
            ElseIf mode = mod_Global.enumFormMode.EDIT_DATA Then
                'Edit
                SetGUIMode_Edit()
                Me.Text = "Izmjena"
            End If

        Catch ex As Exception
            ' Any error while switching modes is only shown as an information message and is not
            ' rethrown.
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Resets only the name box and the assignment date. Every other control keeps whatever it
    ''' showed before.
    ''' </summary>
    Public Sub ClearData()
        Me.txtNaziv.Text = ""
        Me.txtNaziv.Focus()

        ' Assigning DBNull.Value empties the date combo instead of giving it a default date.
        dtZaduzenje.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Checks the name first and the type second. Because of the ElseIf, only the first failure is
    ''' reported. Example: an empty name with SO_TIP_ID = 0 shows only "Unesite naziv!" and focuses
    ''' txtNaziv.
    ''' </summary>
    Public Function ValidateFields() As Boolean

        Dim IsValidationOK As Boolean = True

        Try

            Dim MessString As String = ""

            ' Trim makes a name made only of spaces count as empty.
            If txtNaziv.Text.Trim = "" Then
                MessString = "Unesite naziv!"
                txtNaziv.Focus()
                IsValidationOK = False

            ElseIf M_Stroj.SO_TIP_ID = 0 Then
                MessString = "Odaberite vrstu!"
                Me.btnListVrsta.Focus()
                IsValidationOK = False
            End If

            ' A single message is shown after the checks, and only when one of them failed with a
            ' text.
            If Not IsValidationOK And MessString <> "" Then MessageBox.Show(MessString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' An exception counts as failed validation, so btnSave will not persist anything.
            IsValidationOK = False
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End Try

        Return IsValidationOK
    End Function

    ''' <summary>
    ''' Only users with m_CAN_ADMINISTRATE can switch to editing. VIEW_DATA becomes EDIT_DATA
    ''' through SetMode. In ADD_ACTION or EDIT_DATA nothing changes.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not m_CAN_ADMINISTRATE Then
            'Korisik nema ovalst za promjenu statusa

            System.Windows.Forms.MessageBox.Show("Korisnik nema ovlasti za odavranu opciju!" & vbNewLine & " Za izmjenu statusa obratite se administratoru.", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Else

            If m_mode = enumFormMode.VIEW_DATA Then
                'Cahnge mode (only visual mode is changed)
                m_mode = enumFormMode.EDIT_DATA
                SetMode(m_mode)
            ElseIf m_mode = enumFormMode.EDIT_DATA Then
                'already on edit mode

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs in this order: validate, copy the controls into M_Stroj with SetData, persist, set the
    ''' change flags, then reload the controls from the saved object. If any step throws, the
    ''' remaining steps, including the flags, are skipped and the error is shown through
    ''' GetErrorMessage.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Save Data
        Try

            If ValidateFields() Then

                SetData()
                ' Every mode other than ADD_ACTION, including EDIT_DATA, is saved with Update.
                If m_mode = enumFormMode.ADD_ACTION Then
                    M_Stroj.Insert()

                Else
                    M_Stroj.Update()
                End If

                ISChanged = True
                FormClose_OK = True
                ' The form stays open after a successful save. The caller learns of the change
                ' through ISChanged and FormClose_OK.
                LoadData(M_Stroj)

            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is passed for sender and e because btnClose_Click does not use them.
        btnClose_Click(Nothing, Nothing)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' When the form was opened with ShowDialog, setting a DialogResult other than None closes
        ' it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Manufacturer picker. Only an OK result with an id above 0 updates M_Stroj and the label, so
    ''' cancelling keeps the previous manufacturer. The list form is disposed either way unless an
    ''' exception occurs first.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListCompPro.Click
        Try
            Dim oListCompany As frm_BASE_CompanyList = New frm_BASE_CompanyList(1, True, False)

            'CHOSED_COMPANY_ID
            If oListCompany.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oListCompany.CHOSED_COMPANY_ID > 0 Then

                    'loadData
                    M_Stroj.COMPANY_PROIZVEO = oListCompany.CHOSED_COMPANY_NAME
                    lblCompanyManufactured.Text = oListCompany.CHOSED_COMPANY_NAME
                    M_Stroj.SO_COMPANY_ID_PROIZVEO = oListCompany.CHOSED_COMPANY_ID

                End If
            End If

            oListCompany.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Assigned-user picker, following the same pattern: it applies the choice only on OK with
    ''' CHOSED_USER_ID above 0.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click

        Try
            Dim oListUser As frm_BASE_UserList_1 = New frm_BASE_UserList_1(True, True, False)

            If oListUser.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oListUser.CHOSED_USER_ID > 0 Then

                    'loadData
                    M_Stroj.USER_ASSIGNED = oListUser.CHOSED_USER
                    lblUserAsigned.Text = oListUser.CHOSED_USER
                    M_Stroj.SO_USER_ID_ASSIGNED = oListUser.CHOSED_USER_ID

                End If
            End If

            oListUser.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Company details open only when a manufacturer id is set. Any error from the detail view is
    ''' silently ignored.
    ''' </summary>
    Private Sub lblCompany_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompanyManufactured.Click
        Try
            If M_Stroj.SO_COMPANY_ID_PROIZVEO > 0 Then
                mod_Functions.ShowCompanyDetail(M_Stroj.SO_COMPANY_ID_PROIZVEO)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of whichever control the context menu was opened on. With False as the
    ''' second argument, the clipboard data is not kept after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click

        Try

            Dim oItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim oMenu As ContextMenuStrip = CType(oItem.Owner, ContextMenuStrip)

            System.Windows.Forms.Clipboard.SetDataObject(oMenu.SourceControl.Text, False) 'CLIPB

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the id, name and label of the one field whose label opened the menu. The id goes back
    ''' to 0, which the pickers and ValidateFields treat as "not chosen". In VIEW_DATA nothing is
    ''' cleared.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode = enumFormMode.VIEW_DATA Then
            Exit Sub
        End If

        ' The casts assume the clicked item belongs to a ContextMenuStrip. There is no Try here,
        ' so a failed cast escapes the handler.
        Dim oItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim oMenu As ContextMenuStrip = CType(oItem.Owner, ContextMenuStrip)

        If oMenu.SourceControl.Equals(lblCompanyManufactured) Then
            M_Stroj.SO_COMPANY_ID_PROIZVEO = 0
            M_Stroj.COMPANY_PROIZVEO = ""
            lblCompanyManufactured.Text = ""
        
        ElseIf oMenu.SourceControl.Equals(lblUserAsigned) Then
            M_Stroj.SO_USER_ID_ASSIGNED = 0
            M_Stroj.USER_ASSIGNED = ""
            lblUserAsigned.Text = ""
        ElseIf oMenu.SourceControl.Equals(Me.lblCompanyDobavljac) Then
            M_Stroj.SO_COMPANY_ID_DOBAVLJAC = 0
            M_Stroj.COMPANY_DOBAVLJAC = ""
            lblCompanyDobavljac.Text = ""

        ElseIf oMenu.SourceControl.Equals(Me.labLokacija) Then
            M_Stroj.SO_LOKACIJA_ID = 0
            M_Stroj.SOL_NAZIV = ""
            labLokacija.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Opens the document folder for this record. The configured path must be non-blank and must
    ''' exist, and a subfolder named after SO_ID is created under it if needed.
    ''' </summary>
    Private Sub btnDokumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumenti.Click

        Try
            If G_Postavke_DB.EVID_STROJEVI_PATH.Trim <> "" Then
                'provjeri da li postoji ispravna putanja...
                If System.IO.Directory.Exists(G_Postavke_DB.EVID_STROJEVI_PATH) Then


                    'Provjeri da li postoji Folder za dokumente stroja
                    Dim oDIRECTORY As String

                    ' The separator follows the configured path. "D:\Docs" with SO_ID 42 gives
                    ' "D:\Docs\42", while "/srv/docs" gives "/srv/docs/42".
                    If G_Postavke_DB.EVID_STROJEVI_PATH.IndexOf("\") = -1 Then
                        oDIRECTORY = G_Postavke_DB.EVID_STROJEVI_PATH & "/" & M_Stroj.SO_ID.ToString()
                    Else
                        oDIRECTORY = G_Postavke_DB.EVID_STROJEVI_PATH & "\" & M_Stroj.SO_ID.ToString()
                    End If

                    ' Directory.CreateDirectory does nothing when the folder already exists, so
                    ' repeated clicks reuse the same folder.
                    System.IO.Directory.CreateDirectory(oDIRECTORY)

                    If oDIRECTORY <> "" Then

                        ' The admin flag is passed on, so the document list gets the same
                        ' administration right as this form.
                        Dim ofrmList As New frm_Base_DocumentLista(oDIRECTORY, True, True, m_CAN_ADMINISTRATE)
                        ofrmList.ShowDialog()
                    End If

                Else
                    ' This branch is reached when a path is configured but that directory does not
                    ' exist.
                    System.Windows.Forms.MessageBox.Show("Ne postoji postavljena 'Staza dokumenata za strojeve'!" & vbNewLine & "Staza: " & G_Postavke_DB.EVID_STROJEVI_PATH, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

                End If
            Else
                System.Windows.Forms.MessageBox.Show("Nije postavljena 'Staza dokumenata za strojeve'.", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtDetailToText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDetailToText.Click
        Dim w_data As String = ""
        Try
            ' If GetVoziloData throws, w_data stays empty and the viewer still opens, just with
            ' empty text.
            w_data = M_Stroj.GetVoziloData()
        Catch ex As Exception
        End Try

        Dim ofrm As New frm_HELP_EditTxt_ORIG(w_data, True, "Detalji vozila", 500, False, True, False)
        ofrm.ShowDialog()
        ofrm.Dispose()

    End Sub

    Private Sub lblTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.TextChanged
        ' Recomputes the title font whenever its text changes, for example when SetMode or
        ' DuplicateItem set it.
        mod_GUI.SET_GUI_LABEL_FONT_SIZE(CType(sender, Label))
    End Sub

    Private Sub btnCoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoppy.Click
        Try

            ' Duplicating is refused when the year is marked closed in the database settings.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                'zakljucana godina za koju se pokusaj izmjena
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else


                DuplicateItem(M_Stroj)

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the form into an add form prefilled from oItem. m_mode is set directly instead of
    ''' through SetMode, so ClearData and the new-object step are skipped and the loaded values are
    ''' kept for the Insert on save.
    ''' </summary>
    Public Sub DuplicateItem(ByVal oItem As SER_STROJEVIOPREMA)
        Try

            LoadData(oItem)

            m_mode = enumFormMode.ADD_ACTION

            Me.Text = SetControlStatic("Vozilo", "SER_PREDMET_JED_NOM", False).ToUpper & " - " & "Unos  "
            lblTitle.Text = "Unos"

            SetGUIMode_Edit()

            ' When the registration uniqueness setting is on, the serial number is emptied so the
            ' copy does not carry the original value.
            If G_Postavke_DB.SER_IS_REGISTRACIJA_UNIQUE Then
                Me.txtSerijskiBroj.Text = ""
            End If
            If G_Postavke_DB.SER_IS_SASIJA_UNIQUE Then
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Type picker. The choice is applied only on OK with a selected grid row, and it sets the
    ''' SO_TIP_ID that ValidateFields requires to be non-zero.
    ''' </summary>
    Private Sub btnListVrsta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVrsta.Click

        Try
            Dim oList As frm_ITEM_LIST = New frm_ITEM_LIST(True, enumObjectType.SerTipStroja, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oList.grdItems.ActiveRow IsNot Nothing Then
                    M_Stroj.SO_TIP_ID = oList.CHOSED_ID
                    M_Stroj.SOT_NAZIV = oList.CHOSED_NAME

                    labVrsta.Text = M_Stroj.SOT_NAZIV
                End If
            End If

            oList.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Location picker, following the same pattern as the type picker. The context-menu Cancel item
    ''' can reset its id back to 0.
    ''' </summary>
    Private Sub btnListLokacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListLokacija.Click

        Try
            Dim oList As frm_ITEM_LIST = New frm_ITEM_LIST(True, enumObjectType.BasePMjesto, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oList.grdItems.ActiveRow IsNot Nothing Then
                    M_Stroj.SO_LOKACIJA_ID = oList.CHOSED_ID
                    M_Stroj.SOL_NAZIV = oList.CHOSED_NAME

                    labLokacija.Text = M_Stroj.SOL_NAZIV
                End If
            End If

            oList.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Supplier picker, following the manufacturer pattern but writing the supplier fields and
    ''' label.
    ''' </summary>
    Private Sub btnListCompDob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListCompDob.Click
        Try
            Dim oListCompany As frm_BASE_CompanyList = New frm_BASE_CompanyList(1, True, False)

            'CHOSED_COMPANY_ID
            If oListCompany.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oListCompany.CHOSED_COMPANY_ID > 0 Then

                    'loadData
                    M_Stroj.COMPANY_DOBAVLJAC = oListCompany.CHOSED_COMPANY_NAME
                    lblCompanyDobavljac.Text = oListCompany.CHOSED_COMPANY_NAME
                    M_Stroj.SO_COMPANY_ID_DOBAVLJAC = oListCompany.CHOSED_COMPANY_ID

                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows finished work orders for this record. Two gates must pass in order: the service module
    ''' licence, then the user's recap right. The filter carries this record's SO_ID, and
    ''' frm_BASE_DB_Get runs the query modally.
    ''' </summary>
    Private Sub btnRekapNaloga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekapNaloga.Click

        Try
            If G_LicenceStruct.IS_Servis_Registered = False Then
                'nije registriran servis
                System.Windows.Forms.MessageBox.Show("Neregistriran modul." & vbNewLine & "Obratite se administratoru!", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

            Else
                If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                    'nema prava za reports
                    System.Windows.Forms.MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Else

                    'Get DATA
                    Dim MyFilter As New BASE_FILTER

                    MyFilter.STROJ_ID = M_Stroj.SO_ID

                    MyFilter.INDEX = 2


                    Dim osp_get As New frm_BASE_DB_Get
                    osp_get.SetAction(enumActions.GET_SER_FINISHED_NALOG, MyFilter)
                    osp_get.ShowDialog()

                    If osp_get.isOK Then


                        'Fill data                
                        Dim oDT As DataTable = CType(osp_get.ResObj, DataSet).Tables(0)


                        Dim oFrm As frm_ITEM_GRID = New frm_ITEM_GRID(enumObjectType.SerRadniNalog, oDT, True, False, Nothing, False, False, False, False)

                        oFrm.ShowDialog()

                        oFrm.Dispose()

                    Else
                        ' On failure, the error text collected by the fetch form is shown instead
                        ' of a grid.
                        System.Windows.Forms.MessageBox.Show(osp_get.m_bw_ErrMess, "Greška", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If

                    osp_get.Dispose()

                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the records list filtered by this record's SO_ID, passing the admin flag on. The
    ''' dialog result is not used. The whole option is blocked when SER_HAVE_EVIDENCIJE is off.
    ''' </summary>
    Private Sub btnEvidencije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvidencije.Click

        Try
            If G_Postavke_DB.SER_HAVE_EVIDENCIJE = False Then
                'disable opcija za akcije
                System.Windows.Forms.MessageBox.Show("Nedostupna opcija!", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

            Else
                Dim oList As frm_ITEM_LIST = New frm_ITEM_LIST(False, enumObjectType.SerEvidencija, True, 800, 0, M_Stroj.SO_ID, False, m_CAN_ADMINISTRATE, Nothing, Nothing, "", False, "", False, False)

                If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then

                End If

                oList.Dispose()

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

End Class

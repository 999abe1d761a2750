' Edits a single measurement record (MEM_Measurement) in one of three modes held in m_mode: 1
' edits an existing record, 2 shows it read-only, and 3 enters a new one. A caller either calls
' SetMode(3) for a new entry or passes a fetched record to LoadData, which always switches to
' read-only. Every database call uses a modal frm_BASE_DB_Get in the same sequence: SetAction,
' ShowDialog, then isOK with ResObj or m_bw_ErrMess, then Dispose. Picker dialogs write member,
' contact and type straight into m_Mjerenje, and SetData copies the editable controls in just
' before saving. A successful save reloads the record, which returns the form to read-only.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Public Class frm_MEM_Mjerenje

#Region " EVENTI UCTRL-a"
    ''' <summary>
    ''' Read-only mode closes without asking. Edit and new modes ask the user to confirm losing
    ''' unsaved changes, and choosing Cancel keeps the form open. This also covers Esc and btnClose,
    ''' since both go through Close.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim err_message As String

        If m_mode = 2 Then
            'Radi se o read-only, bez izmjena, close bez provjere
        Else
            err_message = "Izlaz bez snimanja promjena?"
            If MessageBox.Show(mod_Language.SetControlStatic(err_message, "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then

            Else
                e.Cancel = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Applies the global colours and label styles and sets the shortcut tooltips. The button
    ''' layout for each mode is left to SetMode.
    ''' </summary>
    Private Sub uctrlArticle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan3.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground

        mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblCLANSKA_ISKAZNICA, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblVrstaMjerenja, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblGodineKontakta, False)

        'INICIJALIZACIJA TOOLTIP-ova
        Me.tt_INFO.SetToolTip(btnEdit, "Izmjena  (F6)")
        Me.tt_INFO.SetToolTip(btnSave, "Spremanje  (F9 / F5)")
        Me.tt_INFO.SetToolTip(btnClose, "Zatvaranje  (Esc)")
        Me.tt_INFO.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")

        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Called from the constructor right after InitializeComponent, so the controls exist before
    ''' their captions are replaced with language strings.
    ''' </summary>
    Sub LoadStaticStrings()
        Try
            Me.statCardNumber.Text = mod_LANGUAGE.var_MEM_MemberCardNumber
            Me.statClan.Text = mod_LANGUAGE.var_MEM_Member
            Me.btnCancel.Text = mod_LANGUAGE.var_BASE_BTN_CANCEL
            Me.btnClose.Text = mod_LANGUAGE.var_BASE_BTN_CLOSE
            Me.btnEdit.Text = mod_LANGUAGE.var_BASE_BTN_EDIT
            Me.btnSave.Text = mod_LANGUAGE.var_BASE_BTN_SAVE
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the controls from a fetched record and always switches to read-only with SetMode(2).
    ''' RefreshData relies on this to bring the form back to read-only after a save or a cancel.
    ''' </summary>
    Sub LoadData(ByVal oMjerenje As MEM_Measurement)
        Try
            ClearAllTextBoxes()
            SetMode(2)
            m_Mjerenje = oMjerenje
            lblCLANSKA_ISKAZNICA.Text = m_Mjerenje.MEM_IDENTIFICATION
            txtDescription.Text = m_Mjerenje.OPIS
            lblVrstaMjerenja.Text = m_Mjerenje.MEASUERMENT_TYPE
            lblContact.Text = m_Mjerenje.CONTACT
            datDatumMjerenja.Value = m_Mjerenje.MM_DATE
            neIznos.Value = m_Mjerenje.IZNOS

            ' The window title shows only the record ID, e.g. "   ID=15" for ID 15.
            Me.Text = "   ID=" & m_Mjerenje.ID.ToString()

            SetGodineKontakta()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' The age is only the difference of calendar years, so the month and day are ignored. Years 30
    ''' apart display 30 even when the birthday falls later in the measurement year. A birth date
    ''' equal to DateTime.MinValue means unknown and clears the label. Any error is ignored and
    ''' leaves the label unchanged.
    ''' </summary>
    Sub SetGodineKontakta()
        Try
            If Not m_Mjerenje.CONTCT_BIRTHDATE.Equals(DateTime.MinValue) Then

                lblGodineKontakta.Text = m_Mjerenje.MM_DATE.Year - m_Mjerenje.CONTCT_BIRTHDATE.Year
            Else
                lblGodineKontakta.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the editable controls into m_Mjerenje. It also stamps the creation time and the
    ''' logged-in user on every call, so the stamps are reassigned each time, including before an
    ''' update.
    ''' </summary>
    Sub SetData()
        Try

            m_Mjerenje.OPIS = txtDescription.Text
            m_Mjerenje.MM_DATE = datDatumMjerenja.Value
            m_Mjerenje.IZNOS = neIznos.Value

            m_Mjerenje.MM_DATE_CREATED = Now()
            m_Mjerenje.USER_ID_CREATED = G_Korisnik_Logged.ID

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the description, contact and type. The date and amount are set separately, by
    ''' LoadData or by SetMode(3).
    ''' </summary>
    Sub ClearAllTextBoxes()
        txtDescription.Text = ""
        lblContact.Text = ""
        lblVrstaMjerenja.Text = ""
    End Sub

    ''' <summary>
    ''' Locks the editors and hides all three pickers, leaving only Edit and Close visible.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()

        Me.ActiveControl = btnListContacts
        PonistiToolStripMenuItem.Enabled = False
        btnListVrsteMjerenja.Visible = False
        btnListContacts.Visible = False
        btnList_CLANSKA_ISKAZNICA.Visible = False

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        '-------------------------------------------------------------------
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(datDatumMjerenja, False)
        mod_GUI.SET_GUI_TEXTBOX(txtDescription, False, False, False)
        mod_GUI.SET_GUI_NUMERIC_EDITOR(neIznos, False, True, 2)

    End Sub
    ''' <summary>
    ''' Only the card and type pickers appear; the contact picker stays hidden. The member and
    ''' contact are therefore chosen through a membership card, which fills both. Focus lands on the
    ''' card picker.
    ''' </summary>
    Sub SetGUI_EditMode()
        PonistiToolStripMenuItem.Enabled = True

        pan3.Size = panMain.Size

        btnListVrsteMjerenja.Visible = True
        btnListContacts.Visible = False
        btnList_CLANSKA_ISKAZNICA.Visible = True

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        '-------------------------------------------------------------------
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(datDatumMjerenja, True)
        mod_GUI.SET_GUI_TEXTBOX(txtDescription, True, False, False)
        mod_GUI.SET_GUI_NUMERIC_EDITOR(neIznos, True, True, 2)

        Me.ActiveControl = btnList_CLANSKA_ISKAZNICA
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, which gets a message and the
    ''' focus: member or contact, then date, then type, then amount. A member counts as chosen when
    ''' MEM_ID is non-zero or CONTACT_ID is not Guid.Empty. The amount must differ from zero, so a
    ''' measured value of 0 is rejected.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim res As Boolean = True
            Dim err_message As String = ""

            If m_Mjerenje.MEM_ID = 0 And m_Mjerenje.CONTACT_ID.Equals(Guid.Empty) Then
                err_message = "Odaberite člana!"
                btnListContacts.Focus()
                res = False
            ElseIf datDatumMjerenja.Value Is Nothing OrElse datDatumMjerenja.Value.Equals(DBNull.Value) Then
                err_message = "Unesite datum mjerenja!"
                datDatumMjerenja.Focus()
                res = False
            ElseIf m_Mjerenje.MMT_ID = 0 Then
                err_message = "Odaberite vrstu mjerenja!"
                btnListVrsteMjerenja.Focus()
                res = False
            ElseIf neIznos.Value = 0 Then
                err_message = "Unesite mjerenje!"
                neIznos.Focus()
                res = False
            End If

            If res = False And err_message <> "" Then
                MessageBox.Show(err_message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return res
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Before any layout change, loads the global membership types and titles if either list is
    ''' still Nothing. A failed load is only reported, and the mode switch still goes ahead.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try
            m_mode = mode

            If mod_Global_FIN.G_MEMBERSHIPS_TITLES Is Nothing Or mod_Global_FIN.G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim frmBaseGet As New frm_BASE_DB_Get
                frmBaseGet.SetAction(mod_BASE.enumAction.G_MEMBERSHIPS_TYPES_TITLES_LOAD, Nothing)
                frmBaseGet.ShowDialog()
                If frmBaseGet.isOK = False Then
                    MessageBox.Show(frmBaseGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                frmBaseGet.Dispose()
            End If

            ' A new entry starts from a fresh MEM_Measurement, titles the window "UNOS" and sets
            ' the measurement date to now. Having m_mode at 3 is what later makes btnSave choose
            ' ADD instead of UPDATE.
            If m_mode = 3 Then

                ClearAllTextBoxes()

                m_Mjerenje = New MEM_Measurement

                Me.Text = "UNOS"

                SetGUI_EditMode()

                datDatumMjerenja.Value = Now()


            ElseIf m_mode = 2 Then
                SetGUI_ReadOnlyMode()
            ElseIf m_mode = 1 Then
                SetGUI_EditMode()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads m_Mjerenje by its ID and hands it to LoadData, which also resets the form to
    ''' read-only. On failure the form keeps its current data and mode.
    ''' </summary>
    Sub RefreshData()
        Try
            Dim frmBaseGet As New frm_BASE_DB_Get
            frmBaseGet.SetAction(mod_BASE.enumAction.G_MEM_MEASURMENT_GET, m_Mjerenje.ID)
            frmBaseGet.ShowDialog()
            If frmBaseGet.isOK Then
                LoadData(frmBaseGet.ResObj)
            Else
                MessageBox.Show(frmBaseGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmBaseGet.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region " Var"
    ''' <summary>
    ''' Set to True only after a successful save, and never set back to False in this form.
    ''' </summary>
    Public IsChanged As Boolean = False
    Public m_Mjerenje As MEM_Measurement
    Private m_errMess As String
    Private err_messageTitle As String
    ''' <summary>
    ''' 1 means editing an existing record, 2 read-only, 3 a new entry. Closing, the shortcut keys,
    ''' save and cancel all read it.
    ''' </summary>
    Private m_mode As Integer
    Dim myObjUser As DAL_DB_CLANARINE = New DAL_DB_CLANARINE(G_ConString)
    Dim m_FORM_LOADED As Boolean = False
#End Region
    ''' <summary>
    ''' F6 and F9/F5 call the button handlers directly with Nothing arguments. The mode guards mean
    ''' Edit runs only in read-only and Save only outside it. Esc closes the form, so FormClosing
    ''' may still ask for confirmation. All other keys go to mod_Functions.ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then 'Esc=Close
            Me.Close()
            Return
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode = 2 Then
                btnEdit_Click(Nothing, Nothing)
            End If
            Return
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode <> 2 Then
                btnSave_Click(Nothing, Nothing)
            End If
            Return
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Picking a contact sets its name and ID directly, without a membership card, and leaves
    ''' MEM_ID as it was.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try

            Dim oContactList As New frm_BASE_ContactList(True, False)

            If oContactList.ShowDialog() = DialogResult.OK Then
                m_Mjerenje.CONTACT = oContactList.CHOSED_CONTACT_NAME
                lblContact.Text = oContactList.CHOSED_CONTACT_NAME
                m_Mjerenje.CONTACT_ID = oContactList.CHOSED_CONTACT_ID
            End If
            oContactList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the details only when a contact is set; failures are ignored.
    ''' </summary>
    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            If Not m_Mjerenje.CONTACT_ID.Equals(Guid.Empty) Then
                Dim oContact As BASE_Contact = DRATATO.mod_Functions.ShowContactDetail(m_Mjerenje.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates, copies the controls into m_Mjerenje, then calls ADD in mode 3 and UPDATE
    ''' otherwise. The ResObj of the save is taken as the record ID, and RefreshData uses it to
    ''' reload and switch to read-only. A new record thereby becomes an ordinary loaded one. On
    ''' failure the form stays in its edit mode with the user's input intact.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If ValidateFields() = False Then Exit Sub

            SetData()
            Dim frmBaseGet As New frm_BASE_DB_Get

            If m_mode = 3 Then
                frmBaseGet.SetAction(mod_BASE.enumAction.G_MEM_MEASURMENT_ADD, m_Mjerenje) 'ADD
            Else
                frmBaseGet.SetAction(mod_BASE.enumAction.G_MEM_MEASURMENT_UPDATE, m_Mjerenje) 'EDIT
            End If

            frmBaseGet.ShowDialog()
            If frmBaseGet.isOK Then
                m_Mjerenje.ID = frmBaseGet.ResObj
                IsChanged = True

                RefreshData()
            Else
                MessageBox.Show(frmBaseGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmBaseGet.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only moves from read-only to edit; in any other mode it does nothing.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If m_mode = 2 Then
            m_mode = 1
            SetMode(m_mode)
        End If
    End Sub
    ''' <summary>
    ''' Loads a DataTable for the current record ID, passed in the filter's ZADUZENJE_ID field.
    ''' Depending on My.Settings.ShowReportPreview, it either previews the table in frm_Report or
    ''' prints it directly. In both branches nothing is shown or printed unless FIN_ISPIS_Uplatnice
    ''' returns True.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.ZADUZENJE_ID = m_Mjerenje.ID

            Dim frmBaseGet As New frm_BASE_DB_Get
            frmBaseGet.SetAction(mod_BASE.enumAction.G_MEM_MEASUREMENT_LOAD_UPLATNICE, oFilter)
            frmBaseGet.ShowDialog()
            If frmBaseGet.isOK Then
                Dim datSource As DataTable = frmBaseGet.ResObj
                Dim rep As New frm_Report

                '------------- Setting localReport --------------
                If My.Settings.ShowReportPreview Then
                    If rep.FIN_ISPIS_Uplatnice(rep.rptViewer.LocalReport, datSource, False) Then
                        rep.ShowDialog()
                    End If
                Else
                    Dim rLocal As New LocalReport
                    If rep.FIN_ISPIS_Uplatnice(rLocal, datSource, False) Then
                        Dim rPrint As New BASE_PrintReport
                        rPrint.PrintReport(rLocal, 1, "", "")
                    End If
                End If

                '------------- kraj setting localReport ----------------
            Else
                MessageBox.Show(frmBaseGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmBaseGet.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Only an admin may load the change history for the current record ID. Anyone else gets an
    ''' information message, and no database call is made.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If G_Korisnik_Logged.IsAdmin Then
                Dim frmBaseGet As New frm_BASE_DB_Get
                frmBaseGet.SetAction(mod_BASE.enumAction.G_MEM_MEASURMENT_GET_HISTORY, m_Mjerenje.ID)
                frmBaseGet.ShowDialog()
                If frmBaseGet.isOK Then
                    Dim formHistory As New frm_MEM_History
                    formHistory.LoadDATA(frmBaseGet.ResObj)
                    formHistory.ShowDialog()
                Else
                    MessageBox.Show(frmBaseGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                frmBaseGet.Dispose()
            Else
                MessageBox.Show("Samo administrator ima ovlasti pokretanja ove opcije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by two menu items. It copies the text of whichever control opened the context menu.
    ''' Any failure is silently ignored, e.g. when sender is not a menu item owned by a
    ''' ContextMenuStrip.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mnu As ToolStripMenuItem = sender
            Dim cms As ContextMenuStrip = mnu.Owner
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PonistiToolStripMenuItem.Click
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadStaticStrings()
    End Sub
    ''' <summary>
    ''' Opens the entry/exit list for the record's membership card, covering the first day of the
    ''' current month up to now.
    ''' </summary>
    Private Sub btnPosjete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Filter As New BASE_FILTER
            Filter.INDEX = 0
            Filter.CLANSKA_ISKAZNICA_ID = m_Mjerenje.MEM_ID
            Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = m_Mjerenje.MEM_IDENTIFICATION

            Filter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            Filter.DateTo = Now

            Dim frmUlazi As New frm_UI_ULAZI_IZLAZI_Lista(Filter)
            frmUlazi.ShowDialog()
            frmUlazi.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Requires the membership module to be licensed; otherwise it shows a message and exits before
    ''' opening the list. A card is loaded only for a positive CHOSED_ID.
    ''' </summary>
    Private Sub btnList_CLANSKA_ISKAZNICA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click
        Try
            If G_LicenceStruct.IS_Clanarine_Registered Then
            Else
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oList As New frm_ITEM_LIST(True, Module_ENUM.enumClanarineLista_MemberCardID, True, 700, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If oList.ShowDialog = DialogResult.OK Then

                If oList.CHOSED_ID > 0 Then
                    Dim oMemCard As New MEM_MembershipCard(oList.CHOSED_ID)
                    LoadClanskaIskaznica(oMemCard)
                End If

            End If
            oList.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the card, member and contact data, including the birth date, into m_Mjerenje. It then
    ''' calls SetData so the editable fields are synced as well, recomputes the age from the new
    ''' birth date, and moves the focus to the amount. Any exception is swallowed, which keeps
    ''' whatever had already been assigned.
    ''' </summary>
    Sub LoadClanskaIskaznica(ByVal oIskaznica As MEM_MembershipCard)
        Try
            lblCLANSKA_ISKAZNICA.Text = oIskaznica.IDENTIFICATION
            lblContact.Text = oIskaznica.ContactName
            m_Mjerenje.MEM_ID = oIskaznica.ID
            m_Mjerenje.MEM_IDENTIFICATION = oIskaznica.IDENTIFICATION

            m_Mjerenje.CONTACT_ID = oIskaznica.CONTACT_ID
            m_Mjerenje.CONTACT = oIskaznica.ContactName
            m_Mjerenje.CONTCT_BIRTHDATE = oIskaznica.CONTACT_BIRTHDATE

            SetData()
            SetGodineKontakta()
            Me.ActiveControl = neIznos
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Opens the card details for MEM_ID; errors are ignored.
    ''' </summary>
    Private Sub lblCLANSKA_ISKAZNICA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCLANSKA_ISKAZNICA.Click
        Try
            Dim ClanskaIskaznician As Integer = m_Mjerenje.MEM_ID
            mod_Functions.ShowMembershipCardlDetail(ClanskaIskaznician)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the type only if the list has an active row after OK. ValidateFields checks MMT_ID,
    ''' while the name is kept for display.
    ''' </summary>
    Private Sub btnListClanarinaTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVrsteMjerenja.Click
        Try
            Dim oList As New frm_ITEM_LIST(True, Module_ENUM.enumClanarineLista_MEM_MeasurementTypes, False, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If oList.ShowDialog = DialogResult.OK Then
                If oList.grdItems.ActiveRow IsNot Nothing Then

                    m_Mjerenje.MMT_ID = oList.CHOSED_ID
                    lblVrstaMjerenja.Text = oList.CHOSED_NAME
                    m_Mjerenje.MEASUERMENT_TYPE = oList.CHOSED_NAME

                End If
            End If
            oList.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only in edit or new mode, and only after the user confirms. Edit mode returns to
    ''' read-only and reloads the record, which discards changes the pickers had already written
    ''' into m_Mjerenje. New mode sets m_mode to 2 before Close, so FormClosing does not ask a
    ''' second time.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If m_mode = 1 Or m_mode = 3 Then
                If MessageBox.Show("Izlaz iz izmjene radnje bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                    If m_mode = 1 Then
                        m_mode = 2
                        SetMode(m_mode)
                        RefreshData()
                    Else
                        m_mode = 2
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

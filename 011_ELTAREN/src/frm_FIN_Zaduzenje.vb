' Shows one financial charge (MEM_Zaduzenja) in a dialog whose state is m_mode: 2 is read-only, 1
' is edit and 3 is insert. An existing charge enters through LoadData and a new one through
' SetMode(3). Edits move from the controls into m_Zaduzenje through SetData, are checked by
' ValidateFields, and are stored by a frm_BASE_DB_Get dialog run with a numeric action. After a
' successful save, RefreshData fetches the charge again and LoadData returns the form to
' read-only, so it can close without the unsaved-changes prompt. Company, contact and
' membership-card pickers write straight into m_Zaduzenje, and due-date changes rebuild the
' description through SetOpis.
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Public Class frm_FIN_Zaduzenje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public flag that starts False and becomes True after a successful save here or a change
    ''' reported by the payments list, so the opener can see that stored data changed.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' The charge being shown or edited. LoadData replaces it, SetMode(3) creates a fresh one, and
    ''' the pickers and SetData write into it.
    ''' </summary>
    Public m_Zaduzenje As MEM_Zaduzenja
    Private m_errMess As String
    Private err_messageTitle As String
    ''' <summary>
    ''' Form mode: 1 is edit, 2 is read-only and 3 is insert. Key handling, closing, saving,
    ''' cancelling and SetOpis all branch on it.
    ''' </summary>
    Private m_mode As Int32

    ''' <summary>
    ''' Any mode other than read-only asks for confirmation before closing, and declining sets
    ''' e.Cancel so the form stays open. btnCancel switches to mode 2 before closing so that a
    ''' confirmed cancel is not asked twice.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> 2 Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private myObjUser As New DAL_DB_CLANARINE(G_ConString)
    ''' <summary>
    ''' Stays False until the Load handler ends, so SetOpis ignores date changes made while the form
    ''' is still being filled.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Applies the shared colours, the link style of the two labels and the shortcut tooltips. The
    ''' loaded flag is set last, so SetOpis starts reacting only after all of this is done.
    ''' </summary>
    Private Sub uctrlArticle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_LABEL_LINK(lblKontaktOsoba, False)
        SET_GUI_LABEL_LINK(lblFIRMA, False)


        tt_INFO.SetToolTip(btnEdit, "Izmjena zaduzenja (F6)")
        tt_INFO.SetToolTip(btnSave, "Spremanje zaduzenja (F9 / F5)")
        tt_INFO.SetToolTip(btnClose, "Zatvaranje zaduzenja (Esc)")
        tt_INFO.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        m_FORM_LOADED = True
    End Sub
    Sub New()
        ' The captions are loaded right after InitializeComponent because they need the
        ' designer-created controls to exist.
        Me.InitializeComponent()
        LoadStaticStrings()
    End Sub
    Sub LoadStaticStrings()
        Try
            ' Any failure while setting captions is shown in a message and leaves the remaining
            ' captions unset.
            Me.Text = var_MEM_Zaduzenje
            statFirma.Text = var_BASE_COMPANY
            statKontaktOsoba.Text = var_BASE_CONTACT

            statDateValue.Text = var_DatumValute
            statDatumZaduzenja.Text = var_MEM_DatumZaduzenja
            statNapomena.Text = var_MEM_Note
            statPOZIV_NA_BROJ.Text = var_PozivNaBroj
            statIznos.Text = var_MEM_Iznos

            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE
            btnPrint.Text = var_BASE_BTN_PRINT

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Sub LoadData(oZaduzenje As MEM_Zaduzenja)
        Try
            Me.ClearAllTextBoxes()
            ' Read-only mode is set before the controls are filled. Because of that, the
            ' ValueChanged event raised by the due-date assignment reaches SetOpis in mode 2 and
            ' does not overwrite the stored description.
            Me.SetMode(2)
            m_Zaduzenje = oZaduzenje
            lblFIRMA.Text = m_Zaduzenje.COMPANY
            txtDescription.Text = m_Zaduzenje.DESCRIPTION
            txtPOZIV_NA_BROJ.Text = m_Zaduzenje.POZIV_NA_BROJ
            lblKontaktOsoba.Text = m_Zaduzenje.ContactName
            datDatumValjanosti.Value = m_Zaduzenje.DATUM_VALUTE
            datDatumZaduzenja.Value = m_Zaduzenje.DATE_ZADUZENJA

            neIznos.Value = m_Zaduzenje.IZNOS
            ' The title gets the record ID appended, so ID 42 gives the details caption followed
            ' by "   ID=42".
            Me.Text = var_MEM_Zaduzenje_Details & "   ID=" & m_Zaduzenje.ID.ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies only the editable fields back into m_Zaduzenje. Company, contact and card data are
    ''' written directly by their pickers, so they are not read here.
    ''' </summary>
    Sub SetData()
        Try
            m_Zaduzenje.DESCRIPTION = txtDescription.Text
            m_Zaduzenje.POZIV_NA_BROJ = txtPOZIV_NA_BROJ.Text
            m_Zaduzenje.DATE_ZADUZENJA = datDatumZaduzenja.Value
            m_Zaduzenje.DATUM_VALUTE = datDatumValjanosti.Value
            m_Zaduzenje.IZNOS = neIznos.Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub ClearAllTextBoxes()

    End Sub
    ''' <summary>
    ''' Read-only layout: pan3 leaves room for Pan4 plus a 5-pixel gap, and only Edit and Close are
    ''' visible. For example, a panMain 800 wide with a Pan4 200 wide gives pan3 a width of 595.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = btnListContacts
        PonistiToolStripMenuItem.Enabled = False
        pan3.Size = New Size(panMain.Width - Pan4.Width - 5, panMain.Height)
        Pan4.Visible = True
        btnListContacts.Visible = False
        btnList_FIRMA.Visible = False

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanosti, False)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumZaduzenja, False)

        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        SET_GUI_TEXTBOX(txtPOZIV_NA_BROJ, False, False, False)

        SET_GUI_NUMERIC_EDITOR(neIznos, False, True, 2)

    End Sub
    ''' <summary>
    ''' Edit layout: pan3 fills panMain, Pan4 is hidden, and Save, Cancel and the company picker are
    ''' shown. The same GUI helpers are called as in read-only mode, with the second argument set to
    ''' True.
    ''' </summary>
    Sub SetGUI_EditMode()
        PonistiToolStripMenuItem.Enabled = True
        pan3.Size = panMain.Size
        Pan4.Visible = False
        btnListContacts.Visible = False
        btnList_FIRMA.Visible = True

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanosti, True)
        SET_GUI_FORM_CALENDAR_COMBO(datDatumZaduzenja, True)

        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_TEXTBOX(txtPOZIV_NA_BROJ, True, False, False)

        SET_GUI_NUMERIC_EDITOR(neIznos, True, True, 2)

        Me.ActiveControl = btnList_FIRMA

    End Sub
    ''' <summary>
    ''' Checks run in order and only the first failure is focused and reported. A charge needs
    ''' either a company ID other than 0 or a non-empty contact Guid; a charge with company 0 and a
    ''' chosen contact therefore passes the first check.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim isValidate As Boolean = True
            Dim Message As String = ""

            If m_Zaduzenje.COMPANY_ID = 0 And m_Zaduzenje.CONTACT_ID.Equals(Guid.Empty) Then
                Message = "Odaberite firmu ili kontakt!"
                btnList_FIRMA.Focus()
                isValidate = False

            ElseIf datDatumZaduzenja.Value Is Nothing OrElse (datDatumZaduzenja.Value).Equals(DBNull.Value) Then
                Message = "Unesite datum zaduzenja!"
                datDatumZaduzenja.Focus()
                isValidate = False

            ElseIf datDatumValjanosti.Value Is Nothing OrElse (datDatumValjanosti.Value).Equals(DBNull.Value) Then
                Message = "Unesite datum valjanosti!"
                datDatumValjanosti.Focus()
                isValidate = False
            End If

            If isValidate = False And Message <> "" Then MessageBox.Show(Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return isValidate
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The mode is stored before anything else so the branches below and any events they raise see
    ''' the new value.
    ''' </summary>
    Sub SetMode(ByVal mode As Global.System.Int32)
        Try
            m_mode = mode

            ' If either membership lookup list is still Nothing, action 413 is run first. A
            ' failure is only reported, and the mode change still continues.
            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim frmDB As New frm_BASE_DB_Get
                frmDB.SetAction(413, Nothing)
                frmDB.ShowDialog()
                If Not frmDB.isOK Then
                    MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frmDB.Dispose()
            End If

            ' Insert mode starts from an empty charge. Issue date is now, and the due date is now
            ' plus the FIN_BILL_VALUTA setting in days, so a setting of 15 puts it 15 days after
            ' today.
            If m_mode = 3 Then
                Me.ClearAllTextBoxes()
                m_Zaduzenje = New MEM_Zaduzenja
                Me.Text = var_MEM_Zaduzenje_Insert
                Me.SetGUI_EditMode()
                datDatumZaduzenja.Value = Now
                datDatumValjanosti.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            ElseIf m_mode = 2 Then
                Me.SetGUI_ReadOnlyMode()
            ElseIf m_mode = 1 Then
                Me.SetGUI_EditMode()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the charge again by ID with action 421 and passes the result to LoadData. This
    ''' always ends in read-only mode, which is how both a completed save and a cancelled edit
    ''' return to viewing.
    ''' </summary>
    Sub RefreshData()
        Try
            Dim frmDB As New frm_BASE_DB_Get
            frmDB.SetAction(421, m_Zaduzenje.ID)
            frmDB.ShowDialog()
            If frmDB.isOK Then
                LoadData(frmDB.ResObj)
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmDB.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Esc closes the form and goes through the closing prompt. F6 works only in read-only mode, F9
    ''' and F5 work only outside it, and every other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then 'edit
            If m_mode <> 2 Then Exit Sub

            Me.btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then 'save
            If m_mode = 2 Then Exit Sub

            Me.btnSave_Click(Nothing, Nothing)
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub
    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list is opened for the currently chosen company. Only an OK result
            ' copies the selected contact's name and ID into the charge and the label.
            Dim frmCont As New DRATATO.frm_BASE_ContactList(m_Zaduzenje.COMPANY_ID, m_Zaduzenje.COMPANY, True)
            If frmCont.ShowDialog() = DialogResult.OK Then
                m_Zaduzenje.ContactName = frmCont.CHOSED_CONTACT_NAME
                lblKontaktOsoba.Text = frmCont.CHOSED_CONTACT_NAME
                m_Zaduzenje.CONTACT_ID = frmCont.CHOSED_CONTACT_ID
            End If
            frmCont.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub lblContact_Click(sender As System.Object, e As System.EventArgs) Handles lblKontaktOsoba.Click
        Try
            ' Contact details open only when a contact is set. Any exception is swallowed, so a
            ' failed lookup shows nothing.
            If Not m_Zaduzenje.CONTACT_ID.Equals(Guid.Empty) Then
                Dim m_Contact As BASE_Contact = DRATATO.mod_Functions.ShowContactDetail(m_Zaduzenje.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' In read-only mode the Save button acts as an edit switch that only administrators may
        ' use. It returns without saving either way.
        If m_mode = 2 Then
            If G_Korisnik_Logged.IsAdmin Then
                SetMode(1)
            Else
                MessageBox.Show("Korisnik nije administrator!" & ControlChars.NewLine & " Za mjenjanje parametara artikla obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Exit Sub
        End If

        Try
            If ValidateFields() = False Then Exit Sub
            SetData()

            Dim frmDB As New frm_BASE_DB_Get
            ' A new charge is stored with action 423 and an existing one with action 424. On
            ' success, ResObj is taken as the charge ID before the reload.
            If m_mode = 3 Then
                frmDB.SetAction(423, m_Zaduzenje)
            Else
                frmDB.SetAction(424, m_Zaduzenje)
            End If

            frmDB.ShowDialog()
            If frmDB.isOK Then
                m_Zaduzenje.ID = frmDB.ResObj
                IsChanged = True
                Me.RefreshData()
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmDB.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only leaves read-only mode. In the other modes the button does nothing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If m_mode = 2 Then
            m_mode = 1
            Me.SetMode(m_mode)
        Else

        End If
    End Sub
    ''' <summary>
    ''' Action 425 returns a DataTable for this charge ID. The ShowReportPreview setting decides
    ''' whether the report is filled into the preview viewer and shown, or filled into a separate
    ''' LocalReport and printed directly.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim Filter As New BASE_FILTER
            Filter.ZADUZENJE_ID = m_Zaduzenje.ID

            Dim frmDB As New frm_BASE_DB_Get
            frmDB.SetAction(425, Filter)
            frmDB.ShowDialog()
            If frmDB.isOK Then
                Dim dt As DataTable = frmDB.ResObj

                Dim frmRep As New frm_Report

                If My.Settings.ShowReportPreview = True Then
                    If frmRep.FIN_ISPIS_Uplatnice(frmRep.rptViewer.LocalReport, dt, False) Then
                        frmRep.ShowDialog()
                    End If
                Else
                    Dim lLocalReport As New LocalReport
                    If frmRep.FIN_ISPIS_Uplatnice(lLocalReport, dt, False) Then
                        Dim bPrint As New BASE_PrintReport
                        bPrint.PrintReport(lLocalReport, 1, "", "")
                    End If
                    lLocalReport.Dispose()
                End If
                frmRep.Dispose()
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmDB.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only administrators get this history. Action 416 runs with the charge ID, and its result is
    ''' handed to frm_MEM_History.
    ''' </summary>
    Private Sub btnHistory_Click(sender As System.Object, e As System.EventArgs)
        Try
            If G_Korisnik_Logged.IsAdmin Then
                Dim Frm As New frm_BASE_DB_Get
                Frm.SetAction(416, m_Zaduzenje.ID)
                Frm.ShowDialog()

                If Frm.isOK Then
                    Dim FrmHistory As New frm_MEM_History
                    FrmHistory.LoadDATA(Frm.ResObj)
                    FrmHistory.ShowDialog()
                Else
                    MessageBox.Show(Frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("Samo administrator ima ovlasti pokretanja ove opcije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the text of whichever control opened the context menu. Passing False to SetDataObject
    ''' means the text does not remain on the clipboard after the application exits, and errors are
    ''' ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim conMenu As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(conMenu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the company or the contact, depending on which label opened the context menu. This is
    ''' refused in read-only mode, which matches the menu item being disabled there.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PonistiToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim MenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim conMenu As ContextMenuStrip = CType(MenuItem.Owner, ContextMenuStrip)

        If conMenu.SourceControl.Equals(lblFIRMA) Then
            m_Zaduzenje.COMPANY = ""
            m_Zaduzenje.COMPANY_ID = 0
            lblFIRMA.Text = ""

        ElseIf conMenu.SourceControl.Equals(lblKontaktOsoba) Then
            m_Zaduzenje.ContactName = ""
            m_Zaduzenje.CONTACT_ID = Nothing
            lblKontaktOsoba.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Opens the entry/exit list for the charge's membership card, covering the current month up to
    ''' now. On day 17 of a month, the range runs from day 1 at midnight to the current moment.
    ''' </summary>
    Private Sub btnPosjete_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim Filter As New BASE_FILTER
            Filter.INDEX = 0
            Filter.CLANSKA_ISKAZNICA_ID = m_Zaduzenje.MEM_ID
            Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = m_Zaduzenje.MEM_IDENTIFICATION

            Filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            Filter.DateTo = Now
            Dim frmList As New frm_UI_ULAZI_IZLAZI_Lista(Filter)
            frmList.ShowDialog()
            frmList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnList_FIRMA_Click(sender As Object, e As EventArgs) Handles btnList_FIRMA.Click
        Try
            ' The picker opens only when at least one of the two licence flags is registered.
            If Not G_LicenceStruct.IS_Maloprodaja_Registered And Not G_LicenceStruct.IS_Prodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frmComp As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frmComp.ShowDialog() = DialogResult.OK Then
                ' A company ID of 0 or less is ignored even after OK, so the current choice stays.
                If frmComp.CHOSED_COMPANY_ID > 0 Then
                    m_Zaduzenje.COMPANY = frmComp.CHOSED_COMPANY_NAME
                    lblFIRMA.Text = frmComp.CHOSED_COMPANY_NAME
                    m_Zaduzenje.COMPANY_ID = frmComp.CHOSED_COMPANY_ID
                    m_Zaduzenje.COMPANY = frmComp.CHOSED_COMPANY_NAME

                    Me.ActiveControl = datDatumZaduzenja

                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub LoadClanskaIskaznica(ByVal iID As Integer)
        Try
            ' An ID of 0 means no card, and the call is ignored. m_Zaduzenje must already exist,
            ' and any failure here is reported in a message.
            If iID = 0 Then Exit Sub
            ' The card's identification is shown in the company label and its contact name in the
            ' contact label. The card's IDs, type and amount are copied into the charge.
            Dim oCard As New MEM_MembershipCard(iID)

            lblFIRMA.Text = oCard.IDENTIFICATION
            lblKontaktOsoba.Text = oCard.ContactName


            m_Zaduzenje.MEM_ID = oCard.ID
            m_Zaduzenje.MEM_MTY_ID = oCard.TYPE_ID
            m_Zaduzenje.MEM_IDENTIFICATION = oCard.IDENTIFICATION
            m_Zaduzenje.CONTACT_ID = oCard.CONTACT_ID
            m_Zaduzenje.ContactName = oCard.ContactName
            m_Zaduzenje.MTY_NAZIV = oCard.TYPE
            neIznos.Value = oCard.IZNOS

            ' SetData runs after neIznos gets the card amount, so the amount and the current dates
            ' are already in the charge when SetPozivNaBroj and SetOpisZaduzenja build the
            ' reference and description from it.
            SetData()

            m_Zaduzenje.SetPozivNaBroj()
            m_Zaduzenje.SetOpisZaduzenja()
            txtDescription.Text = m_Zaduzenje.DESCRIPTION
            txtPOZIV_NA_BROJ.Text = m_Zaduzenje.POZIV_NA_BROJ

            Me.ActiveControl = datDatumZaduzenja
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub lblCLANSKA_ISKAZNICA_Click(sender As Object, e As EventArgs) Handles lblFIRMA.Click
        Try
            ' Shows details for COMPANY_ID, even when the label currently shows a card
            ' identification, and ignores any error.
            Dim Id As Integer = m_Zaduzenje.COMPANY_ID
            DRATATO.mod_Functions.ShowCompanyDetail(Id)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnPlacanja_Click(sender As Object, e As EventArgs) Handles btnPlacanja.Click
        Try
            ' The payments list works on the same charge object. When it reports a change, this
            ' form is marked changed and reloads the charge from storage.
            Dim frmZ As New frm_FIN_ZatvaranjaLista(m_Zaduzenje)
            frmZ.ShowDialog()
            If frmZ.IsChanged Then
                Me.IsChanged = True
                Me.RefreshData()
            End If
            frmZ.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel applies only in edit or insert mode. After confirmation an edit is reloaded
            ' read-only from the stored charge, and a new charge closes the form.
            If m_mode = 1 Or m_mode = 3 Then
                If MessageBox.Show("Izlaz iz izmjene radnje bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    If m_mode = 1 Then
                        Me.RefreshData()
                    Else
                        m_mode = 2
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the description from the current control values, but only after Load has finished
    ''' and outside read-only mode. Any error is ignored, so a failed rebuild keeps the old text.
    ''' </summary>
    Sub SetOpis()
        Try
            If m_FORM_LOADED = True Then
                If Not m_mode = 2 Then
                    Me.SetData()
                    Me.m_Zaduzenje.SetOpisZaduzenja()
                    Me.txtDescription.Text = Me.m_Zaduzenje.DESCRIPTION
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the due-date control triggers the description rebuild, so a change to the issue date
    ''' leaves the description as it is.
    ''' </summary>
    Private Sub datDatumValjanosti_ValueChanged(sender As Object, e As EventArgs) Handles datDatumValjanosti.ValueChanged
        SetOpis()
    End Sub


End Class

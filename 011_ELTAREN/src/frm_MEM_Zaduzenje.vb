' Shows one MEM_Zaduzenja record in a form that switches between three modes kept in m_mode: 2 is
' read-only detail, 1 is editing and 3 is a new record. Database work goes through frm_BASE_DB_Get
' dialogs. Each dialog gets a numeric action and an argument, and after ShowDialog the form reads
' its isOK, ResObj and m_bw_ErrMess. Callers pass a record to LoadData or pick a mode with
' SetMode. Saving validates the fields, copies the controls into m_Zaduzenje with SetData, stores
' the record and reloads it through RefreshData, which returns the form to read-only mode.
' Choosing a membership card fills the member fields and, for type 1, computes the charge period;
' the reference number and description are rebuilt from the record whenever the key values change.
Imports DRATATO

Public Class frm_MEM_Zaduzenje

    ''' <summary>
    ''' Set to True after a successful save or when the payments dialog reports a change, and never
    ''' reset here, so a caller can read it after the form closes to decide whether to reload its
    ''' own data.
    ''' </summary>
    Public IsChanged As Boolean = False

    ''' <summary>
    ''' The record being shown or edited. LoadData and SetMode(3) replace it; the card, contact and
    ''' type pickers write into it directly, and SetData copies the editable controls into it.
    ''' </summary>
    Public m_Zaduzenje As MEM_Zaduzenja
    Private m_errMess As String
    Private err_messageTitle As String
    ''' <summary>
    ''' 1 = edit, 2 = read-only detail, 3 = insert. FormClosing, KeyDown, Save, Edit, Cancel and
    ''' SetOpis all branch on this value, so any new mode must be handled in each of them.
    ''' </summary>
    Private m_mode As Integer

    Private myObjUser As New DAL_DB_CLANARINE(G_ConString)
    ''' <summary>
    ''' Stays False until Load has finished. SetOpis does nothing before then, so dates assigned to
    ''' the calendar controls during setup do not trigger a rebuild of the description.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In read-only mode the form closes without asking. In modes 1 and 3, and while the mode
        ' is still 0, the user must confirm with OK. btnCancel sets mode 2 before closing an
        ' insert, so the user is not asked twice.
        If m_mode = 2 Then Exit Sub
        If (MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK) Then
            e.Cancel = True
        End If
    End Sub
    
    ''' <summary>
    ''' Sets colours, label styles and tooltips. m_FORM_LOADED is set last, so SetOpis only starts
    ''' reacting once the controls are fully set up.
    ''' </summary>
    Private Sub uctrlArticle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        Call SET_GUI_LABEL_LINK(lblContact, False)
        Call SET_GUI_LABEL_LINK(lblCLANSKA_ISKAZNICA, False)
        Call SET_GUI_LABEL_VALUE(lblClanarinaTip, False)
        Call SET_GUI_LABEL_VALUE(lblType, False)

        tt_INFO.SetToolTip(btnEdit, "Izmjena zaduzenja (F6)")
        tt_INFO.SetToolTip(btnSave, "Spremanje zaduzenja (F9 / F5)")
        tt_INFO.SetToolTip(btnClose, "Zatvaranje zaduzenja (Esc)")
        tt_INFO.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        m_FORM_LOADED = True
    End Sub

#Region "FUNKCIJE"
    ''' <summary>
    ''' Called from the constructor after InitializeComponent because it writes to controls. The
    ''' caption set here is later replaced by LoadData or by SetMode(3).
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Me.Text = var_MEM_Zaduzenje
            statCardNumber.Text = var_MEM_MemberCardNumber
            statType.Text = var_MEM_ZaduzenjeTip

            statClan.Text = var_MEM_Member
            statVrsta.Text = var_MEM_MembershipType
            statDateValue.Text = var_DatumValute
            statDatumZaduzenja.Text = var_MEM_DatumZaduzenja
            statPeriodZaduzenja.Text = var_MEM_PeriodZaduzenja
            statNapomena.Text = var_MEM_Note
            statPOZIV_NA_BROJ.Text = var_PozivNaBroj
            statIznos.Text = var_MEM_Iznos
            statOD.Text = var_OD
            statDO.Text = var_DO

            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE
            btnPrint.Text = var_button_PRINT_HUB_3A
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub LoadData(ByVal oZaduzenje As MEM_Zaduzenja)
        
        Try
            ClearAllTextBoxes()
            ' SetMode(2) must run before the controls are filled. The ValueChanged handlers of the
            ' validity and start dates call SetOpis, which exits in mode 2. In edit mode SetOpis
            ' would call SetData and copy controls that are not loaded yet over the record being
            ' read.
            SetMode(2)

            m_Zaduzenje = oZaduzenje

            lblCLANSKA_ISKAZNICA.Text = m_Zaduzenje.MEM_IDENTIFICATION
            txtDescription.Text = m_Zaduzenje.DESCRIPTION
            txtPOZIV_NA_BROJ.Text = m_Zaduzenje.POZIV_NA_BROJ
            lblClanarinaTip.Text = m_Zaduzenje.MTY_NAZIV
            lblContact.Text = m_Zaduzenje.ContactName
            datDatumValjanosti.Value = m_Zaduzenje.DATUM_VALUTE
            datDatumZaduzenja.Value = m_Zaduzenje.DATE_ZADUZENJA
            datDatumStart.Value = m_Zaduzenje.DATE_PERIOD_START
            datDatumStop.Value = m_Zaduzenje.DATE_PERIOD_STOP
            neIznos.Value = m_Zaduzenje.IZNOS

            lblType.Text = m_Zaduzenje.TIP_NAZIV
            ' The caption shows the record ID; for example, ID 57 gives the details caption
            ' followed by "   ID=57".
            Me.Text = var_MEM_Zaduzenje_Details & "   ID=" & m_Zaduzenje.ID.ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies only the editable controls (description, reference, four dates, amount) into
    ''' m_Zaduzenje. Member, contact, type and membership-type fields come from the pickers instead.
    ''' Save, LoadClanskaIskaznica and SetOpis call it so the record is current before it is stored
    ''' or before its reference and description are rebuilt.
    ''' </summary>
    Public Sub SetData()
        
        Try
            m_Zaduzenje.DESCRIPTION = txtDescription.Text
            m_Zaduzenje.POZIV_NA_BROJ = txtPOZIV_NA_BROJ.Text
            m_Zaduzenje.DATE_ZADUZENJA = CDate(datDatumZaduzenja.Value)
            m_Zaduzenje.DATUM_VALUTE = CDate(datDatumValjanosti.Value)
            m_Zaduzenje.DATE_PERIOD_START = CDate(datDatumStart.Value)
            m_Zaduzenje.DATE_PERIOD_STOP = CDate(datDatumStop.Value)
            m_Zaduzenje.IZNOS = CDbl(neIznos.Value)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the description, the contact label and the membership type label. The reference
    ''' text, card label, type label, dates and amount keep their values until they are overwritten.
    ''' </summary>
    Public Sub ClearAllTextBoxes()

        txtDescription.Text = ""
        lblContact.Text = ""
        lblClanarinaTip.Text = ""

    End Sub
    Public Sub SetGUI_ReadOnlyMode()

        ActiveControl = btnListContacts

        PonistiToolStripMenuItem.Enabled = False

        ' In read-only mode pan3 shrinks so Pan4 shows beside it with a 5-pixel gap; for example,
        ' with panMain 800 wide and Pan4 200 wide, pan3 becomes 595 wide.
        pan3.Size = New System.Drawing.Size(panMain.Width - Pan4.Width - 5, panMain.Height)
        Pan4.Visible = True

        btnListClanarinaTip.Visible = False
        btnListContacts.Visible = False
        btnList_CLANSKA_ISKAZNICA.Visible = False

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanosti, False)
        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumZaduzenja, False)
        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumStart, False)
        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumStop, False)

        Call SET_GUI_TEXTBOX(txtDescription, False, False, False)
        Call SET_GUI_TEXTBOX(txtPOZIV_NA_BROJ, False, False, False)

        Call SET_GUI_NUMERIC_EDITOR(neIznos, False, True, 2)


    End Sub
    ''' <summary>
    ''' Edit mode hides Pan4 and gives pan3 the whole main panel. Of the pickers, only the card
    ''' picker is shown. The membership type picker stays hidden until LoadClanskaIskaznica finds a
    ''' card with HAVE_OPTION_1.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        PonistiToolStripMenuItem.Enabled = True

        pan3.Size = panMain.Size
        Pan4.Visible = False
        btnListClanarinaTip.Visible = False
        btnListContacts.Visible = False
        btnList_CLANSKA_ISKAZNICA.Visible = True


        btnEdit.Visible = False

        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumValjanosti, True)
        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumZaduzenja, True)
        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumStart, True)
        Call SET_GUI_FORM_CALENDAR_COMBO(datDatumStop, True)


        Call SET_GUI_TEXTBOX(txtDescription, True, False, False)
        Call SET_GUI_TEXTBOX(txtPOZIV_NA_BROJ, True, False, False)

        Call SET_GUI_NUMERIC_EDITOR(neIznos, True, True, 2)
        ActiveControl = btnList_CLANSKA_ISKAZNICA

    End Sub
    ''' <summary>
    ''' The checks run in order, and only the first failure is shown and given focus. A member is
    ''' missing only when MEM_ID is 0 and CONTACT_ID is also empty, so a contact alone is enough.
    ''' The amount, description and reference are not checked. Any exception shows an error and
    ''' returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
       
        Try
            Dim IsOK As Boolean = True
            Dim errMsg As String = ""
            If m_Zaduzenje.MEM_ID = 0 And m_Zaduzenje.CONTACT_ID.Equals(System.Guid.Empty) Then
                errMsg = "Odaberite člana!"
                btnListContacts.Focus()
                IsOK = False
            ElseIf datDatumZaduzenja.Value Is Nothing OrElse datDatumZaduzenja.Value.Equals(DBNull.Value) Then
                errMsg = "Unesite datum zaduzenja!"
                datDatumZaduzenja.Focus()
                IsOK = False
            ElseIf datDatumValjanosti.Value Is Nothing OrElse datDatumValjanosti.Value.Equals(DBNull.Value) Then
                errMsg = "Unesite datum valjanosti!"
                datDatumValjanosti.Focus()
                IsOK = False
            ElseIf datDatumStart.Value Is Nothing OrElse datDatumStart.Value.Equals(DBNull.Value) Then
                errMsg = "Unesite datum pocetka!"
                datDatumStart.Focus()
                IsOK = False
            ElseIf datDatumStop.Value Is Nothing OrElse datDatumStop.Value.Equals(DBNull.Value) Then
                errMsg = "Unesite datum kraja!"
                datDatumStop.Focus()
                IsOK = False
            End If

            If Not IsOK And errMsg <> "" Then MessageBox.Show(errMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return IsOK

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The global title and type lists are fetched with action 413 when either one is missing. If
    ''' that fetch fails, an error is shown but the requested mode is still applied.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        
        Try
            m_mode = mode

            If G_MEMBERSHIPS_TITLES Is Nothing Or G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim _DB_Get As New frm_BASE_DB_Get
                _DB_Get.SetAction(413, Nothing)
                _DB_Get.ShowDialog()
                If Not _DB_Get.isOK Then MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _DB_Get.Dispose()
            End If


            ' An insert starts from a fresh record in edit layout. The charge date is now and the
            ' due date is now plus FIN_BILL_VALUTA days; for example, with 15 the due date is 15
            ' days from now.
            If m_mode = 3 Then 'INSERT
                ClearAllTextBoxes()
                m_Zaduzenje = New MEM_Zaduzenja
                Me.Text = var_MEM_Zaduzenje_Insert
                SetGUI_EditMode()
                datDatumZaduzenja.Value = Now
                datDatumValjanosti.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            ElseIf m_mode = 2 Then  'DETAIL
                SetGUI_ReadOnlyMode()
            ElseIf m_mode = 1 Then 'EDIT
                SetGUI_EditMode()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rereads the record by m_Zaduzenje.ID and hands it to LoadData, which also puts the form back
    ''' in read-only mode. On failure the error is shown and the controls keep their current values.
    ''' </summary>
    Public Sub RefreshData()

      
        Try

            Dim _DB_Get As New frm_BASE_DB_Get
            _DB_Get.SetAction(421, m_Zaduzenje.ID) ' GET_ZADUZENJE_BY_ID
            _DB_Get.ShowDialog()
            If _DB_Get.isOK Then
                Me.LoadData(CType(_DB_Get.ResObj, MEM_Zaduzenja))
            Else
                MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _DB_Get.Dispose()
            
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "KEY DOWN"
    ''' <summary>
    ''' Escape closes the form, and FormClosing may then ask for confirmation. F6 works only from
    ''' read-only mode, while F9 and F5 work only outside it. All other keys go to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            'BTN EDIT
            If m_mode <> 2 Then Exit Sub
            Call btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            'F9 ili F5 BTN SAVE
            If m_mode = 2 Then Exit Sub
            Call btnSave_Click(Nothing, Nothing)
        Else
            Call ShowPrecaci(e)
        End If

    End Sub

#End Region

#Region "EVENTS CONTACT"

    ''' <summary>
    ''' On OK the chosen contact's name and ID are written to the record and the label. MEM_ID is
    ''' left as it was.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try

            Dim uctrlList As New DRATATO.frm_BASE_ContactList(True, False)
            If uctrlList.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Zaduzenje.ContactName = uctrlList.CHOSED_CONTACT_NAME
                lblContact.Text = uctrlList.CHOSED_CONTACT_NAME
                m_Zaduzenje.CONTACT_ID = uctrlList.CHOSED_CONTACT_ID
            End If
            uctrlList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click

        Try
            ' The contact detail opens only when a contact is set. Any error is ignored.
            If Not m_Zaduzenje.CONTACT_ID.Equals(System.Guid.Empty) Then
                Dim _contact As DRATATO.BASE_Contact = ShowContactDetail(m_Zaduzenje.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "EVENTS"


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' In read-only mode this handler only switches to edit mode, and only for an
        ' administrator. Everyone else gets a message.
        If m_mode = 2 Then
            If G_Korisnik_Logged.IsAdmin Then SetMode(1) Else MessageBox.Show("Korisnik nije administrator!" & vbNewLine & " Za mjenjanje parametara artikla obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        
        Try

            ' The record is validated, then the controls are copied into it. Mode 3 inserts
            ' (action 423) and any other mode updates (action 424). On success, ResObj is taken as
            ' the record ID, IsChanged is set and the record is reloaded, which ends in read-only
            ' mode.
            If ValidateFields() = False Then Exit Sub
            Call SetData()

            Dim _DB_Get As New frm_BASE_DB_Get
            If m_mode = 3 Then 'INSERT NEW 

                _DB_Get.SetAction(423, m_Zaduzenje) ' INSERT_NEW_ZADUZENJE
            Else
                _DB_Get.SetAction(424, m_Zaduzenje) 'EDIT_ZADUZENJE 
            End If

            _DB_Get.ShowDialog()

            If _DB_Get.isOK Then
                m_Zaduzenje.ID = CInt(_DB_Get.ResObj)
                IsChanged = True
                RefreshData()
            Else
                MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _DB_Get.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
       
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Switches from read-only to edit mode and rebuilds the layout. Unlike the Save handler's
        ' mode-2 path, this one does not check for an administrator.
        If m_mode = 2 Then
            m_mode = 1
            Call SetMode(m_mode)
        Else

        End If
    End Sub
    ''' <summary>
    ''' Action 425 returns a DataTable for this charge's ID. ShowReportPreview decides the output.
    ''' When it is set, the report is rendered into the preview form's viewer and shown. Otherwise
    ''' it goes into a standalone LocalReport that is sent to BASE_PrintReport. In both cases
    ''' nothing is output if FIN_ISPIS_Uplatnice returns False.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim _filter As New BASE_FILTER
            _filter.ZADUZENJE_ID = m_Zaduzenje.ID

            Dim _DB_Get As New frm_BASE_DB_Get
            _DB_Get.SetAction(425, _filter) 'GET_HUB_FOR_PRINT

            _DB_Get.ShowDialog()
            If _DB_Get.isOK Then
                Dim _Data As DataTable = CType(_DB_Get.ResObj, DataTable)

                Dim _report As New frm_Report
                If My.Settings.ShowReportPreview Then
                    If _report.FIN_ISPIS_Uplatnice(_report.rptViewer.LocalReport, _Data, False) Then
                        _report.ShowDialog()
                    End If
                Else
                    Dim _localReport As New Microsoft.Reporting.WinForms.LocalReport
                    If _report.FIN_ISPIS_Uplatnice(_localReport, _Data, False) Then
                        Dim _printReport As New BASE_PrintReport
                        _printReport.PrintReport(_localReport, 1, "", "")
                    End If
                End If
                _report.Dispose()

            Else
                MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _DB_Get.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only for administrators. Action 416 loads a DataTable for this charge's ID and shows it in
    ''' frm_MEM_History.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            If G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Samo administrator ima ovlasti pokretanja ove opcije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim _DB_Get As New frm_BASE_DB_Get
            _DB_Get.SetAction(416, m_Zaduzenje.ID) 'DOC_GET_LIST_HISTORY_BY_ZADUZENJE_ID
            _DB_Get.ShowDialog()

            If _DB_Get.isOK Then
                Dim _frm As New frm_MEM_History
                _frm.LoadDATA(CType(_DB_Get.ResObj, DataTable))
                _frm.ShowDialog()
            Else
                MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            _DB_Get.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        
    End Sub
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            ' Copies the text of the control the context menu was opened on. Passing False to
            ' SetDataObject means the text does not stay on the clipboard after the application
            ' exits. Errors, such as a menu with no source control, are ignored.
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim contextMenu As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(contextMenu.SourceControl.Text, False)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PonistiToolStripMenuItem.Click

    End Sub
    Sub New()
        InitializeComponent()
        ' Static captions are applied right after the controls are created, before any caller runs
        ' LoadData or SetMode.
        LoadStaticStrings()
    End Sub

    Private Sub btnPosjete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim _Filter As New BASE_FILTER
            _Filter.INDEX = 0
            _Filter.CLANSKA_ISKAZNICA_ID = m_Zaduzenje.MEM_ID
            _Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = m_Zaduzenje.MEM_IDENTIFICATION
            ' The visits list covers the card from the first day of the current month to now; for
            ' example, on 17 March at 14:00 the range is 1 March 00:00 to 17 March 14:00.
            _Filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            _Filter.DateTo = Now
            Dim _frm As New frm_UI_ULAZI_IZLAZI_Lista(_Filter)
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnList_CLANSKA_ISKAZNICA_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click
        Try
            ' Without the membership licence flag the card picker does not open. A card is loaded
            ' only when the dialog returns OK with a positive ID.
            If Not G_LicenceStruct.IS_Clanarine_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim _frm As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, System.Guid.Empty, "", False, "", False, False) '5=SEARCH_MEMBERSHIP_CARD
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frm.CHOSED_ID > 0 Then LoadClanskaIskaznica(_frm.CHOSED_ID)
            End If

           
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Sets the charge type on the record and its label. Type 1 keeps its amount because
    ''' LoadClanskaIskaznica takes the amount for that type from the membership card.
    ''' </summary>
    Public Sub SetType(ByVal _ID As Integer, ByVal _NAZIV As String, ByVal _IZNOS As Double)
        Try
            m_Zaduzenje.TIP_ID = _ID
            m_Zaduzenje.TIP_NAZIV = _NAZIV
            lblType.Text = m_Zaduzenje.TIP_NAZIV
            ' For types other than 1, the stored amount is replaced with _IZNOS before the editor
            ' shows IZNOS.
            If m_Zaduzenje.TIP_ID <> 1 Then

                m_Zaduzenje.IZNOS = _IZNOS

            End If
            neIznos.Value = m_Zaduzenje.IZNOS
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadClanskaIskaznica(ByVal iID As Integer)

        ' Any exception ends the method with an error message. Fields and labels already assigned
        ' keep their new values.
        Try
            ' Card ID 0 changes nothing.
            If iID = 0 Then Exit Sub

            ' The card's identification, contact and membership type are copied into both the
            ' labels and the record, replacing any contact chosen earlier.
            Dim ObjClanskaIskaznica As New MEM_MembershipCard(iID)
            lblCLANSKA_ISKAZNICA.Text = ObjClanskaIskaznica.IDENTIFICATION
            lblContact.Text = ObjClanskaIskaznica.ContactName

            m_Zaduzenje.MEM_ID = ObjClanskaIskaznica.ID
            m_Zaduzenje.MEM_MTY_ID = ObjClanskaIskaznica.TYPE_ID
            m_Zaduzenje.MEM_IDENTIFICATION = ObjClanskaIskaznica.IDENTIFICATION
            m_Zaduzenje.CONTACT_ID = ObjClanskaIskaznica.CONTACT_ID
            m_Zaduzenje.ContactName = ObjClanskaIskaznica.ContactName
            m_Zaduzenje.MTY_NAZIV = ObjClanskaIskaznica.TYPE
            lblClanarinaTip.Text = m_Zaduzenje.MTY_NAZIV

            ' For type 1 the amount comes from the card, and the period is computed from the
            ' card's validity and the membership type's TRAJANJE.
            If m_Zaduzenje.TIP_ID = 1 Then
                neIznos.Value = ObjClanskaIskaznica.IZNOS
                'Kod zaduzenja clanarine znas tocan period koji dodajes

                If G_POSTAVKE_MEMBERSHIP Is Nothing Then
                    ' Membership settings are fetched with action 413 if they are not loaded. If
                    ' they are still missing, the next line raises and the Catch reports it.
                    Dim _DB_Get As New frm_BASE_DB_Get
                    _DB_Get.SetAction(413, Nothing)
                    _DB_Get.ShowDialog()
                    If Not _DB_Get.isOK Then MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    _DB_Get.Dispose()
                End If

                Dim _CLANARINE_TIP As New MEM_ClanarinaTip(ObjClanskaIskaznica.TYPE_ID)
                Dim _startDate As Date
                ' With ZATVARANJA_PERIOD_START_NOW, the period starts now. Otherwise it starts the
                ' day after the card's validity ends, or now when the validity is Date.MinValue;
                ' for example, validity 30 June gives a start of 1 July.
                If G_POSTAVKE_MEMBERSHIP.ZATVARANJA_PERIOD_START_NOW Then
                    _startDate = Now
                Else
                    'Jel postoji validnost ?
                    If ObjClanskaIskaznica.DATE_VALIDITY.Equals(Date.MinValue) Then
                        _startDate = Now
                    Else
                        _startDate = ObjClanskaIskaznica.DATE_VALIDITY.AddDays(1)
                    End If
                End If

                _startDate = DateToMinHour(_startDate)
                datDatumStart.Value = _startDate

                Dim _stopDATE As Date
                ' 30 means one calendar month and 365 means one calendar year; any other value
                ' adds that many days. One day is then taken off so the period is inclusive: 15
                ' Jan with 30 gives 15 Feb, then 14 Feb; 1 Mar with 7 gives 8 Mar, then 7 Mar.
                ' With 0 the stop date is not later than the start, so stop equals start.
                If _CLANARINE_TIP.TRAJANJE = 30 Then
                    _stopDATE = _startDate.AddMonths(1)
                ElseIf _CLANARINE_TIP.TRAJANJE = 365 Then
                    _stopDATE = _startDate.AddYears(1)
                Else
                    _stopDATE = _startDate.AddDays(_CLANARINE_TIP.TRAJANJE)
                End If

                If _stopDATE > _startDate Then _stopDATE = _stopDATE.AddDays(-1)
                datDatumStop.Value = _stopDATE
            Else
                ' For types other than 1, the amount stays as the record holds it (for example,
                ' set by SetType), and all four dates are set to now.
                neIznos.Value = m_Zaduzenje.IZNOS
                datDatumZaduzenja.Value = Now
                datDatumStart.Value = Now
                datDatumStop.Value = Now
                datDatumValjanosti.Value = Now
            End If

            ' The final control values, including the computed dates, are copied into the record
            ' first, because SetPozivNaBroj and SetOpisZaduzenja build the reference and
            ' description from the record. The results are then written back to the text boxes.
            Call SetData()

            m_Zaduzenje.SetPozivNaBroj()
            m_Zaduzenje.SetOpisZaduzenja()
            txtDescription.Text = m_Zaduzenje.DESCRIPTION
            txtPOZIV_NA_BROJ.Text = m_Zaduzenje.POZIV_NA_BROJ
            ActiveControl = datDatumZaduzenja
            ' The membership type picker is only ever shown here. It stays visible for later cards
            ' until the next SetGUI call hides it.
            If ObjClanskaIskaznica.HAVE_OPTION_1 Then
                btnListClanarinaTip.Visible = True
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub lblCLANSKA_ISKAZNICA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCLANSKA_ISKAZNICA.Click
        Try
            ' Opens the detail of the card stored in MEM_ID. Any error is ignored.
            Dim iID As Integer = m_Zaduzenje.MEM_ID
            ShowMembershipCardlDetail(iID)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnPlacanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlacanja.Click


        Try
            ' The payments list receives the current record. If it reports a change, this form is
            ' marked changed and reloads the record from the database.
            Dim _frm As New frm_FIN_ZatvaranjaLista(m_Zaduzenje)
            _frm.ShowDialog()
            If _frm.IsChanged Then
                IsChanged = True
                RefreshData()
            End If
            _frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListClanarinaTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListClanarinaTip.Click

        Try

            Dim _frm As New frm_MEM_ClanarinaTipLista(True)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Runs only when the dialog returns OK with an active grid row. The record's
                ' membership type and the amount are replaced, then the reference is rebuilt.
                ' SetOpis rebuilds the description and the reference again, provided the form is
                ' loaded and not read-only.
                If Not _frm.grdImputs.ActiveRow Is Nothing Then
                    m_Zaduzenje.MTY_NAZIV = _frm.CHOSED_NAME
                    m_Zaduzenje.MEM_MTY_ID = _frm.CHOSED_ID
                    lblClanarinaTip.Text = _frm.CHOSED_NAME
                    neIznos.Value = _frm.CHOSED_IZNOS
                    Call SetData()
                    m_Zaduzenje.SetPozivNaBroj()
                    txtPOZIV_NA_BROJ.Text = m_Zaduzenje.POZIV_NA_BROJ
                    SetOpis()

                End If

            End If
            _frm.Dispose()
           
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
    
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel works only in edit or insert mode and asks for confirmation first.
            If Not m_mode = 1 And Not m_mode = 3 Then Exit Sub
            If MessageBox.Show("Izlaz iz izmjene radnje bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                If m_mode = 1 Then
                    ' The edit is reverted by reloading the stored charge read-only.
                    Call RefreshData()
                Else
                    ' Setting mode 2 before Close makes FormClosing let the form go without asking
                    ' a second time.
                    m_mode = 2
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Sub SetOpis()
      
        Try
            ' Does nothing before Load finishes or in read-only mode. Otherwise it repeats the
            ' rebuild done at the end of LoadClanskaIskaznica. Any exception is ignored.
            If Not m_FORM_LOADED Or m_mode = 2 Then Exit Sub
            Call SetData()
            m_Zaduzenje.SetPozivNaBroj()
            m_Zaduzenje.SetOpisZaduzenja()
            txtDescription.Text = m_Zaduzenje.DESCRIPTION
            txtPOZIV_NA_BROJ.Text = m_Zaduzenje.POZIV_NA_BROJ
         
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only changes to the validity date and the start date rebuild the description and reference.
    ''' Editing the charge date or the stop date does not.
    ''' </summary>
    Private Sub datDatumValjanosti_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datDatumValjanosti.ValueChanged, datDatumStart.ValueChanged
        Call SetOpis()
    End Sub
    Private Sub btnSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
        Try
            Dim _filter As New BASE_FILTER
            _filter.ZADUZENJE_ID = m_Zaduzenje.ID

            Dim _DB_Get As New frm_BASE_DB_Get
            ' Uses the same action 425 data as printing, but renders with True as the third
            ' argument. DisplayName is set to the reference number, which then names the exported
            ' file.
            _DB_Get.SetAction(425, _filter) 'GET_HUB_FOR_PRINT

            _DB_Get.ShowDialog()
            If _DB_Get.isOK Then
                Dim _Data As DataTable = CType(_DB_Get.ResObj, DataTable)

                Dim _report As New frm_Report
                Dim _localReport As New Microsoft.Reporting.WinForms.LocalReport

                'snimanje liste u temp direktorij
                Dim path As String = System.IO.Path.GetTempPath

                If _report.FIN_ISPIS_Uplatnice(_localReport, _Data, True) Then

                    _localReport.DisplayName = m_Zaduzenje.POZIV_NA_BROJ

                    Dim _printreport As New BASE_PrintReport
                    _printreport.PrintReport(_localReport, 0, path, "")

                    ' The attachment path is the temp folder plus DisplayName plus ".PDF". For
                    ' example, with temp folder C:\Temp\ and reference R15 this gives
                    ' C:\Temp\R15.PDF, which the next line turns into C:\\Temp\\R15.PDF.
                    path = path & _localReport.DisplayName & ".PDF"
                    path = path.Replace("\", "\\")
                    Dim _mapi As New BASE_MAPI
                    _mapi.AddAttachment(path)
                    ' A recipient is added only when GetBillMail returns a non-empty address;
                    ' otherwise the mail window opens without one. The subject and body come from
                    ' SetControlStatic with the default texts shown.
                    Dim memMail As String = m_Zaduzenje.GetBillMail
                    If Not memMail.Equals("") Then _mapi.AddRecipientTo(memMail)
                    _mapi.SendMailPopup(SetControlStatic("Članarina", "MEM_MAIL_HUB_TITLE", False), SetControlStatic("Poštovani, " & vbNewLine & "dokument je u privitku mail -a." & vbNewLine & "Lijep pozdrav", "MEM_MAIL_HUB_MESSAGE", False))

                End If

            Else
                MessageBox.Show(_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _DB_Get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

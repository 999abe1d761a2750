' Lets the user view and edit the local settings held in the global G_Postavke_LOCAL and save them
' to the configuration file. On load, LoadData copies the picker-backed fields and a few flags
' into the private working object m_PostavkeLocal. It then fills the labels, checkboxes, combo and
' numeric editor, some from that copy and some straight from the global. The list and file
' pickers, the context-menu clear item and some CheckedChanged handlers then change only
' m_PostavkeLocal and the labels, leaving the global untouched. OK runs SetData, which copies the
' working object and the current control states back into the global, and then serializes the
' whole global to disk; Cancel only sets the dialog result, so nothing is written back.
Imports Infragistics.Win
Imports System.Windows.Forms
Imports System
Imports DRATATO
Public Class frm_ADMIN_LOCAL_SERVIS_ORIG


    ''' <summary>
    ''' When this holds 2 the context-menu clear item returns at once, leaving every label and its
    ''' setting as they are.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Working copy of the settings that are chosen through lists or file dialogs or that have
    ''' CheckedChanged handlers. It is created in LoadData, changed by the handlers below, and
    ''' copied into G_Postavke_LOCAL only by SetData, so closing without OK discards its edits.
    ''' </summary>
    Private m_PostavkeLocal As BASE_Postavke_Local

    ''' <summary>
    ''' Strings, controls and data are loaded before the colours and GUI helpers are applied, so
    ''' every value shown has already been read from the settings when the form is styled.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_LABEL_VALUE(lblFactureStatus, False)
        SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        SET_GUI_LABEL_VALUE(lblOperacijaStatus, False)
        SET_GUI_LABEL_VALUE(lblSER_PREDLOZAK_NALOG, False)
        SET_GUI_LABEL_VALUE(lblSER_PREDLOZAK_PRIMKA, False)
        SET_GUI_LABEL_VALUE(lblUserAssigned, False)
        SET_GUI_LABEL_VALUE(lblNalogType, False)
        SET_GUI_LABEL_VALUE(lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE, False)

        SET_GUI_NUMERIC_EDITOR(numSER_OFFSET_DATE_PLAN_END, True, False, 2)

        ' Caps the form at the primary screen's usable height: a 900-pixel form on an 860-pixel
        ' working area becomes 860 high; width and position are left alone.
        If Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then Me.Height = Screen.PrimaryScreen.WorkingArea.Height

    End Sub
    ''' <summary>
    ''' Escape closes the form without calling SetData, so unsaved edits are dropped; every other
    ''' key is passed on to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Has an empty body, yet the Load handler still calls it before LoadData.
    ''' </summary>
    Public Sub LoadControls()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub LoadStaticStrings()
        Try

            Me.Text = "Lokalne postavke - RADNI NALOZI"


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub ClearAllTextBoxes()
    End Sub
    ''' <summary>
    ''' Label-backed values are shown from the working copy, while most checkboxes and the numeric
    ''' editor read G_Postavke_LOCAL directly, because SetData reads those controls back rather than
    ''' the copy.
    ''' </summary>
    Public Sub LoadData()
        Try

            ' This must be assigned before any checkbox is set below. Setting Checked can raise
            ' CheckedChanged, and those handlers write into m_PostavkeLocal, a copy of the fields
            ' that SetData hands back on OK.
            m_PostavkeLocal = New BASE_Postavke_Local With {.SER_DEFAULT_NALOG_STATUS = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS, .SER_DEFAULT_NALOG_STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID,
                .SER_DEFAULT_NALOG_VRSTA = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA, .SER_DEFAULT_NALOG_VRSTA_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID,
                .SER_DEFAULT_NALOG_SERVISER = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER, .SER_DEFAULT_NALOG_SERVISER_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID,
                .SER_DEFAULT_OPERACIJA_STATUS = G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS, .SER_DEFAULT_OPERACIJA_STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS_ID,
                .SALON_DEFAULT_FACTURED_STATUS = G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS, .SALON_DEFAULT_FACTURED_STATUS_ID = G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID,
                .SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = G_Postavke_LOCAL.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE, .SER_PREDLOZAK_NALOG = G_Postavke_LOCAL.SER_PREDLOZAK_NALOG,
                .SER_PREDLOZAK_PRIMKA = G_Postavke_LOCAL.SER_PREDLOZAK_PRIMKA, .SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT,
                .SER_CHECK_CONTACT_DATA_MAIL = G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL, .SER_CHECK_CONTACT_DATA_MOB = G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB,
                .NALOG_AUTO_PRINT_AND_CLOSE = G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE, .NALOZI_AUTO_OPEN = G_Postavke_LOCAL.NALOZI_AUTO_OPEN,
                .SER_ISPIS_KORISNIK_INDEX = G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX}

            lblNalogStatus.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS

            lblOperacijaStatus.Text = m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS

            lblSER_PREDLOZAK_NALOG.Text = m_PostavkeLocal.SER_PREDLOZAK_NALOG
            lblSER_PREDLOZAK_PRIMKA.Text = m_PostavkeLocal.SER_PREDLOZAK_PRIMKA

            lblNalogType.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA
            lblUserAssigned.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER

            lblFactureStatus.Text = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS

            ' Only the status ID is stored for this setting, so its text is looked up from the ID
            ' each time the form loads instead of being kept beside it.
            lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Text = GetServiceStatusByID(m_PostavkeLocal.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE)

            ' These two values also land in the working copy, but SetData saves them from the
            ' checkboxes, so the checkbox state at OK time is what counts.
            cb_NALOG_CLOSE_AFTER_FACTURE.Checked = m_PostavkeLocal.NALOG_AUTO_PRINT_AND_CLOSE

            cb_NALOZI_AUTO_OPEN.Checked = m_PostavkeLocal.NALOZI_AUTO_OPEN

            ' Setting Checked here raises the CheckedChanged handler, which writes the same value
            ' back into the working copy; later clicks keep the copy in step.
            cbShow_SM_ReportPreview.Checked = m_PostavkeLocal.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT

            ' An exception on any line in this Try jumps to the Catch and skips every assignment
            ' after it, so those controls keep the values they had before loading.
            Me.cmbIspisKorisnik.SelectedIndex = m_PostavkeLocal.SER_ISPIS_KORISNIK_INDEX

            cb_NALOG_NO_PRICE.Checked = G_Postavke_LOCAL.NALOG_NO_PRICE
            cb_NALOG_PRIMKA_A5.Checked = G_Postavke_LOCAL.NALOG_PRIMKA_A5

            cb_SER_TRANSFER_DATA_TO_BILL_DESC.Checked = G_Postavke_LOCAL.SER_TRANSFER_DATA_TO_BILL_DESC
            cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Checked = G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER

            cb_SER_ISPIS_SIFRA.Checked = G_Postavke_LOCAL.SER_ISPIS_SIFRA
            cb_SER_MAXIMIZE_NALOG.Checked = G_Postavke_LOCAL.SER_MAXIMIZE_NALOG
            cb_SER_SET_LOGED_USER_AS_ASSIGNED.Checked = G_Postavke_LOCAL.SER_SET_LOGED_USER_AS_ASSIGNED
            cb_SER_OPERACIJE_GROUP_BY_NALOG.Checked = G_Postavke_LOCAL.SER_OPERACIJE_GROUP_BY_NALOG
            cbSER_CHECK_CONTACT_DATA_MOB.Checked = G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB
            cbSER_CHECK_CONTACT_DATA_MAIL.Checked = G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL

            numSER_OFFSET_DATE_PLAN_END.Value = G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END
            cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Checked = G_Postavke_LOCAL.SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC
            cbSER_ASK_ARTICAL_PRINT_ON_BACK.Checked = G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK
            cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Checked = G_Postavke_LOCAL.SER_ALLOW_SAVE_WITHOUT_DESCRIPTION
            cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Checked = G_Postavke_LOCAL.SER_PRINT_SATI_MATER_ON_SER_PRIMKA


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Writes back in two ways: fields edited through pickers and CheckedChanged handlers come from
    ''' m_PostavkeLocal, all others straight from the controls. A setting must be copied from the
    ''' place where its edits are kept, or changes to it are lost on OK.
    ''' </summary>
    Public Sub SetData()
        Try

            G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MAIL
            G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MOB
            G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER
            G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER_ID

            G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS
            G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS_ID

            G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA = m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA
            G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID = m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA_ID

            G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS = m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS
            G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS_ID = m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS_ID
            G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS
            G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS_ID
            G_Postavke_LOCAL.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = m_PostavkeLocal.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE
            G_Postavke_LOCAL.SER_PREDLOZAK_NALOG = m_PostavkeLocal.SER_PREDLOZAK_NALOG
            G_Postavke_LOCAL.SER_PREDLOZAK_PRIMKA = m_PostavkeLocal.SER_PREDLOZAK_PRIMKA
            G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = m_PostavkeLocal.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT

            ' The index is saved from the combo, not from the working copy, so a selection change
            ' needs no handler.
            G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = cmbIspisKorisnik.SelectedIndex

            G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE = cb_NALOG_CLOSE_AFTER_FACTURE.Checked
            G_Postavke_LOCAL.NALOZI_AUTO_OPEN = cb_NALOZI_AUTO_OPEN.Checked
            G_Postavke_LOCAL.NALOG_NO_PRICE = cb_NALOG_NO_PRICE.Checked
            G_Postavke_LOCAL.NALOG_PRIMKA_A5 = cb_NALOG_PRIMKA_A5.Checked
            G_Postavke_LOCAL.SER_TRANSFER_DATA_TO_BILL_DESC = cb_SER_TRANSFER_DATA_TO_BILL_DESC.Checked
            G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER = cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Checked
            G_Postavke_LOCAL.SER_ISPIS_SIFRA = cb_SER_ISPIS_SIFRA.Checked
            G_Postavke_LOCAL.SER_OPERACIJE_GROUP_BY_NALOG = cb_SER_OPERACIJE_GROUP_BY_NALOG.Checked
            G_Postavke_LOCAL.SER_MAXIMIZE_NALOG = cb_SER_MAXIMIZE_NALOG.Checked
            G_Postavke_LOCAL.SER_SET_LOGED_USER_AS_ASSIGNED = cb_SER_SET_LOGED_USER_AS_ASSIGNED.Checked

            ' CInt rounds half to even, so an editor value of 2.5 is stored as 2 and 3.5 as 4.
            G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END = CInt(Me.numSER_OFFSET_DATE_PLAN_END.Value)
            G_Postavke_LOCAL.SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC = cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Checked
            G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK = cbSER_ASK_ARTICAL_PRINT_ON_BACK.Checked
            G_Postavke_LOCAL.SER_ALLOW_SAVE_WITHOUT_DESCRIPTION = cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Checked
            G_Postavke_LOCAL.SER_PRINT_SATI_MATER_ON_SER_PRIMKA = cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Checked


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' Only sets the dialog result; SetData is not called, so the global settings and the file
        ' stay as they were.
        Me.DialogResult = DialogResult.Cancel
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SetData must run first so the file gets the new values. It traps its own errors, so
            ' the save below still runs when copying stopped part way, writing whatever had been
            ' copied so far.
            SetData()
            ' The path is a plain concatenation with no separator added, so G_ApplicationPath must
            ' end with one or G_ConfigFile must start with one.
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Picks the default NALOG type. An OK result with CHOSED_ID above 0 replaces name and ID
    ''' together; a cancelled dialog or an ID of 0 or less keeps the current choice.
    ''' </summary>
    Private Sub btnListNalogType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNalogType.Click
        Try
            Dim uctrKupacLista As New frm_SER_VrstaLista_ORG(True, True)
            Dim result As DialogResult = uctrKupacLista.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If uctrKupacLista.CHOSED_ID > 0 Then
                    m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA = uctrKupacLista.CHOSED_NAME
                    lblNalogType.Text = uctrKupacLista.CHOSED_NAME
                    m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA_ID = uctrKupacLista.CHOSED_ID
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the default NALOG status; name and ID are set as a pair so SetData copies a
    ''' matching name and ID.
    ''' </summary>
    Private Sub btnListNalogStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListNalogStatus.Click
        Try
            Dim uctrKupacLista As New frm_SER_StatusLista(True, False, False)
            Dim result As DialogResult = uctrKupacLista.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If uctrKupacLista.CHOSED_ID > 0 Then
                    m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS = uctrKupacLista.CHOSED_NAME
                    lblNalogStatus.Text = uctrKupacLista.CHOSED_NAME

                    m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS_ID = uctrKupacLista.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the default assigned user; this list reports CHOSED_USER and CHOSED_USER_ID instead of
    ''' the CHOSED_NAME and CHOSED_ID used by the status and type lists.
    ''' </summary>
    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim uctrKupacLista As New frm_BASE_UserList_1(True, True, False)
            Dim result As DialogResult = uctrKupacLista.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If uctrKupacLista.CHOSED_USER_ID > 0 Then

                    m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER = uctrKupacLista.CHOSED_USER
                    lblUserAssigned.Text = uctrKupacLista.CHOSED_USER
                    m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER_ID = uctrKupacLista.CHOSED_USER_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of whichever control opened the context menu. The False argument keeps the
    ''' data off the clipboard after the program exits, and any failure is ignored without a
    ''' message.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim mnu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim MyMnu_Cms As ContextMenuStrip = CType(mnu.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(MyMnu_Cms.SourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the setting behind the label that was right-clicked, found by comparing the menu's
    ''' SourceControl with each label. IDs go to 0, which no picker here stores since each requires
    ''' an ID above 0, and names and paths become empty strings. A click on any other control
    ''' changes nothing.
    ''' </summary>
    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode = 2 Then Exit Sub

        Dim mnu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim MyMnu_Cms As ContextMenuStrip = CType(mnu.Owner, ContextMenuStrip)

        If MyMnu_Cms.SourceControl.Equals(lblNalogStatus) Then
            m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS_ID = 0
            m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS = ""
            lblNalogStatus.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS

        ElseIf MyMnu_Cms.SourceControl.Equals(lblNalogType) Then
            m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA_ID = 0
            m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA = ""
            lblNalogType.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA

        ElseIf MyMnu_Cms.SourceControl.Equals(lblUserAssigned) Then
            m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER_ID = 0
            m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER = ""
            lblUserAssigned.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER

        ElseIf MyMnu_Cms.SourceControl.Equals(lblSER_PREDLOZAK_NALOG) Then

            m_PostavkeLocal.SER_PREDLOZAK_NALOG = ""
            lblSER_PREDLOZAK_NALOG.Text = ""

        ElseIf MyMnu_Cms.SourceControl.Equals(lblSER_PREDLOZAK_PRIMKA) Then

            m_PostavkeLocal.SER_PREDLOZAK_PRIMKA = ""
            lblSER_PREDLOZAK_PRIMKA.Text = ""

        ElseIf MyMnu_Cms.SourceControl.Equals(lblOperacijaStatus) Then
            m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS_ID = 0
            m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS = ""

            lblOperacijaStatus.Text = ""

        ElseIf MyMnu_Cms.SourceControl.Equals(lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE) Then
            ' This setting keeps only an ID, so clearing it zeroes the ID and blanks the label
            ' text.
            m_PostavkeLocal.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = 0
            lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Keeps the working copy in step with the preview checkbox, since SetData saves this flag from
    ''' the copy rather than from the checkbox.
    ''' </summary>
    Private Sub cbShow_SM_ReportPreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShow_SM_ReportPreview.CheckedChanged
        Try
            m_PostavkeLocal.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = cbShow_SM_ReportPreview.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks SALON_DEFAULT_FACTURED_STATUS with the same OK and ID-above-0 rule as the other
    ''' pickers.
    ''' </summary>
    Private Sub btnListFactureStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListFactureStatus.Click
        Try
            Dim uctrKupacLista As New frm_SER_StatusLista(True, False, False)
            Dim result As DialogResult = uctrKupacLista.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If uctrKupacLista.CHOSED_ID > 0 Then

                    m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS = uctrKupacLista.CHOSED_NAME
                    lblFactureStatus.Text = uctrKupacLista.CHOSED_NAME
                    m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS_ID = uctrKupacLista.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the SER_PREDLOZAK_NALOG path. Paths longer than 100 characters are refused with a
    ''' message and the old value kept: a 101-character path is rejected, a 100-character one
    ''' accepted. Cancel keeps the old path, and errors are swallowed silently.
    ''' </summary>
    Private Sub btnSER_PREDLOZAK_NALOG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSER_PREDLOZAK_NALOG.Click
        Try
            Dim ofd As New OpenFileDialog()
            Dim Result As DialogResult = ofd.ShowDialog()
            If Result = DialogResult.OK Then
                If ofd.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                m_PostavkeLocal.SER_PREDLOZAK_NALOG = ofd.FileName
                lblSER_PREDLOZAK_NALOG.Text = ofd.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Picks the default operation status; this list is built with True as its second argument
    ''' where the other status pickers pass False, and the same ID-above-0 rule applies.
    ''' </summary>
    Private Sub btnListOperacijatatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOperacijatatus.Click
        Try

            Dim uctrKupacLista As New frm_SER_StatusLista(True, True, False)
            Dim result As DialogResult = uctrKupacLista.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If uctrKupacLista.CHOSED_ID > 0 Then

                    m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS = uctrKupacLista.CHOSED_NAME
                    lblOperacijaStatus.Text = uctrKupacLista.CHOSED_NAME
                    m_PostavkeLocal.SER_DEFAULT_OPERACIJA_STATUS_ID = uctrKupacLista.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the mobile check flag into the working copy, which is where SetData reads it from.
    ''' </summary>
    Private Sub cbSER_CHECK_CONTACT_DATA_MOB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSER_CHECK_CONTACT_DATA_MOB.CheckedChanged
        Try
            m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MOB = cbSER_CHECK_CONTACT_DATA_MOB.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the mail check flag into the working copy, which is where SetData reads it from.
    ''' </summary>
    Private Sub cbSER_CHECK_CONTACT_DATA_MAIL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSER_CHECK_CONTACT_DATA_MAIL.CheckedChanged
        Try
            m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MAIL = cbSER_CHECK_CONTACT_DATA_MAIL.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the SER_PREDLOZAK_NALOG picker, including the 100-character limit, for the
    ''' SER_PREDLOZAK_PRIMKA path.
    ''' </summary>
    Private Sub btnSER_PREDLOZAK_PRIMKA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSER_PREDLOZAK_PRIMKA.Click
        Try
            Dim ofd As New OpenFileDialog()
            Dim Result As DialogResult = ofd.ShowDialog()
            If Result = DialogResult.OK Then
                If ofd.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                m_PostavkeLocal.SER_PREDLOZAK_PRIMKA = ofd.FileName
                lblSER_PREDLOZAK_PRIMKA.Text = ofd.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the ID goes into the working copy; the label gets the chosen name for display, and
    ''' LoadData rebuilds that text from the ID the next time the form opens.
    ''' </summary>
    Private Sub btnListSALON_DEFAULT_STATUS_ID_QUERY_ON_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Click
        Try
            Dim uctrKupacLista As New frm_SER_StatusLista(True, False, False)
            Dim result As DialogResult = uctrKupacLista.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If uctrKupacLista.CHOSED_ID > 0 Then
                    lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Text = uctrKupacLista.CHOSED_NAME
                    m_PostavkeLocal.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = uctrKupacLista.CHOSED_ID

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

' Form for editing local salon and service-order settings. LoadData points m_PostavkeLocal at the
' global G_Postavke_LOCAL and fills labels and checkboxes from it. The picker buttons, the
' context-menu clear action and the checkbox handlers then write their changes into
' m_PostavkeLocal. On OK, SetData copies those values into G_Postavke_LOCAL, and the global object
' is serialized to the config file.
Imports DRATATO

Public Class frm_ADMIN_SALON_LOCAL
    ''' <summary>
    ''' Compared against enumEditMode.READ by the context-menu clear action, which does nothing in
    ''' read mode.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' Working settings object that the pickers, checkbox handlers and clear action edit until
    ''' SetData copies the values back to the global.
    ''' </summary>
    Dim m_PostavkeLocal As BASE_Postavke_Local

    Private Sub uctrlNewTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data is loaded after the static strings and controls are set up, and only then are the
        ' panel and form colours applied.
        LoadStaticStrings()
        LoadControls()
        LoadData()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_LABEL_VALUE(lblFactureStatus, False)
        SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        SET_GUI_LABEL_VALUE(lblUserAssigned, False)
    End Sub


    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form. Every other key goes to the shortcut handler.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            'KEY PREVIEW CONTROL
            ShowPrecaci(e)
        End If
    End Sub

    Public Sub LoadControls()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub LoadStaticStrings()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    Public Sub ClearAllTextBoxes()
    End Sub

    Public Sub LoadData()
        Try
            ' This must run before any handler that writes to m_PostavkeLocal, because every
            ' picker and checkbox handler dereferences it.
            m_PostavkeLocal = G_Postavke_LOCAL


            lblNalogStatus.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS

            lblUserAssigned.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER
            lblFactureStatus.Text = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS

            ' Setting Checked raises CheckedChanged only when the value differs from the current
            ' one. When that happens, the matching handler below writes the same value back into
            ' m_PostavkeLocal.
            cb_NALOG_CLOSE_AFTER_FACTURE.Checked = m_PostavkeLocal.NALOG_AUTO_PRINT_AND_CLOSE
            cb_NALOZI_AUTO_OPEN.Checked = m_PostavkeLocal.NALOZI_AUTO_OPEN
            cbShow_SM_ReportPreview.Checked = m_PostavkeLocal.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT
            cb_SALON_SO_USE.Checked = m_PostavkeLocal.SALON_SO_USE
            cbSHOW_NEW_BILL.Checked = m_PostavkeLocal.SHOW_NEW_BILL
            ' If MAIL is True and the box starts unchecked, the handler fires and sets both MAIL
            ' and MOB to True. So after loading, MOB follows MAIL whenever the box changed.
            cbSER_CHECK_CONTACT_DATA.Checked = m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MAIL
            cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Checked = G_Postavke_LOCAL.SERVIS_IZDATNICA_BY_NORMATIV_REMINDER
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Name/ID pairs and the contact-check flags come from m_PostavkeLocal, which the pickers and
    ''' handlers updated. The checkbox-only flags are read straight from the controls. Nothing is
    ''' saved to disk here; btnOK_Click does that.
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

            G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS
            G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS_ID

            G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE = cb_NALOG_CLOSE_AFTER_FACTURE.Checked

            G_Postavke_LOCAL.SALON_SO_USE = cb_SALON_SO_USE.Checked

            G_Postavke_LOCAL.NALOZI_AUTO_OPEN = cb_NALOZI_AUTO_OPEN.Checked

            G_Postavke_LOCAL.SHOW_NEW_BILL = cbSHOW_NEW_BILL.Checked

            G_Postavke_LOCAL.SERVIS_IZDATNICA_BY_NORMATIV_REMINDER = cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Checked

            ' This value is not edited on this form. It is copied across unchanged from the
            ' working object.
            G_Postavke_LOCAL.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = m_PostavkeLocal.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' When the form is shown with ShowDialog, assigning DialogResult closes it. SetData is not
        ' called, so G_Postavke_LOCAL receives none of the copies SetData would make.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As EventArgs) Handles btnOK.Click

        Try
            ' SetData must run first so the serialized object already holds the edited values. If
            ' SetData throws, it shows its own message box, and the save below still runs.
            SetData()

            ' The whole global settings object is written to the path formed by joining
            ' G_ApplicationPath and G_ConfigFile.
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Public Sub New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub btnListNalogType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListFactureStatus.Click
        Try

            ' The same status list is used here as for the service-order status, but the choice is
            ' stored as the default invoiced status.
            Dim F As New frm_SER_StatusLista(True, False, False)

            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive ID counts as a selection, so a cancelled or empty choice leaves
                ' the current name, ID and label unchanged.
                If F.CHOSED_ID > 0 Then
                    m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS = F.CHOSED_NAME
                    lblFactureStatus.Text = F.CHOSED_NAME
                    m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS_ID = F.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListNalogStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListNalogStatus.Click
        Try

            ' The chosen status becomes the default service-order status. The name is kept for
            ' display and the ID for storage.
            Dim F As New frm_SER_StatusLista(True, False, False)

            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                If F.CHOSED_ID > 0 Then
                    m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS = F.CHOSED_NAME
                    lblNalogStatus.Text = F.CHOSED_NAME
                    m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS_ID = F.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnListUsers_Click(sender As System.Object, e As EventArgs) Handles btnListUsers.Click
        Try

            Dim F As New frm_BASE_UserList_1(True, True, False)

            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The user name and ID are stored together so the label and the saved ID stay in
                ' step.
                If F.CHOSED_USER_ID > 0 Then
                    m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER = F.CHOSED_USER
                    lblUserAssigned.Text = F.CHOSED_USER
                    m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER_ID = F.CHOSED_USER_ID
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub KopirajToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim mi As ToolStripMenuItem
            Dim cms As ContextMenuStrip

            ' The menu item's owner is the context menu, and its SourceControl is whichever
            ' control the menu was opened on. That lets one item serve every label.
            mi = CType(sender, ToolStripMenuItem)
            cms = CType(mi.Owner, ContextMenuStrip)

            ' Any failure, for example an unavailable clipboard, is silently ignored.
            Clipboard.SetDataObject(cms.SourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CancelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' Clearing resets the ID to 0 and the name to empty. The pickers never store an ID of 0
        ' because they accept only positive IDs, so 0 marks "no default chosen".
        If Not m_mode = enumEditMode.READ Then
            Dim mi As ToolStripMenuItem
            Dim cms As ContextMenuStrip

            mi = CType(sender, ToolStripMenuItem)
            cms = CType(mi.Owner, ContextMenuStrip)

            ' The source label decides which name/ID pair is cleared. A menu opened on any other
            ' control changes nothing.
            If cms.SourceControl.Equals(lblNalogStatus) Then
                m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS_ID = 0
                m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS = ""
                lblNalogStatus.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS

            ElseIf cms.SourceControl.Equals(lblFactureStatus) Then
                m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS_ID = 0
                m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS = ""
                lblFactureStatus.Text = m_PostavkeLocal.SALON_DEFAULT_FACTURED_STATUS

            ElseIf cms.SourceControl.Equals(lblUserAssigned) Then
                m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER_ID = 0
                m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER = ""
                lblUserAssigned.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER

            End If
        End If
    End Sub

    Private Sub cbShow_SM_ReportPreview_CheckedChanged(sender As System.Object, e As EventArgs) Handles cbShow_SM_ReportPreview.CheckedChanged
        Try
            ' This is the only place the preview flag is written into m_PostavkeLocal.
            m_PostavkeLocal.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = cbShow_SM_ReportPreview.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cb_NALOG_CLOSE_AFTER_FACTURE_CheckedChanged(sender As System.Object, e As EventArgs) Handles cb_NALOG_CLOSE_AFTER_FACTURE.CheckedChanged
        Try
            m_PostavkeLocal.NALOG_AUTO_PRINT_AND_CLOSE = cb_NALOG_CLOSE_AFTER_FACTURE.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSER_CHECK_CONTACT_DATA_CheckedChanged(sender As System.Object, e As EventArgs) Handles cbSER_CHECK_CONTACT_DATA.CheckedChanged
        Try
            ' One checkbox drives both the mail and mobile contact checks, so they are always set
            ' to the same value here.
            m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MAIL = cbSER_CHECK_CONTACT_DATA.Checked
            m_PostavkeLocal.SER_CHECK_CONTACT_DATA_MOB = cbSER_CHECK_CONTACT_DATA.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
End Class

' Edits the program's settings from the super-admin form, split between two stores. Checkbox,
' combo and folder-picker handlers write into G_Postavke_LOCAL and only raise is_PostavkeChanged;
' none of them saves anything itself. Handlers that change G_Postavke_DB instead push it at once
' through a modal frm_BASE_DB_Get (action 12), then reload with LoadDBSettings on success or show
' m_bw_ErrMess on failure. Path labels mirror their stored values, open them through StartProces
' on click, and are cleared through one shared context-menu item. A frm_S_T_A_R_T__F_O_R_M held in
' m_Merln reports a connection string or a reload request back through events handled here.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Text
Imports Google.GData.Extensions
Imports Google.GData.Contacts
Imports Google.GData.Client
Imports READER
Imports MERLIN

Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Same pattern as every local-settings checkbox below: with no G_Postavke_LOCAL loaded, an
    ''' info box is shown and nothing is stored; otherwise Checked is copied into the setting and
    ''' is_PostavkeChanged is raised.
    ''' </summary>
    Private Sub cbAUTO_BACKUP_CheckedChanged(sender As Object, e As EventArgs) Handles cbAUTO_BACKUP.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.AUTO_BACKUP = cbAUTO_BACKUP.Checked
            ' This file only ever sets is_PostavkeChanged to True and never resets it, so one
            ' change anywhere leaves the local settings marked as modified.
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The folder dialog runs before the login check, so a cancelled dialog exits quietly and a
    ''' user without local settings sees the message only after picking a folder.
    ''' </summary>
    Private Sub AUTO_BACKUP_PATH_Click(sender As Object, e As EventArgs) Handles btnAUTO_BACKUP_PATH.Click
        Try
            Dim fbr = New FolderBrowserDialog
            If fbr.ShowDialog <> DialogResult.OK Then Exit Sub

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.AUTO_BACKUP_PATH = fbr.SelectedPath
            ' The label keeps the chosen path so that clicking it can open the folder and the
            ' context menu can clear it.
            lblAUTO_BACKUP_PATH.Text = fbr.SelectedPath
            is_PostavkeChanged = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblAUTO_BACKUP_PATH_Click(sender As Object, e As EventArgs) Handles lblAUTO_BACKUP_PATH.Click
        ' Empty or whitespace-only text skips StartProces; any other text is passed untrimmed.
        If lblAUTO_BACKUP_PATH.Text.Trim = "" Then Exit Sub
        StartProces(lblAUTO_BACKUP_PATH.Text)
    End Sub

    ''' <summary>
    ''' Works like the backup-path picker, with one added length rule that is checked before the
    ''' login check.
    ''' </summary>
    Private Sub btnDROPBOX_FOLDER_Click(sender As Object, e As EventArgs) Handles btnDROPBOX_FOLDER.Click
        Try
            Dim fbr = New FolderBrowserDialog
            If fbr.ShowDialog <> DialogResult.OK Then Exit Sub

            ' The limit is inclusive: a 100-character path is accepted and a 101-character one is
            ' rejected with a message, leaving the stored value unchanged.
            If fbr.SelectedPath.Length > 100 Then
                MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.DROPBOX_FOLDER = fbr.SelectedPath
            lblDROPBOX_FOLDER.Text = fbr.SelectedPath
            is_PostavkeChanged = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblDROPBOX_FOLDER_Click(sender As Object, e As EventArgs) Handles lblDROPBOX_FOLDER.Click
        If lblDROPBOX_FOLDER.Text.Trim = "" Then Exit Sub
        StartProces(lblDROPBOX_FOLDER.Text)
    End Sub

    ''' <summary>
    ''' One Cancel item is shared by the context menus of several path and connection labels. The
    ''' sender is cast to its menu item, its Owner to the ContextMenuStrip, and SourceControl tells
    ''' which label opened the menu.
    ''' </summary>
    Private Sub CancelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        Dim MenuItem As ToolStripMenuItem = sender
        Dim cMenu As ContextMenuStrip = MenuItem.Owner

        ' Branches are tested in order and only the first match runs; a source control that
        ' matches none of them leaves everything unchanged. Each local branch clears both the
        ' setting and its label, so they stay in step.
        If cMenu.SourceControl.Equals(lblAUTO_BACKUP_PATH) Then
            G_Postavke_LOCAL.AUTO_BACKUP_PATH = ""
            lblAUTO_BACKUP_PATH.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblEXTERNAL_CARD_APP_RENVORIA) Then
            G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA = ""
            lblEXTERNAL_CARD_APP_RENVORIA.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblDROPBOX_FOLDER) Then
            G_Postavke_LOCAL.DROPBOX_FOLDER = ""
            lblDROPBOX_FOLDER.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblEXTERN_DELTA_OMEGA) Then
            G_Postavke_LOCAL.EXTERN_DELTA_OMEGA = ""
            lblEXTERN_DELTA_OMEGA.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblEXTERN_CASE_BLUE) Then
            G_Postavke_LOCAL.EXTERN_CASE_BLUE = ""
            lblEXTERN_CASE_BLUE.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblEXTERNAL_SN_SNACK_SERVICE_PATH) Then
            G_Postavke_LOCAL.EXTERNAL_SN_SNACK_SERVICE_PATH = ""
            lblEXTERNAL_SN_SNACK_SERVICE_PATH.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblEXTERNAL_SN_SNACK_DB_PATH) Then
            G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = ""
            lblEXTERNAL_SN_SNACK_DB_PATH.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblEXTERNAL_CARD_APP_RENVORIA) Then
            G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA = ""
            lblEXTERNAL_CARD_APP_RENVORIA.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lbl_FIN_SQL_ART_SCRIPT) Then
            G_Postavke_LOCAL.FIN_SQL_ART_SCRIPT = ""
            lbl_FIN_SQL_ART_SCRIPT.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblSER_NALOZI_PATH) Then
            G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI = ""
            lblSER_NALOZI_PATH.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lbl_SWING_CONN_STR) Then
            G_Postavke_LOCAL.EXTERN_SWING = ""
            lbl_SWING_CONN_STR.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lbl_NAVA_CONN_STR) Then
            G_Postavke_LOCAL.EXTERN_NAVA = ""
            lbl_NAVA_CONN_STR.Text = ""
            is_PostavkeChanged = True
        ElseIf cMenu.SourceControl.Equals(lblSYS_NEW_SETUP_PATH) Then
            If Not m_FORM_LOADED Then Return

            G_Postavke_DB.SYS_NEW_SETUP_PATH = ""
            Dim fDB As New frm_BASE_DB_Get
            ' The updated G_Postavke_DB is handed to the modal frm_BASE_DB_Get; isOK then decides
            ' between reloading the controls and showing the error text it collected.
            fDB.SetAction(12, G_Postavke_DB)
            fDB.ShowDialog()
            If fDB.isOK Then
                LoadDBSettings()
            Else
                MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs both the database settings and a loaded form; otherwise it returns without opening the
    ''' file dialog.
    ''' </summary>
    Private Sub btnImageADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageADD.Click
        Try
            If G_Postavke_DB Is Nothing Then Exit Sub

            If Not m_FORM_LOADED Then Exit Sub

            If OpenFileDialog_Image.ShowDialog = DialogResult.OK Then
                Dim sFilePath = OpenFileDialog_Image.FileName
                ' Image.FromFile keeps the file locked for as long as the Image object lives, so
                ' a copy is shown and the loaded image is released at once.
                Using LoadedImg As Image = Image.FromFile(sFilePath)
                    ' The Bitmap copy outlives the Using block, so the preview stays valid after
                    ' the loaded image is disposed.
                    Dim NewImg As Image = New Bitmap(LoadedImg)
                    PictureBoxMAIN.Image = NewImg
                End Using
                ' The stored bytes are read from the file again instead of being taken from the
                ' preview bitmap, so the database receives the file's original content.
                G_Postavke_DB.SER_PREDMET_IMAGE_BYTE_ARR = ConvertImageFiletoBytes(sFilePath)

                Dim fDB As New frm_BASE_DB_Get
                fDB.SetAction(12, G_Postavke_DB)
                fDB.ShowDialog()
                If fDB.isOK Then
                    LoadDBSettings()
                Else
                    MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the preview with the NO_IMAGE resource and sets the stored image to Nothing, then
    ''' pushes the settings the same way as adding an image does.
    ''' </summary>
    Private Sub btnImageDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageDelete.Click
        Try
            If G_Postavke_DB Is Nothing Then Exit Sub

            If Not m_FORM_LOADED Then Exit Sub


            PictureBoxMAIN.Image = My.Resources.NO_IMAGE
            G_Postavke_DB.SER_PREDMET_IMAGE_BYTE_ARR = Nothing

            Dim fDB As New frm_BASE_DB_Get
            fDB.SetAction(12, G_Postavke_DB)
            fDB.ShowDialog()
            If fDB.isOK Then
                LoadDBSettings()
            Else
                MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the checkbox under FIN_ALLOW_DATE_DOCUMENT_EDIT, following the local-settings
    ''' checkbox pattern.
    ''' </summary>
    Private Sub cbFIN_DATE_DOCUMENT_EDIT_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_ALLOW_DATE_DOCUMENT_EDIT.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.FIN_ALLOW_DATE_DOCUMENT_EDIT = cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern, stored under AUTENTICATE_BY_SIFRA.
    ''' </summary>
    Private Sub cbAUTENTICATE_BY_SIFRA_CheckedChanged(sender As Object, e As EventArgs) Handles cbAUTENTICATE_BY_SIFRA.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.AUTENTICATE_BY_SIFRA = cbAUTENTICATE_BY_SIFRA.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the label text to StartProces exactly as it stands; unlike the path labels, there is
    ''' no blank check.
    ''' </summary>
    Private Sub lbl_G_ApplicationPath_Click(sender As Object, e As EventArgs) Handles lbl_G_ApplicationPath.Click
        Call StartProces(lbl_G_ApplicationPath.Text)
    End Sub

    Private Sub lbl_app_SYSTEM_Click(sender As Object, e As EventArgs) Handles lbl_app_SYSTEM.Click
        Call StartProces(lbl_app_SYSTEM.Text)
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern for SER_CAN_BILLED_NALOG_CHANGE.
    ''' </summary>
    Private Sub cbSER_CAN_BILLED_NALOG_CHANGE_CheckedChanged(sender As Object, e As EventArgs) Handles cbSER_CAN_BILLED_NALOG_CHANGE.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = cbSER_CAN_BILLED_NALOG_CHANGE.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'MERLIN
    Private WithEvents m_Merln As frm_S_T_A_R_T__F_O_R_M
    ''' <summary>
    ''' Answering Yes runs the backup synchronously through the backup button's handler, which
    ''' ignores its arguments, so passing Nothing is enough; the new form opens only after the
    ''' backup call returns. Each click replaces m_Merln, and WithEvents moves the two handlers
    ''' below to the newest instance.
    ''' </summary>
    Private Sub btnMERLIN_Click(sender As Object, e As EventArgs) Handles btnMERLIN.Click
        Try
            If MessageBox.Show("Želite li pokrenuti opciju 'BACKUP BAZE PODATAKA'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Call btnBackup_DB_Click(Nothing, Nothing)
            End If
            m_Merln = New frm_S_T_A_R_T__F_O_R_M(True, G_ConString)
            m_Merln.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Handles the connection string sent back by m_Merln. Without local settings it goes straight
    ''' into My.Settings and is saved at once; with them, it is only stored in G_Postavke_LOCAL and
    ''' flagged. In both cases G_ConString changes immediately and the connection controls are
    ''' refilled from the new string.
    ''' </summary>
    Public Sub SetProgramConnString(sConStr As String) Handles m_Merln.SetProgramConnString
        Try
            lblConnectionString.Text = sConStr
            If G_Postavke_LOCAL Is Nothing Then
                My.Settings.ConnString = sConStr
                My.Settings.Save()
                G_ConString = sConStr
            Else
                G_Postavke_LOCAL.ConnectionString = sConStr
                is_PostavkeChanged = True
                G_ConString = sConStr
            End If
            Call LoadConnString_To_Controls(sConStr)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Overload with no parameters that handles ReLoadSettings. LoadPostavkeDB runs before
    ''' LoadDBSettings inside one Try, so if the first call throws, the controls are not refilled.
    ''' </summary>
    Public Sub SetProgramConnString() Handles m_Merln.ReLoadSettings
        Try
            Call LoadPostavkeDB()
            Call LoadDBSettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Also reached from btnMERLIN_Click before frm_S_T_A_R_T__F_O_R_M opens; both callers pass the
    ''' same fixed arguments.
    ''' </summary>
    Private Sub btnBackup_DB_Click(sender As Object, e As EventArgs) Handles btnBackup_DB.Click
        Call BACKUP_DATABASE("", "", False)
    End Sub


    ''' <summary>
    ''' Local-settings checkbox pattern for MALOPRODAJA_EXPLORER_BAR.
    ''' </summary>
    Private Sub cbMALOPRODAJA_EXPLORER_BAR_CheckedChanged(sender As Object, e As EventArgs) Handles cbMALOPRODAJA_EXPLORER_BAR.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.MALOPRODAJA_EXPLORER_BAR = cbMALOPRODAJA_EXPLORER_BAR.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmb_SER_NALOG_TYPE_ValueChanged(sender As Object, e As EventArgs) Handles cmb_SER_NALOG_TYPE.ValueChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The position of the item is stored, not its value, so reordering the combo's items
            ' changes what a saved index means.
            G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = cmb_SER_NALOG_TYPE.SelectedIndex
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Database setting: ignored until the form has loaded, so setting the checkbox from code
    ''' before that point triggers no push; afterwards every change is saved through frm_BASE_DB_Get
    ''' straight away.
    ''' </summary>
    Private Sub cb_FIN_HAVE_SELLER_ORDERS_CheckedChanged(sender As Object, e As EventArgs) Handles cb_FIN_HAVE_SELLER_ORDERS.CheckedChanged
        Try
            If Not m_FORM_LOADED Then Exit Sub

            G_Postavke_DB.FIN_HAVE_SELLER_ORDERS = cb_FIN_HAVE_SELLER_ORDERS.Checked

            Dim fDB As New frm_BASE_DB_Get
            fDB.SetAction(12, G_Postavke_DB)
            fDB.ShowDialog()
            If fDB.isOK Then
                LoadDBSettings()
            Else
                MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern; the value lands in T_O_U_C_H__M_O_D_E.
    ''' </summary>
    Private Sub cbBASE_TOUCH_MODE_CheckedChanged(sender As Object, e As EventArgs) Handles cbTOUCH_MODE.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E = cbTOUCH_MODE.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern for WO_ALLOW_CHANGE.
    ''' </summary>
    Private Sub cb_WO_ALLOW_CHANGE_CheckedChanged(sender As Object, e As EventArgs) Handles cb_WO_ALLOW_CHANGE.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.WO_ALLOW_CHANGE = cb_WO_ALLOW_CHANGE.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern; this handler serves cb_ODRZAVANJE_ACTIVE only and stores
    ''' into ODRZAVANJE_SUSTAVA_ACTIVE.
    ''' </summary>
    Private Sub cb_CheckedChanged(sender As Object, e As EventArgs) Handles cb_ODRZAVANJE_ACTIVE.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = cb_ODRZAVANJE_ACTIVE.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern for MEM_HAVE_ZADUZENJA.
    ''' </summary>
    Private Sub cb_MEMBERSHIP_ZADUZENJA_CheckedChanged(sender As Object, e As EventArgs) Handles cb_MEM_HAVE_ZADUZENJA.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA = cb_MEM_HAVE_ZADUZENJA.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbGUI_COLOR_ValueChanged(sender As Object, e As EventArgs) Handles cmbGUI_COLOR.ValueChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' As with the order type, the colour is kept as a combo index, so its meaning depends
            ' on the combo's item order.
            G_Postavke_LOCAL.BASE_GUI_COLOR = cmbGUI_COLOR.SelectedIndex
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern; the control is cbAUTO_BILL but the setting is
    ''' FIN_AUTO_BILL.
    ''' </summary>
    Private Sub cbAUTO_BILL_CheckedChanged(sender As Object, e As EventArgs) Handles cbAUTO_BILL.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.FIN_AUTO_BILL = cbAUTO_BILL.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A utility that touches no settings: it opens a text editor at the mouse position and, on OK,
    ''' reports how many characters were entered.
    ''' </summary>
    Private Sub btnCharCounter_Click(sender As Object, e As EventArgs) Handles btnCharCounter.Click
        Try

            Dim fMemo As New frm_HELP_EditTxt_ORIG("", True, "", 100000, False, True, False)
            fMemo.Location = MousePosition
            If fMemo.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' The count is the raw string length, so spaces and line breaks are included: "ab c"
            ' reports 4, formatted through DoubleToString.
            MessageBox.Show("Broj znamenki: " & DoubleToString(fMemo.txtIMPUT.Text.Length))

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local-settings checkbox pattern for FIN_HAVE_ZADUZENJA.
    ''' </summary>
    Private Sub cb_FIN_HAVE_ZADUZENJA_CheckedChanged(sender As Object, e As EventArgs) Handles cb_FIN_HAVE_ZADUZENJA.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.FIN_HAVE_ZADUZENJA = cb_FIN_HAVE_ZADUZENJA.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

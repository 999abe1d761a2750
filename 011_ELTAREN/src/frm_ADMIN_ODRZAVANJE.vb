' Administration and maintenance dialog that shows the local maintenance status, gates maintenance
' and export actions on local settings and user rights, and edits the automatic backup options
' held in G_Postavke_LOCAL. The constructor fills the controls from that shared settings object,
' and Load then sets what is enabled and what the status text says. The change handlers write
' straight into G_Postavke_LOCAL and raise is_PostavkeChanged. FormClosing saves the whole object
' to the configuration file only when that flag is set, copying the FTP text boxes into it first.
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.mod_Licenca
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main

Partial Public Class frm_ADMIN_ODRZAVANJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can bind their events. Their
    ''' layout and creation live in InitializeComponent.
    ''' </summary>
    Friend WithEvents btnEXPORT_NAVA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEXPORT_SWING As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnWOOMCOMERCE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_12_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ntnVagaMETTLER_TOLEDO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_13_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_14_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_15_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_16_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_17_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_18_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_19_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_20_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_21_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_22_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnGroupArtikli As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Escape closes the form. Every other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' The access check only sets DialogResult to Cancel, which ends a modal display. The rest of
    ''' the setup below still runs. Any exception during setup is caught silently, and
    ''' is_form_loaded is still set afterwards.
    ''' </summary>
    Private Sub frm_Admin_Chose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If (G_Korisnik_Logged.IsAdmin = False) And (G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False) Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground

            SET_GUI_LABEL_LINK(lblAUTO_BACKUP_PATH, False)
            SET_GUI_LABEL_LINK(lblDROPBOX_FOLDER, False)
            SET_GUI_LABEL_VALUE(lblOdrzavanjeInfo, True)
            lblOdrzavanjeInfo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            lblOdrzavanjeInfo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            lblOdrzavanjeInfo.Appearance.FontData.SizeInPoints = 10

            Me.BackColor = Var_Color_FormBackground
            ' These controls need ODRZAVANJE_SUSTAVA_ACTIVE. The card change button also needs
            ' ODRZAVANJE_KARTICA_IZMJENA_ACTIVE, and it is hidden rather than disabled when either
            ' flag is off.
            gbAutoBackup.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            btnKnjigovodstvo.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            btnProvjeraSklasiste.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            btnRemote.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            btnMPC_GROUP_CHANGE.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            btnDB_REINDEX.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            ddPRODUX_GROUP_ACTIONS.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE
            btnKARD_CHANGE.Visible = (G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE And G_Postavke_LOCAL.ODRZAVANJE_KARTICA_IZMJENA_ACTIVE)

            ' Export buttons are enabled by either maintenance or FIN_EXPORT_OTHER_ERP. The checks
            ' on the external settings further down can still switch some of them off.
            btnEXPORT_DeltaOmega.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Or G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP
            btnEXPORT_NAVA.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Or G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP
            btnEXPORT_Pantheon.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Or G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP
            btnEXPORT_Synesis.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Or G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP
            btnEXPORT_SWING.Enabled = G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Or G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP


            ' A blank ODRZAVANJE_TEXT falls back to the built-in subscriber message. Green text
            ' marks an active subscription and red marks an inactive one.
            If G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Then
                lblOdrzavanjeInfo.Appearance.ForeColor = Color.Green
                If G_Postavke_LOCAL.ODRZAVANJE_TEXT = "" Then
                    lblOdrzavanjeInfo.Text = "Korisnik je preplatnik standard paketa održavanja poslovnog softvera PRODUX!" & vbCrLf & "Podrška je dostupna radnim danom ( od ponedjeljka do petka ) od 8.00 do 16.00 na mobitel 000/000-0000 ili putem e-maila info@support.example."
                Else
                    lblOdrzavanjeInfo.Text = G_Postavke_LOCAL.ODRZAVANJE_TEXT
                End If
            Else
                lblOdrzavanjeInfo.Appearance.ForeColor = Color.Red
                lblOdrzavanjeInfo.Text = "Korisnik NIJE preplatnik održavanja poslovnog softvera PRODUX!" & vbCrLf & "Podrška je dostupna radnim danom ( od ponedjeljka do petka ) od 8.00 do 16.00 na mobitel 000/000-0000 ili putem e-maila info@support.example, a ista će biti fakturirana po važećem cjeniku."
            End If


            ' These checks must run after the enabling above so that an empty external setting
            ' overrides it. Pantheon and Synesis have no such check. The web shop button is only
            ' ever disabled here, never enabled.
            If G_Postavke_LOCAL.EXTERN_DELTA_OMEGA = "" Then btnEXPORT_DeltaOmega.Enabled = False
            If G_Postavke_LOCAL.EXTERN_NAVA = "" Then btnEXPORT_NAVA.Enabled = False
            If G_Postavke_LOCAL.EXTERN_SWING = "" Then btnEXPORT_SWING.Enabled = False
            If G_Postavke_LOCAL.EXTERN_MYSQL_WEB_SHOP = "" Then btnWOOMCOMERCE.Enabled = False

        Catch ex As Exception
        End Try

        is_form_loaded = True
    End Sub

    ''' <summary>
    ''' Set by any handler that changes G_Postavke_LOCAL, and read on closing to decide whether to
    ''' save.
    ''' </summary>
    Dim is_PostavkeChanged As Boolean = False
    Dim is_form_loaded As Boolean = False
    ''' <summary>
    ''' Field initializers run before this body, so the flag is False when LoadMySettings runs. If
    ''' the stored AUTO_BACKUP is True, setting the check box raises CheckedChanged, which already
    ''' marks the settings as changed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        LoadMySettings()

    End Sub

    Private Sub btnClose_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The FTP text boxes have no change handler, so edits in them are saved only when some other
    ''' change has set the flag. Text is trimmed before it is stored. Any save failure is shown, and
    ''' the form still closes.
    ''' </summary>
    Private Sub frm_ADMIN_SuperForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If is_PostavkeChanged Then
                G_Postavke_LOCAL.AUTO_BACKUP_FTP_PASSWORD = txtFTP_PASSWORD.Text.Trim
                G_Postavke_LOCAL.AUTO_BACKUP_FTP_SERVER = txtFTP_SERVER.Text.Trim
                G_Postavke_LOCAL.AUTO_BACKUP_FTP_USERNAME = txtFTP_USERNAME.Text.Trim

                modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

	''' <summary>
	''' Opens the export form modally and disposes it once it returns.
	''' </summary>
	Private Sub btnKnjigovodstvo_Click(sender As Object, e As EventArgs) Handles btnKnjigovodstvo.Click
		Try
			Dim oForm As New frm_MP_KNJIGOVODSTVO_EXPORT
			oForm.ShowDialog()
			oForm.Dispose()
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Cancelling the folder dialog leaves the setting untouched. A path of 101 characters is
	''' rejected, while one of exactly 100 is stored, shown in the label and flagged for saving.
	''' </summary>
	Private Sub AUTO_BACKUP_PATH_Click(sender As Object, e As EventArgs) Handles btnAUTO_BACKUP_PATH.Click
		Try
			Using fbd As New FolderBrowserDialog
			If fbd.ShowDialog() = DialogResult.OK Then
				If fbd.SelectedPath.Length > 100 Then
					MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				Else
					G_Postavke_LOCAL.AUTO_BACKUP_PATH = fbd.SelectedPath
					lblAUTO_BACKUP_PATH.Text = fbd.SelectedPath
					is_PostavkeChanged = True
				End If
			Else
				Exit Sub
			End If
			End Using
		Catch ex As Exception
			MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	''' Guards against a missing settings object before writing to it. In that case the check box
	''' state changes but nothing is stored.
	''' </summary>
	Private Sub cbAUTO_BACKUP_CheckedChanged(sender As Object, e As EventArgs) Handles cbAUTO_BACKUP.CheckedChanged
		Try
			If G_Postavke_LOCAL Is Nothing Then
				MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Else
				G_Postavke_LOCAL.AUTO_BACKUP = cbAUTO_BACKUP.Checked
				is_PostavkeChanged = True
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Applies the same 100-character limit and cancel behaviour as the backup path, but for
	''' DROPBOX_FOLDER.
	''' </summary>
	Private Sub btnDROPBOX_FOLDER_Click(sender As Object, e As EventArgs) Handles btnDROPBOX_FOLDER.Click
		Try
			Using fbd As New FolderBrowserDialog
			If fbd.ShowDialog() = DialogResult.OK Then
				If fbd.SelectedPath.Length > 100 Then
					MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				Else
					G_Postavke_LOCAL.DROPBOX_FOLDER = fbd.SelectedPath
					lblDROPBOX_FOLDER.Text = fbd.SelectedPath
					is_PostavkeChanged = True
				End If
			Else
				Exit Sub
			End If
			End Using
		Catch ex As Exception
			MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' A blank label text is never passed to StartProces.
	''' </summary>
	Private Sub lblAUTO_BACKUP_PATH_Click(sender As Object, e As EventArgs) Handles lblAUTO_BACKUP_PATH.Click
		If lblAUTO_BACKUP_PATH.Text.Trim <> "" Then StartProces(lblAUTO_BACKUP_PATH.Text)
	End Sub

	Private Sub lblDROPBOX_FOLDER_Click(sender As Object, e As EventArgs) Handles lblDROPBOX_FOLDER.Click
		If lblDROPBOX_FOLDER.Text.Trim <> "" Then StartProces(lblDROPBOX_FOLDER.Text)
	End Sub

	''' <summary>
	''' Copies the shared settings into the controls. It reads G_Postavke_LOCAL without a null
	''' check, so a missing object surfaces through the error message box.
	''' </summary>
	Public Sub LoadMySettings()
		Try
			cbAUTO_BACKUP.Checked = G_Postavke_LOCAL.AUTO_BACKUP
			lblAUTO_BACKUP_PATH.Text = G_Postavke_LOCAL.AUTO_BACKUP_PATH
			lblDROPBOX_FOLDER.Text = G_Postavke_LOCAL.DROPBOX_FOLDER

			txtFTP_PASSWORD.Text = G_Postavke_LOCAL.AUTO_BACKUP_FTP_PASSWORD
			txtFTP_SERVER.Text = G_Postavke_LOCAL.AUTO_BACKUP_FTP_SERVER
			txtFTP_USERNAME.Text = G_Postavke_LOCAL.AUTO_BACKUP_FTP_USERNAME

		Catch ex As Exception
			MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' One menu item serves both path labels. SourceControl tells which label opened the menu, and
	''' only that setting is cleared. Any other source control leaves everything unchanged.
	''' </summary>
	Private Sub CancelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
		Dim mnu_item As ToolStripMenuItem = sender
		Dim mnuStrip As ContextMenuStrip = mnu_item.Owner
		If mnuStrip.SourceControl.Equals(lblAUTO_BACKUP_PATH) Then
			G_Postavke_LOCAL.AUTO_BACKUP_PATH = ""
			lblAUTO_BACKUP_PATH.Text = ""
			is_PostavkeChanged = True
		ElseIf mnuStrip.SourceControl.Equals(lblDROPBOX_FOLDER) Then
			G_Postavke_LOCAL.DROPBOX_FOLDER = ""
			lblDROPBOX_FOLDER.Text = ""
			is_PostavkeChanged = True
		End If
	End Sub


	''' <summary>
	''' Opens the item grid modally with a fixed set of constructor arguments and disposes it once
	''' it closes. Errors are reported through SHOW_EXCEPTION_MESSAGE.
	''' </summary>
	Private Sub btnProvjeraSklasiste_Click(sender As Object, e As EventArgs) Handles btnProvjeraSklasiste.Click
		Try
			Dim forma = New frm_ITEM_GRID(8, Nothing, False, False, Nothing, False, False, False, False)
			forma.ShowDialog()
			forma.Dispose()
		Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

End Class

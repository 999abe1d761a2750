' Drives the super-admin settings form's lifecycle. On load it shows only the login panel, calls
' the printer and settings loaders, and applies the shared theme colours and styling helpers to
' panels, the tab control, titles, text boxes, labels and combos. It then caps the form height to
' the screen. Escape closes the form, and other keys go to ShowPrecaci. On closing, shared
' settings are saved only when is_PostavkeChanged is True. Helper methods parse the stored
' connection string into the server, database, user and password boxes, and write the
' report-preview and printer choices back to My.Settings.
Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    Private Sub frm_ADMIN_SuperForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A failed save is only reported in a message box titled through SetControlStatic;
        ' e.Cancel is never set, so the form still closes.
        Try


            If is_PostavkeChanged = True Then
                G_Postavke_LOCAL.Save()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub frmSuperAdminForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ' Any key other than Escape is handed on with its full event args.
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub frmSuperAdminForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try


            ' At start the main panel stays hidden and only the login panel is visible.
            panLogin.Visible = True : panMain.Visible = False
            LoadPrinters() : LoadMySettings()

            pan1.BackColor = Var_Color_PanelBackground : pan2.BackColor = Var_Color_PanelBackground : pan3.BackColor = Var_Color_PanelBackground : pan4.BackColor = Var_Color_PanelBackground : pan5.BackColor = Var_Color_PanelBackground : pan6.BackColor = Var_Color_PanelBackground : pan8.BackColor = Var_Color_PanelBackground
            panLogin.BackColor = Var_Color_PanelBackground : panDodatneOpcije.BackColor = Var_Color_PanelBackground
            panMain.BackColor = Var_Color_FormBackground
            Me.BackColor = Var_Color_FormBackground


            UltraTabControl2.TabHeaderAreaAppearance.BackColor = Var_Color_TitleBackground
            UltraTabControl2.TabHeaderAreaAppearance.ForeColor = Var_Color_FontColor

            UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            UltraTabControl2.SelectedTabAppearance.ForeColor = Var_Color_FontColor

            UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground
            UltraTabControl2.Appearance.ForeColor = Var_Color_FontColor

            Call SET_GUI_TITLE_MAIN(lblTitle1)
            Call SET_GUI_TITLE_SMALL(lblTitle2)
            Call SET_GUI_TITLE_SMALL(lblTitle3)
            Call SET_GUI_TITLE_SMALL(lblTitle4)
            Call SET_GUI_TITLE_SMALL(lblTitle5)
            Call SET_GUI_TITLE_SMALL(lblTitle6)
            Call SET_GUI_TITLE_SMALL(lblTitle7)
            Call SET_GUI_TITLE_SMALL(lblTitle8)
            Call SET_GUI_TITLE_SMALL(lblTitle9)

            Call SET_GUI_TEXTBOX(txtWEB_KEY, False, False, False)
            Call SET_GUI_TEXTBOX(txtWEB_SECRET, False, False, False)
            Call SET_GUI_TEXTBOX(txtWEB_URL, False, False, False)

            Call SET_GUI_LABEL_LINK(lblAUTO_BACKUP_PATH, False)
            Call SET_GUI_LABEL_LINK(lblDROPBOX_FOLDER, False)
            Call SET_GUI_LABEL_LINK(lblSYS_NEW_SETUP_PATH, False)
            Call SET_GUI_LABEL_LINK(lbl_FIN_SQL_ART_SCRIPT, False)
            Call SET_GUI_LABEL_VALUE(lblSER_NALOZI_PATH, False)
            Call SET_GUI_LABEL_VALUE(lblSER_NALAZ_PATH, False)


            Call SET_GUI_COMBO(cmbGUI_COLOR, True, False)
            Call SET_GUI_COMBO(cmb_SER_NALOG_TYPE, True, False)
            Call SET_GUI_COMBO(cmbDisplayMode, True, False)
            Call SET_GUI_COMBO(cmbWEW_SHOP_TYPE, True, False)
            Call SET_GUI_COMBO(cmb_MEMBERSHIP_CARD_TYPE, True, False)
            Call SET_GUI_COMBO(cmbARTICAL_SIFRA_SEARCH_INDEX, True, False)

            ' Captions combine a fixed prefix with a SetControlStatic lookup, which takes a
            ' default text and a key, and wrap the looked-up name in single quotes.
            cb_SER_IS_REGISTRACIJA_UNIQUE.Text = "Jedinstvenost polja '" & SetControlStatic("Registracija", "SER_PREDMET_REGIST", False) & "'"
            cb_SER_IS_SASIJA_UNIQUE.Text = "Jedinstvenost polja '" & SetControlStatic("Broj šasije", "SER_PREDMET_BR_SASIJE", False) & "'"

            ' This is set only after every styling step succeeds; if anything above throws, it
            ' stays False.
            m_FORM_LOADED = True
            ' For example, a form 1100 px tall on a 1040 px working area is cut to 1040. Width is
            ' left unchanged.
            If Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then
                Me.Height = Screen.PrimaryScreen.WorkingArea.Height
            End If

        Catch ex As Exception
            ' Any load failure is shown as Info, and the form opens with whatever styling was
            ' already applied.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Public Sub LoadConnString_To_Controls()
        Try
            Dim UCON As String = My.Settings.ConnString
            ' The first four ';' parts are read in order as server, database, user and password.
            ' Each value is what follows the first '=', trimmed, so " Database = db1" gives "db1".
            ' A part without '=' yields IndexOf -1, so Substring(0) keeps the whole part. With
            ' fewer than four parts, indexing throws and the empty Catch silently stops, leaving
            ' the earlier boxes filled.
            Dim STR() As String = UCON.Split(";"c)
            txt_server.Text = STR(0).Substring(STR(0).IndexOf("=") + 1).Trim
            txt_dbase.Text = STR(1).Substring(STR(1).IndexOf("=") + 1).Trim
            txt_user.Text = STR(2).Substring(STR(2).IndexOf("=") + 1).Trim
            txt_pswd.Text = STR(3).Substring(STR(3).IndexOf("=") + 1).Trim
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetMySettings()
        Try
            If cbShowReportPreview.Checked Then
                My.Settings.ShowReportPreview = True
            Else
                My.Settings.ShowReportPreview = False
            End If

            ' The combo's text is stored as-is, so it is empty if nothing is selected or typed.
            My.Settings.Printer = cmbPrinter.Text

            ' Both values persist only through this Save; a failure is shown as Info and nothing
            ' is rolled back.
            My.Settings.Save()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

End Class

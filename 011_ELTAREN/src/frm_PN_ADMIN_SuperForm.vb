' Provides a password-gated administration form for database connection and application settings.
' On load it shows only the login panel, fills the printer list, paths and connection fields, and
' applies the shared colour globals. A successful login swaps in the main panel. There the
' connection can be tested from the text boxes or edited as a whole string. An edit updates the
' shared settings object and G_ConString and sets is_PostavkeChanged, so FormClosing writes the
' settings file once. The bSave flag keeps CheckedChanged handlers from saving settings while
' LoadMySettings is filling controls.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports DRATATO
Public Class frm_PN_ADMIN_SuperForm
    ''' <summary>
    ''' Serializes G_Postavke_LOCAL to the config file only when an edit set is_PostavkeChanged, so
    ''' closing without changes writes nothing.
    ''' </summary>
    Private Sub frm_ADMIN_SuperForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If is_PostavkeChanged Then
                modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub frmSuperAdminForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and every other key is passed on to ShowPrecaci.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub frmSuperAdminForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The main panel stays hidden until btnOK_Click accepts the login.
            panLogin.Visible = True
            panMain.Visible = False

            LoadPrinters()
            ' LoadMySettings must run before any user interaction because it leaves bSave True,
            ' which enables saving in cbShowReportPreview_CheckedChanged.
            LoadMySettings()

            LoadConnString_To_Controls()


            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            panLogin.BackColor = Var_Color_PanelBackground
            panMain.BackColor = Var_Color_PanelBackground

            Me.BackColor = Var_Color_FormBackground

            Me.UltraTabControl2.TabHeaderAreaAppearance.BackColor = Var_Color_TitleBackground
            Me.UltraTabControl2.TabHeaderAreaAppearance.ForeColor = Var_Color_FontColor
            Me.UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            Me.UltraTabControl2.SelectedTabAppearance.ForeColor = Var_Color_FontColor

            Me.UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground
            Me.UltraTabControl2.Appearance.ForeColor = Var_Color_FontColor


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Sub LoadConnString_To_Controls()
        Try
            Dim SVec() As String
            ' Expects server, database, user and password as the first four segments, in that
            ' order, matching what DBase_TestConnection builds. For
            ' "server=A;database=B;uid=C;pwd=D" the boxes get A, B, C and D.
            SVec = G_ConString.Split(";"c)

            ' Takes the text after the first "="; a segment with no "=" gives IndexOf -1, so the
            ' whole segment is used. Fewer than four segments throws and is swallowed, leaving the
            ' earlier boxes filled.
            Me.txt_server.Text = SVec(0).Substring(SVec(0).IndexOf("=") + 1).Trim
            Me.txt_dbase.Text = SVec(1).Substring(SVec(1).IndexOf("=") + 1).Trim
            Me.txt_user.Text = SVec(2).Substring(SVec(2).IndexOf("=") + 1).Trim
            Me.txt_pswd.Text = SVec(3).Substring(SVec(3).IndexOf("=") + 1).Trim

        Catch ex As Exception

        End Try
    End Sub
    Sub LoadMySettings()
        Try
            Me.lbl_app_SYSTEM.Text = My.Application.Info.DirectoryPath
            Me.lblLicenca.Text = G_ApplicationPath & G_LicenceFile

            ' Keeps settings handlers from saving while controls are filled; it is reset to True
            ' on both success and failure.
            bSave = False

            Me.lblConnectionString.Text = G_Postavke_LOCAL.ConnectionString

            Me.lblConnectionString.Text = G_Postavke_LOCAL.ConnectionString

            bSave = True

        Catch ex As Exception
            bSave = True
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Sub LoadPrinters()
        Try

            'printler
            Dim PossiblePrinter As String
            ' With no printers installed the combo box stays empty.
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 Then
                For Each PossiblePrinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    Me.cmbPrinter.Items.Add(PossiblePrinter)
                Next
            End If

        Catch e As Exception
            MessageBox.Show(e.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The expected password is a fixed prefix followed by the current day and hour without
            ' padding. On day 5 at 14:00 the suffix is "514", so the accepted value changes every
            ' hour.
            If (txtUserName.Text = "superadmin" And txtPassword.Text = "<PASSWORD_PREFIX>" & Now.Day.ToString & Now.Hour.ToString) Then
                panLogin.Visible = False
                panMain.Visible = True
            Else
                MessageBox.Show("Greška. Neispravno korisničko ime ili lozinka!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A failed attempt clears both fields and returns focus to the user name box for a
                ' retry.
                txtUserName.Text = ""
                txtPassword.Text = ""
                txtUserName.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cbShowReportPreview_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowReportPreview.CheckedChanged
        Try
            ' Skipped while LoadMySettings is filling controls, so only user clicks persist the
            ' preview setting.
            If Me.bSave Then
                If Me.cbShowReportPreview.Checked = True Then
                    My.Settings.ShowReportPreview = True
                Else
                    My.Settings.ShowReportPreview = False
                End If
                My.Settings.Save()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Enter submits the login; passing Nothing is harmless because btnOK_Click does not
            ' use its arguments.
            Me.btnOK_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub btn_test_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_test.Click
        Dim ispravno_povezivanje As Boolean

        ispravno_povezivanje = DBase_TestConnection()

        ' Failures already show their own message inside DBase_TestConnection, so only success is
        ' reported here.
        If ispravno_povezivanje = True Then
            MessageBox.Show("Povezivanje na bazu podataka uspješno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim MyMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim MyContextMenuStrip As ContextMenuStrip = CType(MyMenuItem.Owner, ContextMenuStrip)
            ' Copies the text of whichever control the context menu was opened on. Passing False
            ' means the copy is not kept on the clipboard after the application exits. Errors are
            ' ignored.
            Clipboard.SetDataObject(MyContextMenuStrip.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    Function DBase_TestConnection() As Boolean
        ' Any blank field rejects the test before a connection is attempted.
        If txt_server.Text.Trim = "" Or txt_dbase.Text.Trim = "" Or txt_user.Text.Trim = "" Or txt_pswd.Text.Trim = "" Then
            MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Builds the string in the same key order that LoadConnString_To_Controls parses, without
        ' trimming the values.
        Dim connStringTest As String = "server=" & txt_server.Text & ";database=" & txt_dbase.Text & ";uid=" & txt_user.Text & ";pwd=" & txt_pswd.Text & ";"

        Dim daTest As New DAL_Common(connStringTest)

        Try
            ' Any exception from opening or closing goes to the catch, so True means both calls
            ' succeeded.
            Call daTest.OpenConnection()
            Call daTest.CloseConnection()

            ' Only the test label gets the string; G_ConString and the saved settings are not
            ' changed by a test.
            lblConnectionStringTest.Text = connStringTest

            Return True

        Catch ex As Exception

            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbNewLine & ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub btnEditConnectionString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditConnectionString.Click
        Try

            Using FormToShow As New frm_PN_EditTxt(Me.lblConnectionString.Text)
            ' Opens the editor at the mouse position, prefilled with the current connection
            ' string.
            FormToShow.Location = MousePosition

            If FormToShow.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.lblConnectionString.Text = FormToShow.txtIMPUT.Text
                G_Postavke_LOCAL.ConnectionString = FormToShow.txtIMPUT.Text

                ' Marks the settings as changed so FormClosing writes them out. G_ConString is
                ' updated as well, so later connections in this session use the new string.
                is_PostavkeChanged = True
                G_ConString = FormToShow.txtIMPUT.Text
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAppDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppDir.Click
        Try
            Dim openFile As New System.Windows.Forms.FolderBrowserDialog

            ' Settings are saved only on OK; Cancel returns without saving.
            If openFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.Save()
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Gates settings saves in CheckedChanged handlers; it starts False and LoadMySettings sets it
    ''' to True.
    ''' </summary>
    Dim bSave As Boolean = False
    ''' <summary>
    ''' Set by a connection string edit and read by FormClosing to decide whether to write the
    ''' config file.
    ''' </summary>
    Dim is_PostavkeChanged As Boolean = False


End Class

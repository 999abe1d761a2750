' Handles the connection and general-options part of a super-admin settings form. A connection
' string is built from the server, database, user and password fields and tested by opening and
' closing a DAL_Common connection; a passing test leaves the string in lblConnectionStringTest,
' and Button1_Click applies it either to My.Settings or to G_Postavke_LOCAL, then reloads the
' database settings. Checkbox handlers write user options straight to My.Settings, guarded by
' bSave, or write local options onto G_Postavke_LOCAL and raise is_PostavkeChanged. Database-wide
' options on G_Postavke_DB go through frm_BASE_DB_Get with SetAction(12, ...), guarded by
' m_FORM_LOADED. The remaining buttons open helper dialogs for lists, imports and database
' updates.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gates the handlers that write straight to My.Settings. While it is False, check and
    ''' selection changes leave the stored settings untouched, for example when controls are being
    ''' filled.
    ''' </summary>
    Dim bSave As Boolean = False
    ''' <summary>
    ''' Marks that G_Postavke_LOCAL was changed in memory. Handlers in this file set it but do not
    ''' save that object themselves, so persisting it is left to whatever reads this flag.
    ''' </summary>
    Dim is_PostavkeChanged As Boolean = False

    Dim m_is_bussy As Boolean = False
    ''' <summary>
    ''' Guards the G_Postavke_DB handlers. Button1_Click clears it around LoadDBSettings, so
    ''' CheckedChanged events raised while controls are refreshed do not start another trip through
    ''' frm_BASE_DB_Get.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub cbShowReportPreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowReportPreview.CheckedChanged
        Try
            ' Without this guard, filling the checkbox from stored settings would write the same
            ' value back and call Save.
            If bSave = False Then Exit Sub
            If cbShowReportPreview.Checked = True Then
                My.Settings.ShowReportPreview = True
            Else
                My.Settings.ShowReportPreview = False
            End If
            ' Save writes to the user settings store at once, so each toggle is persisted on its
            ' own rather than when the form closes.
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrinter.SelectedIndexChanged
        Try
            If bSave = True Then
                ' The printer is stored by its displayed text, not by index, so it still matches
                ' if the combo's list order changes.
                My.Settings.Printer = cmbPrinter.Text
                My.Settings.Save()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like clicking OK. btnOK_Click receives Nothing for both sender and args,
            ' so it must not depend on them. Every other key is passed on to ShowPrecaci.
            btnOK_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub btn_test_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_test.Click
        Dim IsConnectionOK As Boolean = False
        ' DBase_TestConnection shows its own error messages, so a failed test needs no further
        ' handling here.
        IsConnectionOK = DBase_TestConnection()
        If IsConnectionOK = True Then
            If MessageBox.Show("Povezivanje na bazu podataka uspješno!" + vbCrLf + "Želite li postaviti connection string na novu bazu?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' On Yes, Button1_Click applies the string that the successful test has just
                ' stored in lblConnectionStringTest.
                Button1_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click, ToolStripMenuItem1.Click
        Try
            ' Works for any menu item whose owner is a ContextMenuStrip. SourceControl is the
            ' control the menu was opened on, and its Text is copied. If a cast fails, the
            ' exception is swallowed and nothing is copied.
            Dim toolStrip As ToolStripMenuItem = sender
            Dim contextMenu As ContextMenuStrip = toolStrip.Owner
            ' Passing False means the clipboard data is not kept after the application exits.
            Clipboard.SetDataObject(contextMenu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Public Function DBase_TestConnection() As Boolean
        ' All four fields are required, and text made only of whitespace counts as empty. Or
        ' evaluates every operand, which has no side effects here.
        If (txt_server.Text.Trim = "" Or txt_dbase.Text.Trim = "" Or _
             txt_user.Text.Trim = "" Or txt_pswd.Text.Trim = "") Then
            MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' Fields are used untrimmed, although the check above trimmed them. Example: server
        ' "srv1", database "db1", user "u", password "p" gives
        ' "server=srv1;database=db1;uid=u;pwd=p;".
        Dim m_connString As String = "server=" + txt_server.Text + ";database=" + txt_dbase.Text + ";uid=" + txt_user.Text + ";pwd=" + txt_pswd.Text + ";"
        Dim i_DAL_COMPANY As DAL_Common = New DAL_Common(m_connString)
        Try
            ' Opening and then closing the connection checks that the server is reachable and
            ' accepts the credentials; no query is run.
            i_DAL_COMPANY.OpenConnection()
            i_DAL_COMPANY.CloseConnection()
            ' Only success writes the tested string here, and Button1_Click reads it. A failed
            ' test leaves any earlier tested string in place.
            lblConnectionStringTest.Text = m_connString
            Return True

        Catch generatedExceptionName As Exception
            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" + vbCrLf + generatedExceptionName.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub btnEditConnectionString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditConnectionString.Click
        Try
            ' Opens a text editor prefilled with the current connection string. After OK, the
            ' edited value is read from its txtIMPUT box.
            Dim myto As frm_HELP_EditTxt_ORIG = New frm_HELP_EditTxt_ORIG(lblConnectionString.Text, True, "", 500, False, True, False)
            ' The editor opens at the mouse cursor, near the button that was clicked.
            myto.Location = MousePosition
            If myto.ShowDialog() = DialogResult.OK Then
                ' The label gets the trimmed text, while the settings and G_ConString below get
                ' the text as typed.
                lblConnectionString.Text = myto.txtIMPUT.Text.Trim
                ' With no G_Postavke_LOCAL, the string is saved to My.Settings at once. Otherwise
                ' it is stored on G_Postavke_LOCAL and marked as changed. G_ConString is updated
                ' in both branches.
                If G_Postavke_LOCAL Is Nothing Then
                    My.Settings.ConnString = myto.txtIMPUT.Text
                    My.Settings.Save()
                    G_ConString = myto.txtIMPUT.Text
                Else
                    G_Postavke_LOCAL.ConnectionString = myto.txtIMPUT.Text
                    is_PostavkeChanged = True
                    G_ConString = myto.txtIMPUT.Text
                End If
                ' Parses the new string back into the four test fields, so a later test uses the
                ' edited values.
                LoadConnString_To_Controls(myto.txtIMPUT.Text.Trim)
            End If
            myto.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a connection string into the server, database, user and password fields through
    ''' BASE_ConnectionString. If the constructor throws, all fields keep their old values; if a
    ''' later property throws, the fields set before it are already updated.
    ''' </summary>
    Sub LoadConnString_To_Controls(ByVal m_ConnectionString As String)
        Dim i_Helper As BASE_ConnectionString
        Try

            ' Trimming first keeps leading or trailing blanks away from the parser.
            m_ConnectionString = m_ConnectionString.Trim
            i_Helper = New BASE_ConnectionString(m_ConnectionString)
            txt_server.Text = i_Helper.Server
            txt_dbase.Text = i_Helper.Baza
            txt_user.Text = i_Helper.User
            txt_pswd.Text = i_Helper.Password

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbLong_ERROR_Desc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLong_ERROR_Desc.CheckedChanged
        Try
            ' Same bSave guard as cbShowReportPreview, so filling the control does not rewrite the
            ' setting.
            If Not bSave Then Exit Sub
            If cbLong_ERROR_Desc.Checked = True Then
                My.Settings.LOG_LongErrorDescriptions = True
            Else
                My.Settings.LOG_LongErrorDescriptions = False
            End If
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAppDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myF As FolderBrowserDialog = New FolderBrowserDialog
            If myF.ShowDialog() = DialogResult.OK Then
                ' Only the label receives the chosen folder. Save then writes whatever settings
                ' are pending. Cancel exits without changes.
                lbl_G_ApplicationPath.Text = myF.SelectedPath
                My.Settings.Save()
            Else
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'SETIRANJE NOVOG CONNECTION STRINGA U APP SETTING
        Try
            ' An empty test label means no test has passed yet, so the click does nothing except
            ' set m_FORM_LOADED.
            If lblConnectionStringTest.Text.Trim <> "" Then
                lblConnectionString.Text = lblConnectionStringTest.Text
                ' Same branching as btnEditConnectionString_Click: settings file when there is no
                ' G_Postavke_LOCAL, otherwise the in-memory object plus the change flag.
                If G_Postavke_LOCAL Is Nothing Then
                    My.Settings.ConnString = lblConnectionStringTest.Text
                    My.Settings.Save()
                    G_ConString = lblConnectionStringTest.Text
                Else
                    G_Postavke_LOCAL.ConnectionString = lblConnectionStringTest.Text
                    is_PostavkeChanged = True
                    G_ConString = lblConnectionStringTest.Text
                End If


                ' UCITAVANJE POSTAVKI SUSTAVA IZ BAZE PODATAKA
                G_Postavke_DB = New BASE_Postavke_System

                ' G_Postavke_DB has just been replaced with a new object. m_FORM_LOADED is cleared
                ' so the CheckedChanged events raised by LoadDBSettings do not send values back
                ' through frm_BASE_DB_Get.
                m_FORM_LOADED = False
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Placed after the Try block, so it runs after an exception and after an empty test label
        ' alike, leaving the database handlers enabled in every case.
        m_FORM_LOADED = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            Dim ofrm_dok As frm_FIX_BillList_ORIG = New frm_FIX_BillList_ORIG
            ' Shown modally; this form waits until the bill list is closed, then disposes it.
            ofrm_dok.ShowDialog()
            ofrm_dok.Dispose()
            ofrm_dok = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbNivoCijena_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDisplayMode.ValueChanged
        Try
            ' Handles cmbDisplayMode despite the name. SelectedIndex is 0-based and is -1 with
            ' nothing selected. Unlike the checkbox handlers, there is no Nothing check, so a
            ' missing G_Postavke_LOCAL surfaces as the caught exception's message.
            G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = cmbDisplayMode.SelectedIndex
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbFiskalizacija_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub


    Private Sub btnFISKAL_CHANGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFISKAL_CHANGE.Click

        Try
            ' Ignored until the form has finished loading, so refreshing the controls cannot
            ' toggle the fiscal flag.
            If m_FORM_LOADED = False Then Exit Sub
            ' The flag is flipped on G_Postavke_DB before the dialog runs, because SetAction
            ' receives the whole object. On failure, the flag is flipped back, the dialog's error
            ' text is shown and the screen is not reloaded.
            G_Postavke_DB.FIN_FISKAL_ACTIVE = Not G_Postavke_DB.FIN_FISKAL_ACTIVE
            Dim myFrmPDV As frm_BASE_DB_Get = New frm_BASE_DB_Get
            ' The two year-closed handlers make the same SetAction(12, G_Postavke_DB) call, so all
            ' three pass the whole object, not just the changed field.
            myFrmPDV.SetAction(12, G_Postavke_DB)
            myFrmPDV.ShowDialog()
            ' isOK decides the outcome. On success, LoadDBSettings refreshes the controls from
            ' G_Postavke_DB, with m_FORM_LOADED still set.
            If myFrmPDV.isOK Then
                LoadDBSettings()
            Else
                G_Postavke_DB.FIN_FISKAL_ACTIVE = Not G_Postavke_DB.FIN_FISKAL_ACTIVE
                MessageBox.Show(myFrmPDV.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myFrmPDV.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnList_DB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList_DB.Click
        Try

            ' After OK, the chosen name goes into the database field only. The applied connection
            ' string is unchanged until a new test passes and is applied.
            Dim myFRM_LIST As frm_FIX_Lista = New frm_FIX_Lista(True, 1) '1:170208 BASE SETUPTABLE 
            If myFRM_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txt_dbase.Text = myFRM_LIST.CHOSED_NAME
            End If
            myFRM_LIST.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btn_DB_CREATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Lets the database name be typed in an editor at the cursor. The result is trimmed
            ' and, like the list picker, only fills txt_dbase.
            Dim mT As frm_HELP_EditTxt_ORIG = New frm_HELP_EditTxt_ORIG(txt_dbase.Text, False, "", 500, False, True, False)
            mT.Location = MousePosition
            If mT.ShowDialog() = DialogResult.OK Then
                txt_dbase.Text = mT.txtIMPUT.Text.Trim
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Try

            ' Uses the applied connection string from lblConnectionString, not the tested one,
            ' together with the stored create path.
            Dim myFrmX As UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M = New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(lblConnectionString.Text, G_Postavke_LOCAL.SQL_DATABASE_CREATE_PATH)
            myFrmX.ShowDialog()
            ' The path is read back after every close, whatever the dialog result. A missing
            ' G_Postavke_LOCAL ends in the Info message box.
            G_Postavke_LOCAL.SQL_DATABASE_CREATE_PATH = myFrmX.m_SQL_PATH
            myFrmX.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnUvozFirmiExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUvozFirmiExcel.Click
        Try

            Dim fr As frm_BASE_IMP_CompanysContacts = New frm_BASE_IMP_CompanysContacts(1)
            '                                           imajuci partnere u vidu ugovornih partnera (1)
            fr.ShowDialog()
            ' Disposed only when ShowDialog returns normally; an exception goes straight to the
            ' error box.
            fr.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbPonudeMaloprodaja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPonudeMaloprodaja.CheckedChanged
        Try

            ' Each local-option checkbox follows this pattern: with no G_Postavke_LOCAL, it shows
            ' a message and returns; otherwise it copies Checked and raises is_PostavkeChanged. On
            ' the refusal path, the checkbox keeps its new visual state.
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The value lives only in memory on G_Postavke_LOCAL until whatever reads
            ' is_PostavkeChanged saves it.
            G_Postavke_LOCAL.MP_HAVE_PONUDE = cbPonudeMaloprodaja.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbRezervacije_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRezervacije.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same pattern as cbPonudeMaloprodaja; the checkbox state is copied as it is, with no
            ' confirmation.
            G_Postavke_LOCAL.HAVE_RESERVATIONS = cbRezervacije.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbAllowChangeNotFiskalBill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAllowChangeNotFiskalBill.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same pattern; only the flag in G_Postavke_LOCAL changes here, and no bill data is
            ' touched.
            G_Postavke_LOCAL.ALLOW_CHANGE_NOT_FISKALIZED_BILL = cbAllowChangeNotFiskalBill.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbIzvoz_MICRONIC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbExport_MICRONIC.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same pattern, setting EXPORT_MICRONIC from the checkbox.
            G_Postavke_LOCAL.EXPORT_MICRONIC = cbExport_MICRONIC.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbMP_MPC_CHANGE_FOR_USLUGA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMP_MPC_CHANGE_FOR_USLUGA.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same pattern, setting MP_MPC_CHANGE_FOR_USLUGA from the checkbox.
            G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA = cbMP_MPC_CHANGE_FOR_USLUGA.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbMALOPRODAJA_REKAPITULACIJA_UTRZAKA_FOOL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMP_REKAPITULACIJA_UTRZAKA_FOOL.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Handles cbMP_REKAPITULACIJA_UTRZAKA_FOOL, whose name differs from this method's
            ' name; same pattern.
            G_Postavke_LOCAL.MP_REKAPITULACIJA_UTRZAKA_FOOL = cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbUSE_ARTIKLI_WITH_PP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUSE_PP_OPTION.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Handles cbUSE_PP_OPTION despite the method name; same pattern.
            G_Postavke_LOCAL.USE_PP_OPTION = cbUSE_PP_OPTION.Checked
            is_PostavkeChanged = True


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ofrm As frm_FIX_ArtikliUvoz_FIX_SIFRA

        Try
            ofrm = New frm_FIX_ArtikliUvoz_FIX_SIFRA
            ' Opens the article import dialog modally, then disposes it and clears the reference.
            ofrm.ShowDialog()
            ofrm.Dispose()
            ofrm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cbTEST_MODE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTEST_MODE.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same pattern; TEST_MODE is held in memory until G_Postavke_LOCAL is saved elsewhere.
            G_Postavke_LOCAL.TEST_MODE = cbTEST_MODE.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbUSE_PN_OPTION_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUSE_PN_OPTION.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same pattern, setting USE_PN_OPTION from the checkbox.
            G_Postavke_LOCAL.USE_PN_OPTION = cbUSE_PN_OPTION.Checked
            is_PostavkeChanged = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cb_SYS_YEAR_CLOSED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SYS_YEAR_CLOSED.CheckedChanged
        Try
            ' Checks for Nothing before m_FORM_LOADED, in the reverse order of the ALLOW_EDIT
            ' handler below; both checks must pass before anything is sent.
            If G_Postavke_DB Is Nothing Then
                Exit Sub
            End If

            If m_FORM_LOADED = False Then Exit Sub
            ' The value comes from the checkbox. On failure, only the error text is shown, and
            ' G_Postavke_DB keeps the value written here.
            G_Postavke_DB.SYS_YEAR_CLOSED = cb_SYS_YEAR_CLOSED.Checked
            Dim myFrmPDV As frm_BASE_DB_Get = New frm_BASE_DB_Get
            myFrmPDV.SetAction(12, G_Postavke_DB)
            myFrmPDV.ShowDialog()
            If myFrmPDV.isOK Then
                LoadDBSettings()
            Else
                MessageBox.Show(myFrmPDV.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myFrmPDV.Dispose()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cb_SYS_YEAR_CLOSED_ALLOW_EDIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SYS_YEAR_CLOSED_ALLOW_EDIT.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB Is Nothing Then
                Exit Sub
            End If
            ' Same flow as the year-closed handler: write the checkbox value, pass the whole
            ' object through action 12, reload on success.
            G_Postavke_DB.SYS_YEAR_CLOSED_ALLOW_EDIT = cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Checked
            Dim myFrmPDV As frm_BASE_DB_Get = New frm_BASE_DB_Get
            myFrmPDV.SetAction(12, G_Postavke_DB)
            myFrmPDV.ShowDialog()
            If myFrmPDV.isOK Then
                LoadDBSettings()
            Else
                MessageBox.Show(myFrmPDV.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            myFrmPDV.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cbOPCIJA_BRZOG_ZATVARANJA_RACUNA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.CheckedChanged
        Try

            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same G_Postavke_LOCAL pattern as the other local options, setting
            ' OPCIJA_BRZOG_ZATVARANJA_RACUNA.
            G_Postavke_LOCAL.OPCIJA_BRZOG_ZATVARANJA_RACUNA = cbOPCIJA_BRZOG_ZATVARANJA_RACUNA.Checked
            is_PostavkeChanged = True


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

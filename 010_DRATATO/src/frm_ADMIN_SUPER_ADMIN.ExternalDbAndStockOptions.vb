' Edits the two external database connection strings and many settings flags on the super-admin
' form. Each connection string is typed into a text editor dialog, then shown on its label, parsed
' into controls by LoadConnString_To_Controls, and tested with DAL_Common. Flag handlers fall into
' two groups. Changes to G_Postavke_LOCAL only set a property and is_PostavkeChanged. Changes to
' G_Postavke_DB are written at once, either by frm_BASE_DB_Get action 12 or by a direct UPDATE on
' DB_SETTINGS, and then reloaded. Only the G_Postavke_DB handlers check m_FORM_LOADED, so filling
' their checkboxes while the form loads does not trigger a database write.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the button and a click on lblEXTERN_DELTA_OMEGA open the editor, which starts with the
    ''' label's current text. Nothing changes unless the dialog returns OK.
    ''' </summary>
    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click, lblEXTERN_DELTA_OMEGA.Click
        Try
            Dim oIMPUT As New frm_HELP_EditTxt_ORIG(Me.lblEXTERN_DELTA_OMEGA.Text, True, "", 500, False, True, False)
            ' MousePosition is in screen coordinates, so the editor is placed at the cursor.
            oIMPUT.Location = MousePosition
            If oIMPUT.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The label is updated on OK even when no user is logged in, so it can show a
                ' value that was never stored in the settings.
                Me.lblEXTERN_DELTA_OMEGA.Text = oIMPUT.txtIMPUT.Text.Trim()
                If G_Postavke_LOCAL Is Nothing Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                        "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The setting keeps the text as entered, while the label and
                    ' LoadConnString_To_Controls get the trimmed form. For example, a value with
                    ' trailing spaces is stored with those spaces.
                    G_Postavke_LOCAL.EXTERN_DELTA_OMEGA = oIMPUT.txtIMPUT.Text
                    is_PostavkeChanged = True
                End If
                ' This runs on every OK, whether or not the value was stored, so the controls
                ' always reflect the edited text.
                Me.LoadConnString_To_Controls(oIMPUT.txtIMPUT.Text.Trim())
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Tests the string stored in G_Postavke_LOCAL.EXTERN_DELTA_OMEGA, not the label, so a value
    ''' edited while not logged in is never tested. If G_Postavke_LOCAL is Nothing, the outer Catch
    ''' shows the error message.
    ''' </summary>
    Private Sub btnTestExternDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestExternDB.Click
        ' DBase_TestConnection is called before and outside both Try blocks, so an exception it
        ' raises is not handled by either Catch below.
        Dim l_ret As Boolean = DBase_TestConnection()
        Try
            ' The DAL_Common constructor sits outside the inner Try. A failure while building it
            ' shows only the exception text, without the "not successful" prefix that an open
            ' failure gets.
            Dim l_DAL As New DAL_Common(G_Postavke_LOCAL.EXTERN_DELTA_OMEGA)
            Try
                ' The connection is opened and closed at once, so the test only proves that a
                ' connection can be established.
                l_DAL.OpenConnection()
                l_DAL.CloseConnection()
                MessageBox.Show("Uspješno povezivanje na bazu podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbCrLf & ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cbFIN_EURO_BILL_PONUDA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFIN_EURO_BILL_PONUDA.CheckedChanged
        Try
            ' Setting Checked while the form fills its controls raises this event. The guard stops
            ' that from writing to the database.
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                ' The in-memory object is changed first. If the UPDATE below throws, it keeps the
                ' new value and LoadPostavkeDB is not reached.
                G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA = Me.cbFIN_EURO_BILL_PONUDA.Checked
                Dim l_int As Integer
                ' The flag is turned into a number for the SQL text. For example, Checked = True
                ' produces "SET FIN_HAVE_EUR_BILL_PONUDA = 1".
                If Me.cbFIN_EURO_BILL_PONUDA.Checked Then
                    l_int = 1
                Else
                    l_int = 0
                End If
                ' This uses the main connection string G_ConString, not either external one. Using
                ' disposes the connection even when ExecuteNonQuery throws.
                Using l_conn As New SqlConnection(G_ConString)
                ' The statement has no WHERE clause, so every row of DB_SETTINGS receives the
                ' value.
                Dim l_cmd As New SqlCommand("UPDATE [DB_SETTINGS] " & _
                                       " SET FIN_HAVE_EUR_BILL_PONUDA = " & l_int.ToString, l_conn)
                l_conn.Open()
                l_cmd.ExecuteNonQuery()
                l_conn.Close()
                End Using
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloading after the write lets G_Postavke_DB reflect what the database now
                ' holds.
                LoadPostavkeDB()
            End If
        Catch ex As Exception
            ' Failures here are shown with the Information icon and an "Info" caption, not the
            ' error caption used elsewhere.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmb_MEMBERSHIP_CARD_TYPE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_MEMBERSHIP_CARD_TYPE.ValueChanged
        Try

            ' Without a logged-in user the login notice is shown. SelectedIndex is stored as is,
            ' including -1 when nothing is selected.
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.MEM_CARD_TYPE = Me.cmb_MEMBERSHIP_CARD_TYPE.SelectedIndex
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbARTICAL_SIFRA_SEARCH_OPTION_INDEX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbARTICAL_SIFRA_SEARCH_INDEX.ValueChanged
        Try
            ' Without a logged-in user the login notice is shown. An index of -1 is stored
            ' unchanged.
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = Me.cmbARTICAL_SIFRA_SEARCH_INDEX.SelectedIndex
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cb_WO_AllowMultipleIzdatnice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_WO_AllowMultipleIzdatnice.CheckedChanged
        Try
            ' There is no m_FORM_LOADED check. Any change of Checked, including one made by code,
            ' writes the setting and marks it changed.
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_Postavke_LOCAL.WO_ALLOW_cb_WO_AllowMultipleIzdatnice = Me.cb_WO_AllowMultipleIzdatnice.Checked
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes only to the local settings object and sends nothing to the database, unlike the
    ''' handlers that change G_Postavke_DB.
    ''' </summary>
    Private Sub cbRM_PRIMKA_VALUTNA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRM_PRIMKA_VALUTNA.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.RM_PRIMKA_VALUTNA = Me.cbRM_PRIMKA_VALUTNA.Checked
                ' The flag is set on any change, even when the box is toggled back to its original
                ' state.
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same local-settings pattern: without a logged-in user only the notice appears and the
    ''' property is left unchanged.
    ''' </summary>
    Private Sub cbRM_ALLOW_NAB_PRICE_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRM_ALLOW_NAB_PRICE_0.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.RM_ALLOW_NAB_PRICE_0 = Me.cbRM_ALLOW_NAB_PRICE_0.Checked

                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies Checked into FIN_RN_OTP_WUTHOUT_VRSTA when a user is logged in. There is no load
    ''' guard, so this also runs when code sets the checkbox.
    ''' </summary>
    Private Sub cbOdabirVrsteRacuna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOdabirBezVrsteRacuna.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.FIN_RN_OTP_WUTHOUT_VRSTA = Me.cbOdabirBezVrsteRacuna.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the checkbox state in RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI on the local settings,
    ''' following the same login check as its neighbours.
    ''' </summary>
    Private Sub cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI = Me.cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frm_BASE_IMP_CompanysContacts modally with the argument 2 and disposes it after it
    ''' closes. If ShowDialog throws, Dispose is skipped and the Catch shows the message.
    ''' </summary>
    Private Sub btnExcelLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelLanguage.Click
        Try
            Dim frm_1 As New frm_BASE_IMP_CompanysContacts(2)
            frm_1.ShowDialog()
            frm_1.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Database-wide flag. After the load guard, the property is set on G_Postavke_DB and the whole
    ''' object is handed to frm_BASE_DB_Get. The outcome is read from isOK after the dialog closes.
    ''' </summary>
    Private Sub cbPP_MARZA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSYS_HAVE_PP_MARZA.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                G_Postavke_DB.SYS_HAVE_PP_MARZA = cbSYS_HAVE_PP_MARZA.Checked
                Dim sdf As New frm_BASE_DB_Get
                ' Action 12 with G_Postavke_DB is the save path shared by every G_Postavke_DB
                ' checkbox in this form except cbFIN_EURO_BILL_PONUDA, which uses its own UPDATE.
                sdf.SetAction(12, G_Postavke_DB)
                sdf.ShowDialog()
                If sdf.isOK = True Then
                    ' On success, LoadDBSettings reloads the settings so they reflect what was
                    ' saved.
                    LoadDBSettings()
                Else
                    ' On failure, G_Postavke_DB and the checkbox both keep the new value, and only
                    ' m_bw_ErrMess is shown.
                    MessageBox.Show(sdf.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                sdf.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Local flag RM_PRIMKA_OTKUPNI_BLOK follows the logged-in check, and nothing is written to the
    ''' database here.
    ''' </summary>
    Private Sub cbRM_PRIMKA_OTKUPNI_BLOK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRM_PRIMKA_OTKUPNI_BLOK.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.RM_PRIMKA_OTKUPNI_BLOK = Me.cbRM_PRIMKA_OTKUPNI_BLOK.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Local flag FIN_ART_AVAILABLE_NO_EDIT: without a logged-in user the checkbox changes
    ''' visually, but the setting does not.
    ''' </summary>
    Private Sub cb_FIN_ART_AVAILABLE_NO_EDIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_FIN_ART_AVAILABLE_NO_EDIT.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.FIN_ART_AVAILABLE_NO_EDIT = Me.cb_FIN_ART_AVAILABLE_NO_EDIT.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same save and reload sequence as cbPP_MARZA_CheckedChanged, applied to SYS_HAVE_PNP.
    ''' </summary>
    Private Sub cbSYS_HAVE_PNP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSYS_HAVE_PNP.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                G_Postavke_DB.SYS_HAVE_PNP = cbSYS_HAVE_PNP.Checked
                Dim sdf As New frm_BASE_DB_Get
                sdf.SetAction(12, G_Postavke_DB)
                sdf.ShowDialog()
                If sdf.isOK = True Then
                    LoadDBSettings()
                Else
                    MessageBox.Show(sdf.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors UltraButton2_Click for EXTERN_CASE_BLUE, but only the button is wired, not a click
    ''' on the label.
    ''' </summary>
    Private Sub UltraButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton3.Click
        Try
            Dim oIMPUT As New frm_HELP_EditTxt_ORIG(Me.lblEXTERN_CASE_BLUE.Text, True, "", 500, False, True, False)
            oIMPUT.Location = MousePosition
            If oIMPUT.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.lblEXTERN_CASE_BLUE.Text = oIMPUT.txtIMPUT.Text.Trim()
                If G_Postavke_LOCAL Is Nothing Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                        "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' As with the other connection string, the stored text is not trimmed, while
                    ' the label and the parse use the trimmed text.
                    G_Postavke_LOCAL.EXTERN_CASE_BLUE = oIMPUT.txtIMPUT.Text
                    is_PostavkeChanged = True
                End If
                Me.LoadConnString_To_Controls(oIMPUT.txtIMPUT.Text.Trim())
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same test as btnTestExternDB_Click, but for EXTERN_CASE_BLUE. With no logged-in user, the
    ''' outer Catch shows the error message.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim l_ret As Boolean = DBase_TestConnection()
        Try
            Dim l_DAL As New DAL_Common(G_Postavke_LOCAL.EXTERN_CASE_BLUE)
            Try
                ' Open and close only, so success means the EXTERN_CASE_BLUE string can reach its
                ' server. Open failures get the "not successful" prefix.
                l_DAL.OpenConnection()
                l_DAL.CloseConnection()
                MessageBox.Show("Uspješno povezivanje na bazu podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbCrLf & ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Has an empty body and leaves e.Cancel untouched, so the context menu opens as it would
    ''' without a handler.
    ''' </summary>
    Private Sub cmsCoppyCancel_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsCoppyCancel.Opening

    End Sub

    ''' <summary>
    ''' After a licence is entered and confirmed, the licence structure is reloaded and checked
    ''' again. The Catch is empty, so any exception here, including one from CLng, ends the handler
    ''' without a message.
    ''' </summary>
    Private Sub btnLicenca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicenca.Click
        Try
            Dim frm_1 As New frm_BASE_Licence_insert
            ' TopMost keeps the licence dialog above other windows while it is open.
            frm_1.TopMost = True
            frm_1.ShowDialog()
            ' After ShowDialog returns, frm_1.DialogResult holds the same value ShowDialog
            ' returned.
            If frm_1.DialogResult = Windows.Forms.DialogResult.OK Then
                ' mod_lic_CheckLicence reads var_licence_structure.serial_number, so it runs only
                ' after mod_lic_GetLICstructure has been called.
                mod_lic_GetLICstructure()
                ' CLng throws if var_lic_computer_id_calculated cannot be converted to a Long,
                ' either because it is not numeric or is out of range. That exception lands in the
                ' empty Catch.
                mod_lic_CheckLicence(CLng(var_lic_computer_id_calculated), var_licence_structure.serial_number)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the checkbox in FIN_MP_HAVE_PRIJENOS_VP when a user is logged in, otherwise shows the
    ''' notice.
    ''' </summary>
    Private Sub cbShowPrijenosVeleprodaja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowPrijenosVeleprodaja.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.FIN_MP_HAVE_PRIJENOS_VP = Me.cbShowPrijenosVeleprodaja.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the checkbox in RM_HAVE_PURCHASE_ORDER on the local settings and marks them changed.
    ''' </summary>
    Private Sub cbHAVE_PURCHASE_ORDER_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_HAVE_PURCHASE_ORDER.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.RM_HAVE_PURCHASE_ORDER = Me.cb_HAVE_PURCHASE_ORDER.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Database-wide flag saved through frm_BASE_DB_Get action 12, guarded by m_FORM_LOADED so
    ''' loading the form does not trigger a save dialog.
    ''' </summary>
    Private Sub cb_SER_IS_REGISTRACIJA_UNIQUE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SER_IS_REGISTRACIJA_UNIQUE.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                ' The in-memory value is set before the save dialog. If isOK is False, this value
                ' stays in G_Postavke_DB.
                G_Postavke_DB.SER_IS_REGISTRACIJA_UNIQUE = Me.cb_SER_IS_REGISTRACIJA_UNIQUE.Checked
                'here save any postavke data changed
                Dim sdf As New frm_BASE_DB_Get
                sdf.SetAction(12, G_Postavke_DB)
                sdf.ShowDialog()
                If sdf.isOK = True Then
                    LoadDBSettings()
                Else
                    MessageBox.Show(sdf.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for SER_IS_SASIJA_UNIQUE: guard, set the property, run action 12, then reload
    ''' or show m_bw_ErrMess.
    ''' </summary>
    Private Sub cb_SER_IS_SASIJA_UNIQUE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SER_IS_SASIJA_UNIQUE.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                G_Postavke_DB.SER_IS_SASIJA_UNIQUE = Me.cb_SER_IS_SASIJA_UNIQUE.Checked
                'here save any postavke data changed
                Dim sdf As New frm_BASE_DB_Get
                sdf.SetAction(12, G_Postavke_DB)
                sdf.ShowDialog()
                If sdf.isOK = True Then
                    LoadDBSettings()
                Else
                    MessageBox.Show(sdf.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Local flag RM_USE_SHORT_PRIMKA, set only when G_Postavke_LOCAL exists.
    ''' </summary>
    Private Sub cbRM_USE_SHORT_PRIMKA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRM_USE_SHORT_PRIMKA.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                G_Postavke_LOCAL.RM_USE_SHORT_PRIMKA = Me.cbRM_USE_SHORT_PRIMKA.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The checkbox means "enabled", while the setting stores "disabled".
    ''' </summary>
    Private Sub cbLOG_POREZNA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLOG_POREZNA.CheckedChanged
        Try
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav",
                    "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The value is negated. For example, a checked box gives LOG_POREZNA_DISABLED =
                ' False, and an unchecked box gives True.
                G_Postavke_LOCAL.LOG_POREZNA_DISABLED = Not Me.cbLOG_POREZNA.Checked
                is_PostavkeChanged = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' One empty Paint handler is shared by pan6, pan5 and panDodatneOpcije. It draws nothing
    ''' extra, so the panels paint as they would with no handler.
    ''' </summary>
    Private Sub pan6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pan6.Paint, pan5.Paint, panDodatneOpcije.Paint

    End Sub

    ''' <summary>
    ''' Database-wide SER_USE_YEAR_IN_LABEL, saved by action 12 and reloaded through LoadDBSettings
    ''' on success.
    ''' </summary>
    Private Sub cb_SER_USE_YEAR_IN_LABEL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SER_USE_YEAR_IN_LABEL.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                G_Postavke_DB.SER_USE_YEAR_IN_LABEL = Me.cb_SER_USE_YEAR_IN_LABEL.Checked
                'here save any postavke data changed
                Dim sdf As New frm_BASE_DB_Get
                sdf.SetAction(12, G_Postavke_DB)
                sdf.ShowDialog()
                If sdf.isOK = True Then
                    LoadDBSettings()
                Else
                    MessageBox.Show(sdf.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Last database-wide flag, SER_HAVE_OPERACIJE, with the same load guard, save dialog and
    ''' reload. Exceptions are shown with the Information icon.
    ''' </summary>
    Private Sub cb_SER_HAVE_OPERACIJE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SER_HAVE_OPERACIJE.CheckedChanged
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If G_Postavke_DB IsNot Nothing Then
                G_Postavke_DB.SER_HAVE_OPERACIJE = Me.cb_SER_HAVE_OPERACIJE.Checked
                'here save any postavke data changed
                Dim sdf As New frm_BASE_DB_Get
                sdf.SetAction(12, G_Postavke_DB)
                sdf.ShowDialog()
                If sdf.isOK = True Then
                    LoadDBSettings()
                Else
                    MessageBox.Show(sdf.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class

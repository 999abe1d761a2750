' Provides the handlers of an administrator settings form, opened by a login check that swaps the
' login panel for the main panel. Database-wide options go straight into columns of DB_SETTINGS
' through UPDATE statements without a WHERE clause, then LoadPostavkeDB and LoadDBSettings read
' the settings back. Per-user options only go into G_Postavke_LOCAL and set is_PostavkeChanged so
' they are saved later. Two buttons run bulk updates of reference prices in ARTIKLI, and others
' test connection strings. Most database handlers first check m_FORM_LOADED and G_Postavke_DB, and
' each catches its own exceptions.
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    Private Sub btnWEB_KEY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWEB_KEY.Click
        Try

            ' The editor opens at the mouse pointer with the text box's current value, and the
            ' edited value is read back from its txtIMPUT after it closes.
            Dim Fbr As New frm_HELP_EditTxt_ORIG(txtWEB_KEY.Text, True, "", 500, False, True, False)
            Fbr.Location = MousePosition
            ' Only OK stores anything; cancelling leaves both the box and the setting as they
            ' were.
            If Fbr.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The text box changes before the login check, so with no logged-in user it shows
                ' the new key while G_Postavke_LOCAL keeps nothing.
                txtWEB_KEY.Text = Fbr.txtIMPUT.Text.Trim

                If G_Postavke_LOCAL Is Nothing Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    G_Postavke_LOCAL.WOOCOMERCE_KEY = Fbr.txtIMPUT.Text.Trim
                    ' This marks the local settings as changed.
                    is_PostavkeChanged = True
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnWEB_SECRET_Click(sender As Object, e As EventArgs) Handles btnWEB_SECRET.Click
        Try

            ' This follows the same flow as btnWEB_KEY_Click but stores the secret instead of the
            ' key.
            Dim Fbr As New frm_HELP_EditTxt_ORIG(txtWEB_SECRET.Text, True, "", 500, False, True, False)
            Fbr.Location = MousePosition
            If Fbr.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtWEB_SECRET.Text = Fbr.txtIMPUT.Text.Trim

                If G_Postavke_LOCAL Is Nothing Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    G_Postavke_LOCAL.WOOCOMERCE_SECRET = Fbr.txtIMPUT.Text.Trim
                    ' This marks the local settings as changed.
                    is_PostavkeChanged = True
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbWOOCOMERCE_CREATE_NEW_CheckedChanged(sender As Object, e As EventArgs) Handles cbWOOCOMERCE_CREATE_NEW.CheckedChanged

        Try
            ' Setting the checkbox while the form loads also raises CheckedChanged, and without
            ' this guard that would write to the database.
            If m_FORM_LOADED = False Then Exit Sub
            ' With no database settings loaded, the toggle writes nothing and shows no message.
            If Not G_Postavke_DB Is Nothing Then
                Dim LocSqlCon As New SqlConnection(G_ConString)
                Dim LocQuerry As String = ""

                If cbWOOCOMERCE_CREATE_NEW.Checked = True Then
                    ' There is no WHERE clause, so every row of DB_SETTINGS gets the flag.
                    LocQuerry = "UPDATE [DB_SETTINGS]  SET WOOCOMERCE_CREATE_NEW = 1"
                Else
                    LocQuerry = "UPDATE [DB_SETTINGS]  SET WOOCOMERCE_CREATE_NEW = 0"
                End If

                ' The Finally closes the connection even when the UPDATE throws, and the exception
                ' then reaches the outer Catch.
                Dim LocSqlCom As New SqlCommand(LocQuerry, LocSqlCon)
                LocSqlCon.Open()
                Try
                    LocSqlCom.ExecuteNonQuery()
                Finally
                    LocSqlCon.Close()
                End Try
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' These reloads run only after a successful write, because an exception jumps
                ' straight to the message box.
                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub btnSidrene_Click(sender As Object, e As EventArgs) Handles btnSidrene.Click
        Try
            ' Clicks before the form has finished loading do nothing.
            If m_FORM_LOADED = False Then Exit Sub
            If Not G_Postavke_DB Is Nothing Then
                Dim LocSqlCon As New SqlConnection(G_ConString)
                ' Fills only articles with no reference price (zero or NULL), so a re-run never
                ' overwrites prices already set. The current ART_MPC becomes the reference price.
                ' Its date is the entry date if that falls after the fixed cutoff day, otherwise
                ' the cutoff day at midnight.
                Dim LocQuerry As String = "UPDATE ARTIKLI SET ART_MPC_SID=ART_MPC,ART_MPC_SID_DATE= case when ART_DATUM_UNOSA > '2026-9-10 23:59' then ART_DATUM_UNOSA else '2026-9-10' end WHERE ART_MPC_SID=0 OR ART_MPC_SID IS NULL"

                Dim LocSqlCom As New SqlCommand(LocQuerry, LocSqlCon)
                LocSqlCon.Open()
                Try
                    LocSqlCom.ExecuteNonQuery()
                Finally
                    LocSqlCon.Close()
                End Try
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If Not G_Postavke_DB Is Nothing Then
                Dim LocSqlCon As New SqlConnection(G_ConString)
                ' Touches only articles that already have a reference price, and rewrites just the
                ' date, never the price. This is the complement of the filter used by btnSidrene.
                ' The date rule is the same, with a different cutoff day.
                Dim LocQuerry As String = "UPDATE ARTIKLI SET ART_MPC_SID_DATE= case when ART_DATUM_UNOSA > '2025-5-2 23:59' then ART_DATUM_UNOSA else '2025-5-2' end WHERE NOT ART_MPC_SID=0 AND NOT ART_MPC_SID IS NULL"

                Dim LocSqlCom As New SqlCommand(LocQuerry, LocSqlCon)
                LocSqlCon.Open()
                Try
                    LocSqlCom.ExecuteNonQuery()
                Finally
                    LocSqlCon.Close()
                End Try
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Login panel: the same check as the travel-order super form. Enter in txtPassword calls this
    ''' with Nothing for sender and e.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The password is the fixed prefix followed by the current day of month and hour, with
            ' no zero padding, read at the moment of the click. On the 7th at 09:40 the suffix is
            ' "79", and on the 23rd at 18:05 it is "2318". The comparisons are case sensitive and
            ' joined with And, so both are always evaluated.
            If (txtUserName.Text = "superadmin" And txtPassword.Text = "<PASSWORD_PREFIX>" & Now.Day.ToString & Now.Hour.ToString) Then
                ' A match only swaps the login panel for the main panel, and nothing else records
                ' that the login happened.
                panLogin.Visible = False
                panMain.Visible = True
            Else
                MessageBox.Show("Greška. Neispravno korisničko ime ili lozinka!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A failed attempt clears both fields and puts focus back on the user name, so the
                ' next try starts from empty fields.
                txtUserName.Text = ""
                txtPassword.Text = ""
                txtUserName.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns Cancel to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Database options written straight to their DB_SETTINGS column, as cbSET_FIN_KUPON_POS does.
    ''' </summary>
    Private Sub cbDB_SETTINGS_CheckedChanged(sender As Object, e As EventArgs) Handles cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.CheckedChanged, cbFIN_COUNT_THREE_DEC_PLACES.CheckedChanged, cbFIN_HAVE_CJENICI.CheckedChanged, cbFIN_HAVE_PROFITNI_CENTAR.CheckedChanged, cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.CheckedChanged, cbFIN_MONRY_PAYMENT_ACTIVE.CheckedChanged, cbFIN_PRINT_PROMET_BLAGAJNICI.CheckedChanged, cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY.CheckedChanged, cbFIN_PROFITNI_CENTAR_URA_MANDATOTY.CheckedChanged, cbMEM_HAVE_LOYALTY.CheckedChanged, cbREZ_TYPE.CheckedChanged, cbRM_CAN_DELIVER_USLUGA.CheckedChanged, cbRS_MODULE_SMJENE_ACTIVE.CheckedChanged, cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.CheckedChanged, cbSER_EQUIPMENT_MODE.CheckedChanged, cbSER_HAVE_EQUIPMENT.CheckedChanged, cbSER_HAVE_EVIDENCIJE.CheckedChanged, cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.CheckedChanged, cbSER_HAVE_SN_ZATVARANJA.CheckedChanged, cbSER_MODULE_OPTOMETRIJA.CheckedChanged, cbSER_PRINT_HEADER.CheckedChanged, cbSET_SMS_ACTIVATED.CheckedChanged, cb_BASE_CONVERSION_SHOW_INFO.CheckedChanged, cb_FIN_HAVE_AMBALAZA.CheckedChanged, cb_FIN_NO_VP_IN_MP.CheckedChanged, cb_MP_ACCEPT_PRICES_FROM_OFFER.CheckedChanged, cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.CheckedChanged, cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.CheckedChanged, cb_RM_OBLIGATORY_FILD_INSERT.CheckedChanged, cb_SYS_BACKUP_SKIP_INFO.CheckedChanged, chk_FIN_HAVE_ERACUN.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then
                ' Each control in the Handles list needs a matching line below. With sCol left
                ' empty the UPDATE names no column, the server rejects it, and the Catch shows the
                ' error.
                Dim sCol As String = ""
                If sender Is cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME Then sCol = "BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME"
                If sender Is cbFIN_COUNT_THREE_DEC_PLACES Then sCol = "FIN_COUNT_THREE_DEC_PLACES"
                If sender Is cbFIN_HAVE_CJENICI Then sCol = "FIN_HAVE_CJENICI"
                If sender Is cbFIN_HAVE_PROFITNI_CENTAR Then sCol = "FIN_HAVE_PROFITNI_CENTAR"
                If sender Is cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND Then sCol = "FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND"
                If sender Is cbFIN_MONRY_PAYMENT_ACTIVE Then sCol = "FIN_MONRY_PAYMENT_ACTIVE"
                If sender Is cbFIN_PRINT_PROMET_BLAGAJNICI Then sCol = "FIN_PRINT_PROMET_BLAGAJNICI"
                If sender Is cbFIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY Then sCol = "FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY"
                If sender Is cbFIN_PROFITNI_CENTAR_URA_MANDATOTY Then sCol = "FIN_PROFITNI_CENTAR_URA_MANDATOTY"
                If sender Is cbMEM_HAVE_LOYALTY Then sCol = "MEM_HAVE_LOYALTY"
                If sender Is cbREZ_TYPE Then sCol = "REZ_TYPE"
                If sender Is cbRM_CAN_DELIVER_USLUGA Then sCol = "RM_CAN_DELIVER_USLUGA"
                If sender Is cbRS_MODULE_SMJENE_ACTIVE Then sCol = "RS_MODULE_SMJENE_ACTIVE"
                If sender Is cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR Then sCol = "SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR"
                If sender Is cbSER_EQUIPMENT_MODE Then sCol = "SER_EQUIPMENT_MODE"
                If sender Is cbSER_HAVE_EQUIPMENT Then sCol = "SER_HAVE_EQUIPMENT"
                If sender Is cbSER_HAVE_EVIDENCIJE Then sCol = "SER_HAVE_EVIDENCIJE"
                If sender Is cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE Then sCol = "SER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE"
                If sender Is cbSER_HAVE_SN_ZATVARANJA Then sCol = "SER_HAVE_SN_ZATVARANJA"
                If sender Is cbSER_MODULE_OPTOMETRIJA Then sCol = "SER_MODULE_OPTOMETRIJA"
                If sender Is cbSER_PRINT_HEADER Then sCol = "SER_PRINT_HEADER"
                If sender Is cbSET_SMS_ACTIVATED Then sCol = "SET_SMS_ACTIVATED"
                If sender Is cb_BASE_CONVERSION_SHOW_INFO Then sCol = "BASE_CONVERSION_SHOW_INFO"
                If sender Is cb_FIN_HAVE_AMBALAZA Then sCol = "FIN_HAVE_AMBALAZA"
                If sender Is cb_FIN_NO_VP_IN_MP Then sCol = "FIN_NO_VP_IN_MP"
                If sender Is cb_MP_ACCEPT_PRICES_FROM_OFFER Then sCol = "MP_ACCEPT_PRICES_FROM_OFFER"
                If sender Is cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME Then sCol = "PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME"
                If sender Is cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK Then sCol = "PRO_USE_PROJECT_DOC_PATH_FOR_TASK"
                If sender Is cb_RM_OBLIGATORY_FILD_INSERT Then sCol = "RM_OBLIGATORY_FILD_INSERT"
                If sender Is cb_SYS_BACKUP_SKIP_INFO Then sCol = "SYS_BACKUP_SKIP_INFO"
                If sender Is chk_FIN_HAVE_ERACUN Then sCol = "FIN_HAVE_ERACUN"

                Dim conn As New SqlConnection(G_ConString)
                Dim t As String
                ' The sender is cast to CheckBox, so every control in the Handles list must be
                ' one. Ticking cbSER_PRINT_HEADER, for example, builds UPDATE [DB_SETTINGS] SET
                ' SER_PRINT_HEADER = 1, which hits every row.
                If CType(sender, CheckBox).Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET " & sCol & " = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET " & sCol & " = 0"
                End If
                Dim sqlcmd As New SqlCommand(t, conn)
                conn.Open()
                sqlcmd.ExecuteNonQuery()
                conn.Close()

                ' The confirmation and both reloads run only after the UPDATE succeeded, because
                ' any exception jumps straight to the Info message box.
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub rbSER_OPIS_OPTION_0_CheckedChanged(sender As Object, e As EventArgs) Handles rbSER_OPIS_OPTION_0.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then
                Dim conn As New SqlConnection(G_ConString)
                Dim t As String
                ' CheckedChanged fires both when this radio button gains its check and when it
                ' loses it, and only this button is handled. Gaining the check writes 0 and losing
                ' it writes 1.
                If rbSER_OPIS_OPTION_0.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET SER_OPIS_OPTION = 0"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET SER_OPIS_OPTION = 1"
                End If
                Dim sqlcmd As New SqlCommand(t, conn)
                conn.Open()
                sqlcmd.ExecuteNonQuery()
                conn.Close()
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Per-user options: held in G_Postavke_LOCAL and flagged for the save on closing.
    ''' </summary>
    Private Sub cbLOCAL_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.CheckedChanged, cbLOG_ERROR.CheckedChanged, cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.CheckedChanged, cbRM_HIDE_IVENTURA_LABEL.CheckedChanged, cbSER_EQUIPMENT_MODE_IS_OFFLINE.CheckedChanged, cbSER_ONLY_USLUGA_ADD_IN_NALOG.CheckedChanged, cbSER_STAR_FORM_OPERACIJE_ACTIVITY.CheckedChanged, cb_DO_BANKA_ZATVARANJA_UI_RACUNA.CheckedChanged, cb_FIN_EXPORT_OTHER_ERP.CheckedChanged, cbEvidencije.CheckedChanged, cbShowQUERY.CheckedChanged
        Try
            ' No database is touched here. Without G_Postavke_LOCAL there is no logged-in user, so
            ' the change is refused and the flag keeps its old value.
            If G_Postavke_LOCAL Is Nothing Then
                MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The sender decides which single property is set, and that box's own Checked value is
            ' copied into it. At most one line matches per event.
            If sender Is cbFIN_PONUDA_HAVE_POTVRDA_PREUZ Then G_Postavke_LOCAL.FIN_PONUDA_HAVE_POTVRDA_PREUZ = cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Checked
            If sender Is cbLOG_ERROR Then G_Postavke_LOCAL.LOG_ERROR_ENABLED = cbLOG_ERROR.Checked
            If sender Is cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE Then G_Postavke_LOCAL.ODRZAVANJE_KARTICA_IZMJENA_ACTIVE = cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Checked
            If sender Is cbRM_HIDE_IVENTURA_LABEL Then G_Postavke_LOCAL.RM_HIDE_IVENTURA_LABEL = cbRM_HIDE_IVENTURA_LABEL.Checked
            If sender Is cbSER_EQUIPMENT_MODE_IS_OFFLINE Then G_Postavke_LOCAL.SER_EQUIPMENT_MODE_IS_OFFLINE = cbSER_EQUIPMENT_MODE_IS_OFFLINE.Checked
            If sender Is cbSER_ONLY_USLUGA_ADD_IN_NALOG Then G_Postavke_LOCAL.SER_ONLY_USLUGA_ADD_IN_NALOG = cbSER_ONLY_USLUGA_ADD_IN_NALOG.Checked
            If sender Is cbSER_STAR_FORM_OPERACIJE_ACTIVITY Then G_Postavke_LOCAL.SER_STAR_FORM_OPERACIJE_ACTIVITY = cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Checked
            If sender Is cb_DO_BANKA_ZATVARANJA_UI_RACUNA Then G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA = cb_DO_BANKA_ZATVARANJA_UI_RACUNA.Checked
            If sender Is cb_FIN_EXPORT_OTHER_ERP Then G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP = cb_FIN_EXPORT_OTHER_ERP.Checked
            If sender Is cbEvidencije Then G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL = cbEvidencije.Checked
            If sender Is cbShowQUERY Then G_Postavke_LOCAL.SHOW_SQL_QUERY_IN_DELTA_SYNC = cbShowQUERY.Checked
            ' The flag is set even when no line above matched, and it is what gets
            ' G_Postavke_LOCAL saved later.
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbWEW_SHOP_TYPE_ValueChanged(sender As Object, e As EventArgs) Handles cmbWEW_SHOP_TYPE.ValueChanged
        Try
            ' This stores the selected position rather than any item text, so a stored index only
            ' keeps its meaning while the item order stays the same.
            G_Postavke_LOCAL.EXTERN_MYSQL_WEB_SHOP_TYPE_INDEX = cmbWEW_SHOP_TYPE.SelectedIndex
            is_PostavkeChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Folder and text options of DB_SETTINGS: the new value is stored in its column as a
    ''' parameter, as btnSER_NALAZ_PATH does, then the settings are read again.
    ''' </summary>
    Private Sub SaveDBSetting(sCol As String, oValue As Object)
        ' When G_Postavke_DB is Nothing, nothing is saved and no message appears, even though
        ' callers have already changed their label.
        If (Not G_Postavke_DB Is Nothing) Then
            Dim conn As New SqlConnection(G_ConString)
            ' The column name is joined into the SQL text, so callers must pass a real DB_SETTINGS
            ' column. Only the value goes in as a parameter, named after the column, as in
            ' "@SER_NALOZI_PATH".
            Dim sqlcmd As New SqlCommand("UPDATE [DB_SETTINGS]  SET  " & sCol & " = @" & sCol, conn)
            ' AddWithValue takes the SQL type from the .NET value, so a String is sent as text and
            ' an Integer as int. That is why the numeric caller passes CInt rather than label
            ' text.
            sqlcmd.Parameters.AddWithValue("@" & sCol, oValue)
            conn.Open()
            sqlcmd.ExecuteNonQuery()
            conn.Close()
            MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadPostavkeDB()
            LoadDBSettings()
        End If
    End Sub

    Private Sub btnSER_NALOZI_PATH_Click(sender As Object, e As EventArgs) Handles btnSER_NALOZI_PATH.Click, btnSYS_NEW_SETUP_PATH.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            Dim fbr = New FolderBrowserDialog
            ' A cancelled dialog exits before any label or column changes.
            If fbr.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Two buttons share this handler, and any sender other than btnSER_NALOZI_PATH is
            ' treated as btnSYS_NEW_SETUP_PATH.
            If sender Is btnSER_NALOZI_PATH Then
                lblSER_NALOZI_PATH.Text = fbr.SelectedPath
                ' The label changes before the save, so if the save throws, the label shows the
                ' new path while the column keeps the old one.
                SaveDBSetting("SER_NALOZI_PATH", fbr.SelectedPath)
            Else
                lblSYS_NEW_SETUP_PATH.Text = fbr.SelectedPath
                SaveDBSetting("SYS_NEW_SETUP_PATH", fbr.SelectedPath)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblSER_NALOZI_PATH_Click(sender As Object, e As EventArgs) Handles lblSER_NALOZI_PATH.Click, lblSYS_NEW_SETUP_PATH.Click, lbl_FIN_SQL_ART_SCRIPT.Click
        ' An empty label means no path is set, so there is nothing to open.
        If CType(sender, Control).Text.Trim = "" Then Exit Sub
        ' The label's full text, untrimmed, goes to StartProces, and the same handler serves all
        ' three path labels.
        StartProces(CType(sender, Control).Text)
    End Sub

    Private Sub btn_FIN_SQL_ART_SCRIPT_Click(sender As Object, e As EventArgs) Handles btn_FIN_SQL_ART_SCRIPT.Click
        Try
            Dim FileBrowser As New OpenFileDialog
            If FileBrowser.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The setting is assigned before the label. If G_Postavke_LOCAL is Nothing the
            ' assignment throws, the empty Catch swallows it, and the label keeps its old text.
            G_Postavke_LOCAL.FIN_SQL_ART_SCRIPT = FileBrowser.FileName
            lbl_FIN_SQL_ART_SCRIPT.Text = FileBrowser.FileName
            is_PostavkeChanged = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Text options of DB_SETTINGS edited in the text box dialog and shown in the label beside the
    ''' button.
    ''' </summary>
    Private Sub btnDB_TEXT_Click(sender As Object, e As EventArgs) Handles btn_RM_OB_IZJAVA_PRODAVATELJA.Click, btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Click, btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' The seller-statement label and column are the defaults, and the two lines below
            ' replace both for the other buttons. In a single-line If, all the colon-joined
            ' statements run only when the condition holds.
            Dim lbl As Label = lblRM_OB_IZJAVA_PRODAVATELJA
            Dim sCol As String = "RM_OB_IZJAVA_PRODAVATELJA"
            If sender Is btnSER_NALAZ_ANAMNEZA_HEADER_TEXT Then lbl = lblSER_NALAZ_ANAMNEZA_HEADER_TEXT : sCol = "SER_NALAZ_ANAMNEZA_HEADER_TEXT"
            If sender Is btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING Then lbl = lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING : sCol = "SER_EQUIPMENT_MODE_ONLINE_CONN_STRING"
            ' The label also supplies the starting text of the editor, so the label and the stored
            ' value must agree.
            Dim fr As New frm_HELP_EditTxt_ORIG(lbl.Text, True, "", 1000, False, True, False)
            fr.Location = MousePosition
            If (fr.ShowDialog = DialogResult.OK) Then
                lbl.Text = fr.txtIMPUT.Text.Trim
                ' The trimmed text is stored, and an empty entry saves an empty string rather than
                ' NULL.
                SaveDBSetting(sCol, fr.txtIMPUT.Text.Trim)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSER_STATUS_CHECK_URL_Click(sender As Object, e As EventArgs) Handles btnSER_STATUS_CHECK_URL.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' No dialog opens here: whatever text lblSER_STATUS_CHECK_URL holds, trimmed, is
            ' saved.
            SaveDBSetting("SER_STATUS_CHECK_URL", lblSER_STATUS_CHECK_URL.Text.Trim)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnFIN_MAX_COUNT_Click(sender As Object, e As EventArgs) Handles btnFIN_MAX_COUNT.Click, btnQR_CODE_POS_WIDTH.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            Dim lbl As Control = lblFIN_MAX_COUNT
            Dim sCol As String = "FIN_MAX_COUNT"
            ' The starting value comes from G_Postavke_DB. With no database settings loaded this
            ' line throws, and the Info box shows the error.
            Dim iValue As Integer = G_Postavke_DB.FIN_MAX_COUNT
            If sender Is btnQR_CODE_POS_WIDTH Then lbl = lblQR_CODE_POS_WIDTH : sCol = "QR_CODE_POS_WIDTH" : iValue = G_Postavke_DB.QR_CODE_POS_WIDTH
            Dim frm As New frm_HELP_NUMERIC_orig("Unesite novu vrijednost!", iValue, False, 0, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' CInt rounds halves to the even number, so 2.5 becomes 2 and 3.5 becomes 4. The
                ' label and the column both get the same rounded value.
                lbl.Text = CInt(frm.CHOSED_VALUE).ToString
                SaveDBSetting(sCol, CInt(frm.CHOSED_VALUE))
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            ' An exception before this line skips the release.
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Per-user connection strings and paths of the outside programs, edited as UltraButton10 does.
    ''' </summary>
    Private Sub btnLOCAL_TEXT_Click(sender As Object, e As EventArgs) Handles btnNAVA_CONN_SET.Click, btnSWING_CONN_SET.Click, btnSN_SNACK_DB_PATH.Click, btnSN_SNACK_SERVICE_PATH.Click, UltraButton4.Click, Button6.Click, UltraButton5.Click
        Try
            ' The connection-string label is the default, and each If below replaces it for one
            ' button. The matching property is chosen again by sender after the dialog closes.
            Dim lbl As Label = lbl_NAVA_CONN_STR
            If sender Is btnSWING_CONN_SET Then lbl = lbl_SWING_CONN_STR
            If sender Is btnSN_SNACK_DB_PATH Then lbl = lblEXTERNAL_SN_SNACK_DB_PATH
            If sender Is btnSN_SNACK_SERVICE_PATH Then lbl = lblEXTERNAL_SN_SNACK_SERVICE_PATH
            If sender Is UltraButton4 Then lbl = lblEXTERN_TELRAVO
            If sender Is Button6 Then lbl = lblEXTERN_PRODUX
            If sender Is UltraButton5 Then lbl = lblEXTERN_MYSQL_WEB_SHOP
            Dim fr As New frm_HELP_EditTxt_ORIG(lbl.Text, True, "", 500, False, True, False)
            fr.Location = MousePosition
            If (fr.ShowDialog = DialogResult.OK) Then
                ' As in btnWEB_KEY_Click, the label changes even when the login check below then
                ' refuses to store the value.
                lbl.Text = fr.txtIMPUT.Text.Trim
                If (G_Postavke_LOCAL Is Nothing) Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If sender Is btnNAVA_CONN_SET Then G_Postavke_LOCAL.EXTERN_NAVA = fr.txtIMPUT.Text
                    If sender Is btnSWING_CONN_SET Then G_Postavke_LOCAL.EXTERN_SWING = fr.txtIMPUT.Text
                    If sender Is btnSN_SNACK_DB_PATH Then G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = fr.txtIMPUT.Text
                    If sender Is btnSN_SNACK_SERVICE_PATH Then G_Postavke_LOCAL.EXTERNAL_SN_SNACK_SERVICE_PATH = fr.txtIMPUT.Text
                    If sender Is UltraButton4 Then G_Postavke_LOCAL.EXTERN_TELRAVO = fr.txtIMPUT.Text
                    If sender Is Button6 Then G_Postavke_LOCAL.EXTERN_PRODUX = fr.txtIMPUT.Text
                    If sender Is UltraButton5 Then G_Postavke_LOCAL.EXTERN_MYSQL_WEB_SHOP = fr.txtIMPUT.Text
                    ' The flag is set only after a property was actually assigned.
                    is_PostavkeChanged = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Tests a database connection string the way btnTestExternDB does.
    ''' </summary>
    Private Sub btnTest_CONN_Click(sender As Object, e As EventArgs) Handles btnTest_NAVA_CONN.Click, btnTest_SWING_CONN.Click, btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Click
        Try
            ' The stored equipment connection string is the default, and the two other buttons
            ' switch to the per-user strings. The test uses the stored settings, not the label
            ' text, so an edit takes part only after it was stored.
            Dim sConn As String = G_Postavke_DB.SER_EQUIPMENT_MODE_ONLINE_CONN_STRING
            If sender Is btnTest_NAVA_CONN Then sConn = G_Postavke_LOCAL.EXTERN_NAVA
            If sender Is btnTest_SWING_CONN Then sConn = G_Postavke_LOCAL.EXTERN_SWING
            Dim l_DAL As New DAL_Common(sConn)
            Try
                ' Opening and at once closing the connection is the whole test, and any exception
                ' from either call counts as failure.
                l_DAL.OpenConnection()
                l_DAL.CloseConnection()
                MessageBox.Show("Uspješno povezivanje na bazu podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbCrLf & ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Tests the web shop's MySQL connection string (EXTERN_MYSQL_WEB_SHOP) the same way.</summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Try
            ' Using disposes the connection, which also closes it, even when Open throws. Open's
            ' exception then reaches the Catch and its message is shown.
            Using oConn As New MySql.Data.MySqlClient.MySqlConnection(G_Postavke_LOCAL.EXTERN_MYSQL_WEB_SHOP)
                oConn.Open()
            End Using
            ' This line is reached only when Open returned without error.
            MessageBox.Show("Uspješno povezivanje na bazu podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbCrLf & ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

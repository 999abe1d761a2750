' Saves administrator options the moment the user changes them, mostly as single-column UPDATEs on
' DB_SETTINGS built from a checkbox state or an edited text. Each database handler follows the
' same path: leave if the form is still loading (m_FORM_LOADED) or G_Postavke_DB is Nothing, run
' the UPDATE on a connection built from G_ConString, show a confirmation, then call LoadPostavkeDB
' and LoadDBSettings. The card-reader helper and web shop address go instead into the per-user
' G_Postavke_LOCAL and raise is_PostavkeChanged. One button looks a company up through
' cls_SudskiRegistarAPI and only displays a drafted footer text.
Imports MySql.Data.MySqlClient
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports System
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Reflection.Emit
Imports Newtonsoft.Json

Imports System.Math
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Management
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Net.NetworkInformation
Imports System.Security

Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the checkbox state straight to DB_SETTINGS as soon as it changes; there is no
    ''' separate save step for these options.
    ''' </summary>
    Private Sub cbSER_PRINT_TITLE_NALAZ_CheckedChanged(sender As Object, e As EventArgs) Handles cbSER_PRINT_TITLE_NALAZ.CheckedChanged
        Try
            ' CheckedChanged also fires when code sets Checked, so this guard keeps the initial
            ' filling of the checkboxes from writing to the database and showing a message for
            ' each one.
            If (m_FORM_LOADED = False) Then Exit Sub
            ' With no database settings object loaded, the handler does nothing at all: no write,
            ' no message and no reload.
            If (Not G_Postavke_DB Is Nothing) Then

                ' The connection is opened only inside the Using block below, which closes and
                ' disposes it even when ExecuteNonQuery throws.
                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' Checked maps to 1 and unchecked to 0; with, say, three rows in DB_SETTINGS,
                ' unchecking sets the column to 0 on all three.
                If cbSER_PRINT_TITLE_NALAZ.Checked Then
                    ' The UPDATE has no WHERE clause, so it sets the column on every row of
                    ' DB_SETTINGS; checked is stored as 1 and unchecked as 0.
                    t = "UPDATE [DB_SETTINGS]  SET SER_PRINT_TITLE_NALAZ = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET SER_PRINT_TITLE_NALAZ = 0"
                End If

                ' The command is bound to conn before the Using block, so it runs on the same
                ' connection that Using opens and then disposes.
                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                ' The confirmation is modal, so the reloads below start only after the user closes
                ' it.
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Both reloads run only after ExecuteNonQuery returns; if it throws, the catch
                ' shows the error and neither the confirmation nor the reloads happen.
                LoadPostavkeDB()
                ' Every DB_SETTINGS write in this file is followed by this same pair of calls in
                ' this order; a new handler written on this pattern should keep it.
                LoadDBSettings()
            End If

        Catch ex As Exception
            ' Database errors are reported with the "Info" caption and an Information icon, unlike
            ' the per-user handlers below, which use an Error icon.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Same immediate-save pattern as the report-title checkbox, for the BASE_CHECK_CONTACT_NAZIV
    ''' column: 1 when checked, 0 when unchecked, written to every row.
    ''' </summary>
    Private Sub cbBASE_CHECK_CONTACT_NAZIV_CheckedChanged(sender As Object, e As EventArgs) Handles cbBASE_CHECK_CONTACT_NAZIV.CheckedChanged
        Try
            ' Without this guard, setting Checked while the form fills its controls would already
            ' run the UPDATE and show a message.
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The UPDATE text is chosen from the state the checkbox holds after the change,
                ' not from the stored value.
                If cbBASE_CHECK_CONTACT_NAZIV.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET BASE_CHECK_CONTACT_NAZIV = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET BASE_CHECK_CONTACT_NAZIV = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick the report file and stores its full path on every row of DB_SETTINGS.
    ''' </summary>
    Private Sub btnSER_NALAZ_PATH_Click(sender As Object, e As EventArgs) Handles btnSER_NALAZ_PATH.Click
        Try
            ' Because the guard comes before the dialog, clicking during loading does not even
            ' open the file picker.
            If (m_FORM_LOADED = False) Then Exit Sub
            ' The same OpenFileDialog_Image dialog is used for the report file; Cancel leaves the
            ' memory value, the label and the database untouched.
            If OpenFileDialog_Image.ShowDialog = DialogResult.OK Then
                ' The limit is inclusive: a 100-character path is accepted, a 101-character one is
                ' refused and nothing is changed.
                If (OpenFileDialog_Image.FileName.Length > 100) Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' The in-memory value and the label change before the database write, so if the
                ' UPDATE fails they show the new path until the next reload.
                G_Postavke_DB.SER_NALAZ_PATH = OpenFileDialog_Image.FileName
                lblSER_NALAZ_PATH.Text = G_Postavke_DB.SER_NALAZ_PATH
                If (Not G_Postavke_DB Is Nothing) Then
                    Dim conn As New SqlConnection(G_ConString)
                    ' No WHERE clause, so every DB_SETTINGS row receives the same path.
                    Dim sqlcmd As New SqlCommand("UPDATE [DB_SETTINGS]  SET  SER_NALAZ_PATH = @SER_NALAZ_PATH", conn)
                    ' Passed as a parameter, so quotes or other SQL characters in the path are
                    ' stored as they are.
                    sqlcmd.Parameters.AddWithValue("@SER_NALAZ_PATH", G_Postavke_DB.SER_NALAZ_PATH)
                    Using conn
                        conn.Open()
                        sqlcmd.ExecuteNonQuery()
                    End Using
                    MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The reload runs only after a successful UPDATE and brings memory back in
                    ' line with what was stored.
                    LoadPostavkeDB()
                    LoadDBSettings()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the report path both in memory and in DB_SETTINGS.
    ''' </summary>
    Private Sub btnSER_NALAZ_PATH_DEL_Click(sender As Object, e As EventArgs) Handles btnSER_NALAZ_PATH_DEL.Click
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            ' Memory and label are cleared first, so even if the UPDATE below fails the form shows
            ' an empty path.
            G_Postavke_DB.SER_NALAZ_PATH = ""
            lblSER_NALAZ_PATH.Text = G_Postavke_DB.SER_NALAZ_PATH
            If (Not G_Postavke_DB Is Nothing) Then
                Dim conn As New SqlConnection(G_ConString)
                ' The column is set to NULL rather than an empty string, while the in-memory value
                ' becomes an empty string.
                Dim sqlcmd As New SqlCommand("UPDATE [DB_SETTINGS]  SET  SER_NALAZ_PATH = NULL", conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using
                ' Clearing shows the same confirmation and runs the same reload pair as choosing a
                ' new path.
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for RM_HIDE_IZDATNICA_NC, stored as 1 or 0 on every DB_SETTINGS row.
    ''' </summary>
    Private Sub cb_RM_HIDE_IZDATNICA_NC_CheckedChanged(sender As Object, e As EventArgs) Handles cb_RM_HIDE_IZDATNICA_NC.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The checked state after the click selects between the two fixed UPDATE
                ' statements.
                If cb_RM_HIDE_IZDATNICA_NC.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET RM_HIDE_IZDATNICA_NC = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET RM_HIDE_IZDATNICA_NC = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for FIN_ARTIKLI_GRUPA_OBLIGATORY, following the same guard, write,
    ''' confirm and reload sequence.
    ''' </summary>
    Private Sub cbFIN_ARTIKLI_GRUPA_OBLIGATORY_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_ARTIKLI_GRUPA_OBLIGATORY.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' Unchecking writes 0 and checking writes 1; there is no third state.
                If cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET FIN_ARTIKLI_GRUPA_OBLIGATORY = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET FIN_ARTIKLI_GRUPA_OBLIGATORY = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the company in the court register by OIB and drafts the legal footer text; it does
    ''' not check m_FORM_LOADED and writes nothing to the database.
    ''' </summary>
    Private Sub btnSR_API_Click(sender As Object, e As EventArgs) Handles btnSR_API.Click
        Try
            ' The prompt starts with the OIB currently held in G_Postavke_DB.COMPANY, so the user
            ' can confirm it or type another.
            Dim fr As New frm_HELP_EditTxt_ORIG(G_Postavke_DB.COMPANY.OIB,
                                           False,
                                           "Unesite OIB firme",
                                           500, False, True, False)
            ' On Cancel the code skips straight to the Dispose after End If and nothing else
            ' happens.
            If (fr.ShowDialog = DialogResult.OK) Then
                ' Only the length is tested, so any 11-character input goes on to the register
                ' lookup.
                If (fr.CHOSED_VALUE.Length <> 11) Then
                    ' A 10-character entry such as "1234567890" ends here, after the dialog is
                    ' disposed and before any register call.
                    MessageBox.Show("Neispravan format OIB-a!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    fr.Dispose()
                    Exit Sub
                End If
                ' Any exception raised during the register lookup or while reading its result
                ' reaches the outer catch and is shown as a message.
                Dim api_SR As New cls_SudskiRegistarAPI
                ' The new CompanyDetail is replaced at once by the object the API returns.
                Dim firma As New CompanyDetail
                firma = api_SR.GetCompanyDetailFromSudskiRegistar(fr.CHOSED_VALUE)

                Dim txt As String
                Dim ime As String = ""
                Dim email As String = ""
                Dim sjediste As String = ""
                Dim nazivnaselja As String = ""

                ' Only the first e-mail address is taken.
                If Not firma.email_adrese Is Nothing AndAlso firma.email_adrese.Length > 0 Then email = firma.email_adrese(0).adresa
                ' The short company name is the only field that decides whether anything further
                ' is shown.
                If Not firma.skracena_tvrtka Is Nothing Then ime = firma.skracena_tvrtka.ime
                If Not firma.sjediste Is Nothing Then
                    ' The street, house number and sub-number are joined with spaces; a street
                    ' "Ilica", number 5 and empty sub-number give "Ilica 5 " with a trailing
                    ' space.
                    sjediste = firma.sjediste.ulica & " " & firma.sjediste.kucni_broj.ToString & " " & firma.sjediste.kucni_podbroj
                    nazivnaselja = firma.sjediste.naziv_naselja
                End If
                ' An empty short name is treated as "no data", whatever else the register
                ' returned.
                If (ime = "") Then
                    ' The user is told there is no data and the first dialog is disposed before
                    ' leaving.
                    MessageBox.Show("Nema podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    fr.Dispose()
                    Exit Sub
                End If

                ' Builds the footer from the competent court, the MBS and the first share-capital
                ' entry: the court name, then "MBS: " with the number, then the amount as
                ' DoubleToString renders it followed by the currency name, for example "2500 EUR".
                ' It ends with the literal "Uprava društva: XXXXX" for the user to replace in the
                ' next dialog.
                txt = firma.sud_nadlezan.naziv & ", MBS: " & firma.mbs.ToString & ", Temeljni kapital: " & DoubleToString(firma.temeljni_kapitali(0).iznos) & " " & firma.temeljni_kapitali(0).valuta.naziv & " uplaćen u cijelosti. Uprava društva: XXXXX"

                ' The OIB dialog is disposed and the variable is reused for the second dialog,
                ' which is disposed both below and again after End If.
                fr.Dispose()
                ' The second dialog opens on the drafted footer under the caption "Postavke"; the
                ' other arguments are passed as they stand.
                fr = New frm_HELP_EditTxt_ORIG(txt,
                                            True,
                                            "Postavke",
                                            2500, False, True, False)
                ' The edited footer is only shown; the dialog result is not read and nothing is
                ' stored here.
                fr.ShowDialog()
                fr.Dispose()
            End If
            ' Reached after Cancel and after the OK path finishes; calling Dispose again on an
            ' already disposed form is allowed.
            fr.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for FIN_HAVE_NAPOJNICE; like the others it updates every DB_SETTINGS
    ''' row, then reloads.
    ''' </summary>
    Private Sub cbFIN_HAVE_NAPOJNICE_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_HAVE_NAPOJNICE.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The value written depends only on the checkbox state after the change.
                If cbFIN_HAVE_NAPOJNICE.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET FIN_HAVE_NAPOJNICE = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET FIN_HAVE_NAPOJNICE = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for FIN_UPLATNICA_ART_OPIS_PRINT, stored as 1 when checked and 0
    ''' otherwise.
    ''' </summary>
    Private Sub CBFIN_UPLATNICA_ART_OPIS_PRINT_CheckedChanged(sender As Object, e As EventArgs) Handles CBFIN_UPLATNICA_ART_OPIS_PRINT.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The state after the click selects one of two fixed SQL texts, so no parameters
                ' are needed.
                If CBFIN_UPLATNICA_ART_OPIS_PRINT.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET FIN_UPLATNICA_ART_OPIS_PRINT = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET FIN_UPLATNICA_ART_OPIS_PRINT = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for BASE_CONTACT_MOBILE_E164_CHECK, following the same guard, write,
    ''' confirm and reload order.
    ''' </summary>
    Private Sub cbBASE_CONTACT_MOBILE_E164_CHECK_CheckedChanged(sender As Object, e As EventArgs) Handles cbBASE_CONTACT_MOBILE_E164_CHECK.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' Checked writes 1 and unchecked writes 0 to every row.
                If cbBASE_CONTACT_MOBILE_E164_CHECK.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET BASE_CONTACT_MOBILE_E164_CHECK = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET BASE_CONTACT_MOBILE_E164_CHECK = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for BASE_CHECK_CONTACT_PHONE, following the same pattern as the other
    ''' contact checks above.
    ''' </summary>
    Private Sub cbBASE_CHECK_CONTACT_PHONE_CheckedChanged(sender As Object, e As EventArgs) Handles cbBASE_CHECK_CONTACT_PHONE.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The state after the click chooses between the 1 and 0 statements.
                If cbBASE_CHECK_CONTACT_PHONE.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET BASE_CHECK_CONTACT_PHONE = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET BASE_CHECK_CONTACT_PHONE = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Edits the card-reader helper setting shown in lblEXTERNAL_CARD_APP_RENVORIA; it is a per-user
    ''' value, not a DB_SETTINGS column.
    ''' </summary>
    Private Sub UltraButton10_Click_1(sender As Object, e As EventArgs) Handles UltraButton10.Click
        Try

            ' The editor starts from the text the label currently shows, not from
            ' G_Postavke_LOCAL.
            Dim fr As New frm_HELP_EditTxt_ORIG(lblEXTERNAL_CARD_APP_RENVORIA.Text,
                                           True,
                                           "",
                                           500, False, True, False)
            ' The dialog opens at the current mouse position.
            fr.Location = MousePosition
            ' Only OK changes anything; the entered text is trimmed before it is used.
            If (fr.ShowDialog = DialogResult.OK) Then
                ' The label is updated even when no user is logged in, in which case the value is
                ' kept nowhere else.
                lblEXTERNAL_CARD_APP_RENVORIA.Text = fr.txtIMPUT.Text.Trim
                If (G_Postavke_LOCAL Is Nothing) Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Only the per-user settings object changes here; is_PostavkeChanged records
                    ' the change and DB_SETTINGS is not touched.
                    G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA = fr.txtIMPUT.Text.Trim
                    ' The flag is raised only on this branch, so an edit made while nobody is
                    ' logged in does not mark the settings as changed.
                    is_PostavkeChanged = True
                End If
            End If

        Catch ex As Exception
            ' The error caption comes from SetControlStatic with the arguments "Greška",
            ' "BASE_ERROR" and False.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for WOOCOMERCE_WARHOUSE_SINC, written as 1 or 0 to every DB_SETTINGS
    ''' row.
    ''' </summary>
    Private Sub cbWOOCOMERCE_WARHOUSE_SINC_CheckedChanged(sender As Object, e As EventArgs) Handles cbWOOCOMERCE_WARHOUSE_SINC.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The state after the click decides which of the two statements runs.
                If cbWOOCOMERCE_WARHOUSE_SINC.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET WOOCOMERCE_WARHOUSE_SINC = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET WOOCOMERCE_WARHOUSE_SINC = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Immediate-save toggle for FIS_ACTIVE, following the same sequence as the other checkboxes.
    ''' </summary>
    Private Sub cbFIS_ACTIVE_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIS_ACTIVE.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' Checking writes 1 and unchecking writes 0 to all rows.
                If cbFIS_ACTIVE.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET FIS_ACTIVE = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET FIS_ACTIVE = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnNetAcces_Click(sender As Object, e As EventArgs) Handles btnNetAcces.Click
    End Sub
    ''' <summary>
    ''' Edits the previous year's connection string and, when a user is logged in, stores it on
    ''' every row of DB_SETTINGS.
    ''' </summary>
    Private Sub btnFIN_LAST_YEAR_CON_STR_Click(sender As Object, e As EventArgs) Handles btnFIN_LAST_YEAR_CON_STR.Click
        Try
            ' The editor is filled from lblEXTERN_TELRAVO, the label this handler updates with the
            ' entered connection string.
            Dim fr As New frm_HELP_EditTxt_ORIG(lblEXTERN_TELRAVO.Text,
                                           True,
                                           "",
                                           500, False, True, False)
            fr.Location = MousePosition
            If (fr.ShowDialog = DialogResult.OK) Then
                ' The label takes the trimmed text before any login or load check, so it changes
                ' even when nothing is written.
                lblEXTERN_TELRAVO.Text = fr.txtIMPUT.Text.Trim
                ' Without a logged-in user only the message is shown; the database is not updated
                ' and the controls are still loaded below.
                If (G_Postavke_LOCAL Is Nothing) Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The value goes to DB_SETTINGS, yet a logged-in user is still required before
                    ' it is written.
                    If (Not m_FORM_LOADED) Then Exit Sub
                    ' With no database settings object, nothing is written and no confirmation
                    ' appears, but the controls are still loaded after End If.
                    If (Not G_Postavke_DB Is Nothing) Then


                        Dim conn As New SqlConnection(G_ConString)
                        ' No WHERE clause, so every DB_SETTINGS row gets the same connection
                        ' string.
                        Dim t As String = "UPDATE [DB_SETTINGS]  SET FIN_LAST_YEAR_CON_STR = @FIN_LAST_YEAR_CON_STR"
                        Dim sqlcmd As New SqlCommand(t, conn)
                        ' Passed as a parameter, so semicolons and quotes inside the connection
                        ' string are stored literally.
                        sqlcmd.Parameters.AddWithValue("@FIN_LAST_YEAR_CON_STR", fr.txtIMPUT.Text.Trim)
                        Using conn
                            conn.Open()
                            sqlcmd.ExecuteNonQuery()
                        End Using

                        MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The reload runs only when the UPDATE succeeded; a failure goes to the
                        ' catch and also skips LoadConnString_To_Controls.
                        LoadPostavkeDB()
                        LoadDBSettings()
                    End If
                End If
                ' Runs for every OK, including when nothing was written, so the controls always
                ' reflect the text just entered.
                LoadConnString_To_Controls(fr.txtIMPUT.Text.Trim)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub UltraTabControl2_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl2.SelectedTabChanged

    End Sub
    ''' <summary>
    ''' Immediate-save toggle for SET_FIN_KUPON_POS, stored as 1 or 0 on every DB_SETTINGS row.
    ''' </summary>
    Private Sub cbSET_FIN_KUPON_POS_CheckedChanged(sender As Object, e As EventArgs) Handles cbSET_FIN_KUPON_POS.CheckedChanged
        Try
            If (m_FORM_LOADED = False) Then Exit Sub
            If (Not G_Postavke_DB Is Nothing) Then

                Dim conn As New SqlConnection(G_ConString)
                Dim sqlcmd As SqlCommand
                Dim t As String

                ' The state after the click selects one of the two fixed UPDATE texts.
                If cbSET_FIN_KUPON_POS.Checked Then
                    t = "UPDATE [DB_SETTINGS]  SET SET_FIN_KUPON_POS = 1"
                Else
                    t = "UPDATE [DB_SETTINGS]  SET SET_FIN_KUPON_POS = 0"
                End If

                sqlcmd = New SqlCommand(t, conn)
                Using conn
                    conn.Open()
                    sqlcmd.ExecuteNonQuery()
                End Using

                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadPostavkeDB()
                LoadDBSettings()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the web shop address; like the card-reader helper it is stored per user, not in
    ''' DB_SETTINGS.
    ''' </summary>
    Private Sub btnWEB_URL_Click(sender As Object, e As EventArgs) Handles btnWEB_URL.Click
        Try

            ' The editor starts from the text box contents, and the dialog appears at the mouse
            ' position.
            Dim fr As New frm_HELP_EditTxt_ORIG(txtWEB_URL.Text,
                                           True,
                                           "",
                                           500, False, True, False)
            fr.Location = MousePosition
            If (fr.ShowDialog = DialogResult.OK) Then
                ' The text box takes the trimmed value even when no user is logged in and the
                ' value is kept nowhere else.
                txtWEB_URL.Text = fr.txtIMPUT.Text.Trim
                If (G_Postavke_LOCAL Is Nothing) Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Stored only in G_Postavke_LOCAL; the flag set next is the only record here
                    ' that it changed.
                    G_Postavke_LOCAL.WOOCOMERCE_URL = fr.txtIMPUT.Text.Trim
                    ' As with the card-reader helper, the flag is raised only when
                    ' G_Postavke_LOCAL exists.
                    is_PostavkeChanged = True
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

' Start form that sits behind a login panel, gathers SQL Server access details and turns them into
' three connection strings: _CON_HELP for server-level work against tempdb, _CON_SOURCE and
' _CON_DESTINATION for the two chosen databases. Each SetConnectionString_* function reads the
' server, user and password text boxes directly, so those boxes must be filled before it is
' called. My.Settings holds the state shared across runs: server credentials are saved only after
' a successful test, and database names only after a pick from the list. Load reads them back into
' the boxes. Creating a database or testing the server uses _CON_HELP, so that string has to be
' built first.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports UPDATE_DATABASE
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports System.Net.Mail
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Excel
Imports Infragistics.Win.Misc

Partial Public Class frm_S_T_A_R_T__F_O_R_M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Change-tracking flag for the settings, the same purpose as is_PostavkeChanged below.
    ''' </summary>
    Dim bSave As Boolean = False 'ako korisnik mjenja postavke-ako u postavkama ima izmjena
    Dim is_PostavkeChanged As Boolean = False
    Dim m_is_bussy As Boolean = False
    ''' <summary>
    ''' Set only by the second constructor; Load reads it to choose between showing the login panel
    ''' and going straight to the main panel.
    ''' </summary>
    Dim M_SKIP_LOGIN As Boolean = False
    Dim m_ALL_SCRIPTS_PASS As Boolean = False
    Dim m_PRODUXPath As String = "C:\PRODUX"

#Region "Form Events"

    Private Sub frm_ADMIN_SuperForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If (Me.is_PostavkeChanged) Then
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form; settings are saved on every key that reaches this handler, not only
    ''' on Escape.
    ''' </summary>
    Private Sub frmSuperAdminForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else

        End If

        My.Settings.Save()

    End Sub

    Private Sub frmSuperAdminForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            If Me.M_SKIP_LOGIN Then
                Me.panMain.Visible = True
                Me.panLogin.Visible = False
            Else
                Me.panLogin.Visible = True
                Me.panMain.Visible = False
            End If

            Me.pan3.BackColor = Var_Color_PanelBackground
            Me.pan4.BackColor = Var_Color_PanelBackground

            Me.panLogin.BackColor = Var_Color_PanelBackground
            Me.panMain.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            Me.UltraTabControl2.TabHeaderAreaAppearance.BackColor = Var_Color_TitleBackground
            Me.UltraTabControl2.TabHeaderAreaAppearance.ForeColor = Var_Color_FontColor

            Me.UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            Me.UltraTabControl2.SelectedTabAppearance.ForeColor = Var_Color_FontColor
            Me.UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground
            Me.UltraTabControl2.Appearance.ForeColor = Var_Color_FontColor

            Me.grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
            Me.grdItems.Font = Var_Font_Mode_Edit

            ' The saved server (stored after a successful connection test) and databases are
            ' filled back into the text boxes.
            If My.Settings.SER_NAZIV <> "" Then
                ' Restored only when a server name was stored, and btn_test_Click stores one only
                ' after a successful connection test. Both database names come back together with
                ' it.
                Me.txtDB_SOURCE.Text = My.Settings.DB_1
                Me.txtDB_Destination.Text = My.Settings.DB_2

                Me.txt_server.Text = My.Settings.SER_NAZIV
                Me.txt_user.Text = My.Settings.SER_USER_NAME
                Me.txt_pswd.Text = My.Settings.SER_PASS
            End If


            If Me.panMain.Visible Then Me.SetConnectionString_HELP()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    ''' <summary>
    ''' Expects the layout built by SetConnectionString_SOURCE: server;database;uid;pwd. For
    ''' "server=X;database=D;uid=u;pwd=p;" the split gives arr(0)="server=X", so the text after the
    ''' first "=" is "X". Index 1 (the database) is skipped. A string with fewer parts throws, which
    ''' is swallowed here, so any boxes already filled keep their new values.
    ''' </summary>
    Public Sub LoadConnString_To_Controls()
        Try
            Dim arr() As String
            arr = My.Settings.ConnString.Split(";"c)
            Me.txt_server.Text = arr(0).Substring(arr(0).IndexOf("=") + 1).Trim
            Me.txt_user.Text = arr(2).Substring(arr(2).IndexOf("=") + 1).Trim
            Me.txt_pswd.Text = arr(3).Substring(arr(3).IndexOf("=") + 1).Trim

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parses through BASE_ConnectionString rather than by position, so this overload also fills
    ''' the source database box. Parse errors are swallowed silently.
    ''' </summary>
    Public Sub LoadConnString_To_Controls(ByVal m_ConnectionString As String)
        Try
            m_ConnectionString = m_ConnectionString.Trim

            Dim oBase As New BASE_ConnectionString(m_ConnectionString)
            Me.txt_server.Text = oBase.Server
            Me.txtDB_SOURCE.Text = oBase.Baza
            Me.txt_user.Text = oBase.User
            Me.txt_pswd.Text = oBase.Password


        Catch ex As Exception

        End Try

    End Sub

    Public Sub SetMySettings()
        Try

            My.Settings.Save()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' Only the password box is compared, against a fixed value. The user name is never
            ' checked, but it is cleared on failure along with the password.
            If Me.txtPassword.Text = "2501" Then
                Me.panLogin.Visible = False
                Me.panMain.Visible = True
            Else

                MessageBox.Show("Greška. Neispravno korisničko ime ili lozinka!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtUserName.Text = ""
                Me.txtPassword.Text = ""
                Me.txtUserName.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' A Nothing or blank sConnStr is replaced with a default local SQL Express string, so the else
    ''' branch always runs. SetConnectionString_HELP then builds _CON_HELP from whatever the text
    ''' boxes hold at that moment. If any box is blank, it shows the fill-in message from inside the
    ''' constructor.
    ''' </summary>
    Public Sub New(b_SKIP_LOGIN As Boolean, Optional ByVal sConnStr As String = "")

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            Me.M_SKIP_LOGIN = b_SKIP_LOGIN

            If sConnStr Is Nothing Then
                sConnStr = "server=localhost\SQLEXPRESS;database=;uid=sa;pwd=YOUR_PASSWORD;"
            ElseIf sConnStr.Trim = "" Then
                sConnStr = "server=localhost\SQLEXPRESS;database=;uid=sa;pwd=YOUR_PASSWORD;"
            End If

            If sConnStr.Trim = "" Then
                'nista ne postavlja defaultne vrijednosti
            Else
                Me.SetMainConnString(sConnStr.Trim)
                Me.SetConnectionString_HELP()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDB_CRETE_Click(sender As Object, e As EventArgs) Handles btnDB_CRETE.Click
        Dim sCurrName As String
        ' The input dialog is prefilled with the current source name, or with "PRODUX_" when that
        ' box is empty.
        If txtDB_SOURCE.Text.Trim = "" Then
            sCurrName = "PRODUX_"
        Else
            sCurrName = txtDB_SOURCE.Text.Trim
        End If

        Dim frmINPUT As New frm_HELP_EditTxt_ORIG(sCurrName, False, "Unos", 500, False)
        frmINPUT.Location = Control.MousePosition
        Dim dialog_rez As DialogResult
        dialog_rez = frmINPUT.ShowDialog
        If dialog_rez = Windows.Forms.DialogResult.OK Then
            Try
                Dim sUnosNaziv As String = frmINPUT.txtIMPUT.Text.Trim
                If sUnosNaziv = "" Then
                    MessageBox.Show("Unesite naziv!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                Me.UseWaitCursor = True
                ' Runs on the tempdb help connection because the new database does not exist yet;
                ' _CON_HELP must have been built first, or the connection fails and the error is
                ' shown below.
                Dim objConn As New System.Data.SqlClient.SqlConnection(_CON_HELP)
                objConn.Open()
                ' Any "]" in the name is doubled so it stays inside the bracketed identifier; for
                ' example, a]b becomes [a]]b]. The connection and command are not closed here.
                Dim objCmd As New System.Data.SqlClient.SqlCommand("create database [" & sUnosNaziv.Replace("]", "]]") & "];", objConn)
                objCmd.ExecuteScalar()
                Me.UseWaitCursor = False

                Me.btnDB_CRETE.BackColor = Color.LightGreen
                ' The new name goes to the source box when that box is empty, otherwise to the
                ' destination box. The matching update handler is offered for whichever box
                ' received it.
                If txtDB_SOURCE.Text = "" Then
                    txtDB_SOURCE.Text = sUnosNaziv
                    Dim msg As String = "Uspješno kreirana!" & vbNewLine & _
                        "Želite li pokrenuti opciju 'Ažuriranje baze'?"
                    Dim dialog_rez2 As DialogResult
                    dialog_rez2 = MessageBox.Show(msg, "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dialog_rez2 = Windows.Forms.DialogResult.Yes Then
                        btnAzuriranje_SOURCE_Click(Nothing, Nothing)
                    End If
                Else
                    txtDB_Destination.Text = sUnosNaziv
                    Dim msg As String = "Uspješno kreirana!" & vbNewLine & _
                        "Želite li pokrenuti opciju 'Ažuriranje baze'?"
                    Dim dialog_rez2 As DialogResult
                    dialog_rez2 = MessageBox.Show(msg, "Upit", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question)
                    If dialog_rez2 = Windows.Forms.DialogResult.Yes Then
                        Me.btnAzuriranje_DESTINATION_Click(Nothing, Nothing)
                    End If
                End If

            Catch ex As Exception
                Me.UseWaitCursor = False
                MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The chosen name is stored in DB_1 only when the source connection string can be built. If it
    ''' cannot, the dialog is left undisposed by the early Exit Sub.
    ''' </summary>
    Private Sub btnListDB_Source_Click(sender As Object, e As EventArgs) Handles btnListDB_Source.Click
        Try
            Dim frmItems_LIST As New frm_FIX_Lista(True, 1, "", False)
            If frmItems_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtDB_SOURCE.Text = frmItems_LIST.CHOSED_NAME

                If Not Me.SetConnectionString_SOURCE(True) Then Exit Sub

                My.Settings.DB_1 = frmItems_LIST.CHOSED_NAME
                My.Settings.Save()

            End If
            frmItems_LIST.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnListDB_Destination_Click(sender As Object, e As EventArgs) Handles btnListDB_Destination.Click
        Try
            Dim frmItems_LIST As frm_FIX_Lista

            ' When an explicit destination connection string is typed in, it is handed to the list
            ' form. Otherwise an empty string is passed, just as the source button does.
            If Me.txtConStrOdred.Text.Trim = "" Then
                frmItems_LIST = New frm_FIX_Lista(True, 1, "", False)
            Else
                frmItems_LIST = New frm_FIX_Lista(True, 1, Me.txtConStrOdred.Text.Trim, False)
            End If
            If frmItems_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Me.txtDB_Destination.Text = frmItems_LIST.CHOSED_NAME

                If Not Me.SetConnectionString_DESTINATION(True) Then Exit Sub
                My.Settings.DB_2 = frmItems_LIST.CHOSED_NAME
                My.Settings.Save()
            End If
            frmItems_LIST.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btn_test_Click(sender As Object, e As EventArgs) Handles btn_test.Click
        ' Or evaluates every operand, which does no harm here since all three are simple text
        ' reads. Any blank value stops the test before _CON_HELP is touched.
        If Me.txt_server.Text.Trim = "" Or Me.txt_user.Text.Trim = "" Or Me.txt_pswd.Text.Trim = "" Then
            MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.SetConnectionString_HELP()
        Dim bSuc As Boolean = Me.DBase_TestConnection(_CON_HELP)
        If bSuc Then
            MessageBox.Show("Povezivanje na bazu podataka uspješno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Credentials are persisted only after the test succeeds, and these are exactly the
            ' values Load restores.
            My.Settings.SER_NAZIV = Me.txt_server.Text
            My.Settings.SER_USER_NAME = Me.txt_user.Text
            My.Settings.SER_PASS = Me.txt_pswd.Text
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Counts as success only if both opening and closing the connection finish without an
    ''' exception. Any failure is reported here, so callers only need the Boolean.
    ''' </summary>
    Public Function DBase_TestConnection(sCON_STR As String) As Boolean
        Dim oCommon As New DAL_Common(sCON_STR)
        Try
            oCommon.OpenConnection()
            oCommon.CloseConnection()

            Return True
        Catch ex As Exception
            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbNewLine & _
                            ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function SetConnectionString_SOURCE(Optional ByVal SHOW_MESSAGE As Boolean = True) As Boolean

        If Me.txt_server.Text.Trim = "" Or Me.txtDB_SOURCE.Text.Trim = "" Or Me.txt_user.Text.Trim = "" Or Me.txt_pswd.Text.Trim = "" Then
            If SHOW_MESSAGE Then MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' The boxes are joined untrimmed, even though the emptiness check above trims them. A
        ' server value " S " is written as "server= S ;".
        Dim sCON_STR As String = "server=" + Me.txt_server.Text + ";" + "database=" + Me.txtDB_SOURCE.Text + ";" + "uid=" + Me.txt_user.Text + ";" + "pwd=" + Me.txt_pswd.Text + ";"

        _CON_SOURCE = sCON_STR
        lbl_CON_STR_IZVOR.Text = _CON_SOURCE

        Return True
    End Function

    ''' <summary>
    ''' When txtConStrOdred holds text, missing fields are ignored and that text is used verbatim as
    ''' the destination string. Only when it is empty must all four fields be filled.
    ''' </summary>
    Public Function SetConnectionString_DESTINATION(Optional ByVal SHOW_MESSAGE As Boolean = True) As Boolean

        If Me.txt_server.Text.Trim = "" Or Me.txtDB_Destination.Text.Trim = "" Or Me.txt_user.Text.Trim = "" Or Me.txt_pswd.Text.Trim = "" Then
            If Me.txtConStrOdred.Text.Trim = "" Then
                If SHOW_MESSAGE Then MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        Dim sCON_STR As String

        If Me.txtConStrOdred.Text.Trim = "" Then
            sCON_STR = "server=" + Me.txt_server.Text + ";" + "database=" + Me.txtDB_Destination.Text + ";" + "uid=" + Me.txt_user.Text + ";" + "pwd=" + Me.txt_pswd.Text + ";"
        Else
            sCON_STR = Me.txtConStrOdred.Text.Trim
        End If

        _CON_DESTINATION = sCON_STR
        Me.lbl_CON_STR_DESTINATION.Text = _CON_DESTINATION
        Return True
    End Function


    ''' <summary>
    ''' Unlike the source and destination versions, this always shows its message on failure. It
    ''' also points at tempdb, so no user database needs to exist for server-level commands or the
    ''' connection test.
    ''' </summary>
    Public Function SetConnectionString_HELP() As Boolean

        If Me.txt_server.Text.Trim = "" Or Me.txt_user.Text.Trim = "" Or Me.txt_pswd.Text.Trim = "" Then
            MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Dim sCON_STR As String = "server=" + Me.txt_server.Text + ";" + "database=" + "TEMPDB " + ";" + "uid=" + Me.txt_user.Text + ";" + "pwd=" + Me.txt_pswd.Text + ";"
        _CON_HELP = sCON_STR
        Return True
    End Function

#End Region

End Class

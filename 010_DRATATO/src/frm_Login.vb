''' <summary>
''' The login page of the module main forms (shown as their MDI child). A good login sets
''' G_Korisnik_Logged and G_IsLogged, saves or clears the remembered password, raises Logged and
''' closes; a failed one leaves G_Korisnik_Logged Nothing. The exit button raises ExitAplication.
''' </summary>
Public Class frm_Login

    <Serializable()>
    Public Structure StructLoginInfo
        Public user_name As String
        Public Password As String
    End Structure

    Public Event Logged()
    Public Event ExitAplication()

    ''' <summary>True while the user is chosen from the list of active users (POS login).</summary>
    Private m_bChoseUser As Boolean = False

    ''' <param name="bShowExit">Shows the exit button, for main forms that close on ExitAplication.</param>
    Public Sub New(ByVal bShowExit As Boolean)
        InitializeComponent()
        btnCancel.Visible = bShowExit
    End Sub

    ''' <summary>
    ''' True: the user picks his name from the active users and types only the password, and the
    ''' password is not remembered (a shared POS terminal). False: the name is typed.
    ''' </summary>
    Public Sub SetLoginMode(ByVal bChoseUser As Boolean)
        Try
            m_bChoseUser = bChoseUser
            If bChoseUser Then
                Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
                Dim dt As DataTable
                Try
                    dt = oDB.GetAllUsers.Tables(0)
                Finally
                    oDB.Dispose()
                End Try
                cmbUsers.Items.Clear()
                For Each oRow As DataRow In dt.Rows
                    If CBool(If(GetValue(oRow, "USR_IS_ACTIVE"), False)) Then cmbUsers.Items.Add(GetStringValue(oRow, "USER_NAME"))
                Next
                If cmbUsers.Items.Count > 0 Then cmbUsers.SelectedIndex = 0
                chk_savePassword.Checked = False
                txtPassword.Text = ""
            End If
            cmbUsers.Visible = bChoseUser
            txtUserName.Visible = Not bChoseUser
            chk_savePassword.Visible = Not bChoseUser
            txtPassword.Focus()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_PanelBackground
            If m_bChoseUser Then Exit Sub
            Dim oLoginInfo As StructLoginInfo = Password_Get()
            txtUserName.Text = oLoginInfo.user_name
            txtPassword.Text = oLoginInfo.Password
            chk_savePassword.Checked = Not String.IsNullOrEmpty(oLoginInfo.user_name)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_Login_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        GroupBox_Login.Location = New Point(Math.Max(0, (Me.ClientSize.Width - GroupBox_Login.Width) \ 2), Math.Max(0, (Me.ClientSize.Height - GroupBox_Login.Height) \ 2))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Dim sUserName As String = If(m_bChoseUser, cmbUsers.Text, txtUserName.Text).Trim
            If sUserName = "" Then
                MessageBox.Show("Unesite korisničko ime!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtUserName.Focus()
                Exit Sub
            End If
            If txtPassword.Text.Trim = "" Then
                MessageBox.Show("Unesite zaporku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPassword.Focus()
                Exit Sub
            End If

            Dim sMessage As String = LogInUser(sUserName, txtPassword.Text.Trim)
            If sMessage = "" Then
                If chk_savePassword.Visible AndAlso chk_savePassword.Checked Then
                    Password_Save()
                Else
                    Password_Clear()
                End If
                RaiseEvent Logged()
                Me.Close()
            Else
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPassword.Text = ""
                If Not m_bChoseUser Then txtUserName.Text = ""
                txtUserName.Focus()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tests the connection and looks the user up by name and password (frm_BASE_DB_Get,
    ''' DBAction.LogInUser), as the launchers do. Returns "" when the user is logged in
    ''' (G_Korisnik_Logged set, G_IsLogged True), otherwise the reason, with G_Korisnik_Logged
    ''' Nothing.
    ''' </summary>
    Public Function LogInUser(ByVal sUserName As String, ByVal sPassword As String) As String
        Dim sMessage As String = ""
        G_Korisnik_Logged = Nothing
        G_IsLogged = False

        Dim frmDB As New frm_BASE_DB_Get("Provjera veze na bazu podataka!")
        frmDB.SetAction(DBAction.CheckConnection, Nothing)
        frmDB.ShowDialog()
        If frmDB.isOK Then
            frmDB.Dispose()
            frmDB = New frm_BASE_DB_Get("Logiranje korisnika u sustav. Pričekajte trenutak...")
            frmDB.SetAction(DBAction.LogInUser, New BASE_LOGIN(sUserName, sPassword))
            frmDB.ShowDialog()
            If Not frmDB.isOK Then
                sMessage = frmDB.m_bw_ErrMess
            ElseIf G_Korisnik_Logged Is Nothing OrElse Not G_Korisnik_Logged.CanUserLogin Then
                sMessage = "Korisničko ime ili lozinka su neispravni! "
            ElseIf Not G_Korisnik_Logged.USR_IS_ACTIVE Then
                sMessage = "Neaktivan korisnik!"
            End If
        Else
            sMessage = "Nedostupna veza na bazu podataka! "
        End If
        frmDB.Dispose()

        If sMessage = "" Then
            G_IsLogged = True
        Else
            G_Korisnik_Logged = Nothing
        End If
        Return sMessage
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RaiseEvent ExitAplication()
    End Sub

#Region "REMEMBER PASSWORD"
    ''' <summary>The remembered login (G_ApplicationPath &amp; G_LoginFile), empty when there is none.</summary>
    Public Function Password_Get() As StructLoginInfo
        Try
            Dim datObj As Object = modFile_GetObject_Deserialized(G_ApplicationPath & G_LoginFile)
            If datObj Is Nothing Then Return New StructLoginInfo
            Return DirectCast(datObj, StructLoginInfo)
        Catch ex As Exception
            Return New StructLoginInfo
        End Try
    End Function

    Public Sub Password_Save()
        Try
            Dim LogInfo As StructLoginInfo
            LogInfo.user_name = txtUserName.Text.Trim
            LogInfo.Password = txtPassword.Text.Trim
            modFile_SaveObject_Serialized(LogInfo, G_ApplicationPath & G_LoginFile)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Password_Clear()
        Try
            IO.File.Delete(G_ApplicationPath & G_LoginFile)
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class

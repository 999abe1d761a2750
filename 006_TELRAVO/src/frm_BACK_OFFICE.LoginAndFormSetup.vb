' Sets up the back-office main form and handles logging users in and out. On construction it
' colours the panels, loads local and database settings, fills the status bar and shows the login
' panel. The login button first checks the database connection and then logs the user in, each
' step in its own modal progress dialog. On success it saves or deletes the remembered
' credentials, loads database settings and swaps the login panel for the work panel. Login state
' lives in globals such as G_Korisnik_Logged, G_IsLogged and G_Postavke_DB, which login sets and
' logout clears. Closing the form only goes through after the user confirms, using a flag set
' before the process ends.
Imports Infragistics.Win.UltraWinToolbars
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Text
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Licenca
Imports DRATATO.modReminder
Imports DRATATO

Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets one close through: EndProcedure sets it after the user confirms, and
    ''' frm_Main_FormClosing clears it and lets that close proceed; without it every close is
    ''' cancelled.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False

    ' Popup panel definitons
#Region "PANEL VARIABLES"

#End Region


    Private m_PP_OZNAKA As String = ""
    Private m_PP_NAZIV As String = ""
    Private m_NU_NAZIV As String = ""
    Private m_SKL_NAZIV As String = ""

    Private M_GROUP_BY_GROUP As Integer = 0

#Region "LOGIN variable declaration"

#End Region


    Public Sub New()
        ' Poziv je potreban za dizajnere.
        InitializeComponent()
        ' Local settings must be loaded before LoadLoginPalel, which reads G_Postavke_LOCAL for
        ' the test panel and display mode; any failure here is swallowed, so the form still opens.
        Try
            GUI_SET_FORM_COLORS()
            LoadPostavkeLocal()
            LoadPostavkeDB()
            SetStatusBar()
            LoadLoginPalel(True)
        Catch ex As Exception
        End Try

    End Sub
    '
    ' [ Main form evenets :P ]
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' On the work panel every key except Escape goes to the global shortcut handler; on
            ' the login panel only B is forwarded, and other keys are left unhandled for the
            ' focused control.
            If panLogin.Visible = False Then
                If e.KeyCode <> Keys.Escape Then
                    'Ovo je globalno rješenje
                    ELTAREN.mod_Functions.ShowPrecaci(e)
                End If
            Else

                If e.KeyCode = Keys.B Then
                    Mod_Main.ShowPrecaci(e)
                Else
                    e.Handled = False

                End If

            End If

        Catch ex As Exception
        End Try
    End Sub
    Public Sub GUI_SET_FORM_COLORS()
        Try
            panLogin.BackColor = Var_Color_PanelBackground
            panWork.BackColor = Var_Color_PanelBackground
            panMain.BackColor = Var_Color_PanelBackground

            panLoginStripe.Appearance.BackColor = Var_Color_PanelBackground
            panLoginCenter.Appearance.BackColor = Var_Color_PanelBackground
            ' The toolbar fill area takes the form background colour, while the other panels take
            ' the panel background colour.
            Panel_Toolba_Fill_Panel.Appearance.BackColor = Var_Color_FormBackground
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Places buttons in columns of four, filling top to bottom; iRED_BR is 1-based and
    ''' iTOP_LOCATION is used as the X coordinate. For example, 1 gives (10,10), 4 gives (10,310),
    ''' and 5 starts the next column at (200,10).
    ''' </summary>
    Public Sub SET_BUTTON_LOCATION_SIZE(ByRef oBUTTON As Infragistics.Win.Misc.UltraButton, ByVal iRED_BR As Integer, _
                               ByVal sDisplayText As String)
        Try
            Dim iLEFT_MARGIN As Integer = 10
            Dim iBUTTON_WIDTH As Integer = 180
            Dim iBUTTON_HEIGHT As Integer = 90
            Dim BTN_ROWS As Integer = 4
            Dim iTOP_LOCATION As Integer = 0
            Dim iLEFT_LOCATION As Integer = 0

            ' Every fourth index is the last row of its column, so it is handled apart from Mod,
            ' which would give row 0; for 4: Y = 4*10 + 3*90 = 310 and X = 1*10 + 0*180 = 10.
            If (iRED_BR Mod BTN_ROWS = 0) Then
                iLEFT_LOCATION = ((BTN_ROWS * iLEFT_MARGIN) + (BTN_ROWS - 1) * iBUTTON_HEIGHT)
                iTOP_LOCATION = ((iRED_BR \ BTN_ROWS) * iLEFT_MARGIN) + ((iRED_BR \ BTN_ROWS) - 1) * iBUTTON_WIDTH
            Else
                iLEFT_LOCATION = ((iRED_BR Mod BTN_ROWS) * iLEFT_MARGIN) + ((iRED_BR Mod BTN_ROWS) - 1) * iBUTTON_HEIGHT
                iTOP_LOCATION = ((iRED_BR \ BTN_ROWS) + 1) * iLEFT_MARGIN + (iRED_BR \ BTN_ROWS) * iBUTTON_WIDTH
            End If

            oBUTTON.Size = New Size(iBUTTON_WIDTH, iBUTTON_HEIGHT)
            oBUTTON.Location = New Point(iTOP_LOCATION, iLEFT_LOCATION)
            oBUTTON.Text = sDisplayText
            SET_GUI_MAIN_BUTTON(oBUTTON)

            ' The tab order follows the layout index.
            oBUTTON.TabIndex = iRED_BR
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A flagged close is let through once, with the flag reset; any other close is cancelled
        ' and turned into the exit confirmation.
        If var_IsFormCLOSE_OK = True Then
            var_IsFormCLOSE_OK = False
            Exit Sub
        Else
            EndProcedure()
            e.Cancel = True
        End If

    End Sub
    Public Sub SetConnectionStatus(ByVal isAvailable As Boolean)
        Try
            If (isAvailable) Then
                tlsNet.Text = "Spojeno"
            Else
                tlsNet.Text = "Odspojeno"
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#Region "LOGIN"
    ''' <summary>
    ''' True shows the login panel and logs out; False shows the work panel after a successful
    ''' login. Both paths reload the remembered credentials and refresh the status bar.
    ''' </summary>
    Public Sub LoadLoginPalel(ByVal bShow As Boolean)
        Try
            If bShow = True Then
                panLogin.Show()
                panWork.Hide()

                panTest.Visible = G_Postavke_LOCAL.TEST_MODE

                Me.cmbDisplayMode.SelectedIndex = G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX

            Else
                panLogin.Hide()
                panWork.Show()
            End If
            ' Repaints right away so the panel switch shows before the slower steps below.
            Me.Refresh()
            Application.DoEvents()

            Me.txtPassword.Text = ""
            Me.txtUserName.Text = ""

            ' Fields are cleared first so nothing from the last user stays if reading the saved
            ' file fails; the checkbox then shows whether any credentials were remembered.
            Dim oLoginInfo As StructLoginInfo = Password_Get()
            Me.txtPassword.Text = oLoginInfo.Password
            Me.txtUserName.Text = oLoginInfo.user_name

            If (Me.txtUserName.Text = "" And Me.txtPassword.Text = "") Then
                Me.chk_savePassword.Checked = False
            Else
                Me.chk_savePassword.Checked = True
            End If

            Me.txtUserName.Focus()
            If bShow = False Then
                'LOGIN
                ClearOldUserSettings()
                ' Enter triggers btnOK only while the login panel is shown.
                Me.AcceptButton = Nothing
            Else
                'LOGOUT
                G_Korisnik_Logged = Nothing
                G_IsLogged = False
                Me.AcceptButton = Me.btnOK
            End If
            SetStatusBar()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetStatusBar()
        Try
            If G_ConString IsNot Nothing Then
                ' Takes the text after the first '=' in the first two ';'-separated parts. For
                ' example, "Server=srv1;Database=db1;..." shows "srv1 / db1 ". With fewer than two
                ' parts an exception is raised and shown.
                Dim aStrConStringINFO As String() = mod_Global.G_ConString.Split(";")
                tslServer.Text = aStrConStringINFO(0).Substring(aStrConStringINFO(0).IndexOf("=") + 1).Trim & " / " & aStrConStringINFO(1).Substring(aStrConStringINFO(1).IndexOf("=") + 1).Trim & " "
            End If

            If G_Korisnik_Logged Is Nothing Then
                tslUser.Text = " - "
            Else
                tslUser.Text = G_Korisnik_Logged.LAST_NAME & " " & G_Korisnik_Logged.FIRST_NAME & " "
            End If
            SetValuta()
            SetConnectionStatus(My.Computer.Network.IsAvailable)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the serialized login file and decrypts the password; any failure to read or cast the
    ''' object returns Nothing.
    ''' </summary>
    Public Function Password_Get() As StructLoginInfo
        Try
            Dim oObject As Object = modFile_GetObject_Deserialized(G_ApplicationPath & G_LoginFile)
            Dim oLoginInfo As StructLoginInfo = CType(oObject, StructLoginInfo)
            oLoginInfo.Password = UnprotectPassword(oLoginInfo.Password)
            Return oLoginInfo
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Private Function ProtectPassword(ByVal sPassword As String) As String
        If String.IsNullOrEmpty(sPassword) Then Return sPassword
        ' DPAPI with CurrentUser scope, so only the same Windows user on the same machine can
        ' decrypt the stored value; Base64 makes it storable as text.
        Dim aData As Byte() = ProtectedData.Protect(Encoding.UTF8.GetBytes(sPassword), Nothing, DataProtectionScope.CurrentUser)
        Return Convert.ToBase64String(aData)
    End Function
    Private Function UnprotectPassword(ByVal sStored As String) As String
        If String.IsNullOrEmpty(sStored) Then Return sStored
        Try
            Dim aData As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(sStored), Nothing, DataProtectionScope.CurrentUser)
            Return Encoding.UTF8.GetString(aData)
        Catch ex As FormatException
            Return sStored
        Catch ex As CryptographicException
            Return sStored
        End Try
    End Function
    Public Sub ClearOldUserSettings()
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub EndProcedure()
        ' After confirmation the close flag is set, a database backup runs, and End stops the
        ' process at once; on Cancel nothing changes and the form stays open.
        If MessageBox.Show("Izlaz iz programa TELRAVO?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            G_APP_EXIT = True
            BACKUP_DATABASE_AUTO()
            End
        End If
    End Sub
    Public Sub Password_Save()
        Try
            Dim oLoginInfo As StructLoginInfo
            oLoginInfo.user_name = txtUserName.Text
            oLoginInfo.Password = ProtectPassword(txtPassword.Text)

            Dim filePath As String = G_ApplicationPath & G_LoginFile
            modFile_SaveObject_Serialized(oLoginInfo, filePath)

        Catch ex As Exception
        End Try
    End Sub
    Public Sub Password_Clear()
        FileDelete(G_ApplicationPath & G_LoginFile)
    End Sub
    ''' <summary>
    ''' File.Delete does not throw for a missing file, so this returns True then too; False only
    ''' means the delete threw.
    ''' </summary>
    Function FileDelete(ByVal file_path As String) As Boolean
        Dim bIsDeleted As Boolean = False
        Try
            System.IO.File.Delete(file_path)
            bIsDeleted = True
        Catch ex As Exception
        End Try
        Return bIsDeleted
    End Function
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Timestamps as minutes:seconds.ten-thousandths trace how long each login stage takes.
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " LOGIN SHOW ")

        If Me.txtUserName.Text.Trim = "" Then
            MessageBox.Show("Unesite korisničko ime!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtUserName.Focus()
            Exit Sub
        End If
        If Me.txtPassword.Text.Trim = "" Then
            MessageBox.Show("Unesite zaporku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtPassword.Focus()
            Exit Sub
        End If
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " LOGIN START ")
        ' The trimmed name and password are what get checked, though Password_Save stores the
        ' untrimmed text box values.
        Dim oKorisnik = New BASE_LOGIN(Me.txtUserName.Text.Trim, Me.txtPassword.Text.Trim)
        Dim IsConnected As Boolean = True
        Try
            ' Action 0 only checks that the database can be reached; action -1 then runs the login
            ' with oKorisnik, and G_Korisnik_Logged is read after it reports isOK.
            Dim oForm As New frm_BASE_DB_Get("Provjera veze na bazu podataka!")
            oForm.SetAction(0, Nothing)
            oForm.ShowDialog()
            Console.WriteLine(Now.ToString("mm:ss.ffff") + " LOGIN FINISH")
            If oForm.isOK = True Then

                oForm.Dispose()
                oForm = New frm_BASE_DB_Get("Logiranje korisnika u sustav. Pričekajte trenutak...")
                oForm.SetAction(-1, oKorisnik)
                oForm.ShowDialog()

                If oForm.isOK = True Then

                    If (G_Korisnik_Logged.CanUserLogin = True) Then
                        If (G_Korisnik_Logged.USR_IS_ACTIVE = True) Then
                            'update global variables
                            G_IsLogged = True
                            If Me.chk_savePassword.Checked = True Then
                                Password_Save()
                            Else
                                Password_Clear()
                            End If
                            ' G_Postavke_DB must be created before SetDatabaseData,
                            ' LoadLoginPalel(False) and CheckProgramVersion, because SetValuta and
                            ' the version check read it.
                            G_Postavke_DB = New BASE_Postavke_System
                            SetDatabaseData()
                            LoadLoginPalel(False)
                            CheckProgramVersion()  ' nakon prijave


                            StartAutoBackupProces()
                            StartReminderThread()
                            ELTAREN.mod_CONFIG.Init_Config_Fiskalizacija()

                        Else

                            MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.txtPassword.Text = ""
                            Me.txtUserName.Text = ""
                            Me.txtUserName.Focus()
                        End If

                    Else
                        MessageBox.Show("Korisničko ime ili lozinka su neispravni! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.txtPassword.Text = ""
                        Me.txtUserName.Text = ""
                        Me.txtUserName.Focus()
                    End If
                Else
                    ' The second dialog failed, so its own error text is shown and the entered
                    ' credentials are kept.
                    MessageBox.Show(oForm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                oForm.Dispose()
            Else
                oForm.Dispose()
                MessageBox.Show("Nedostupna veza na bazu podataka! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Compares the major and minor parts of the database's program version with the executable's
    ''' product version. With "3.2.0" in the database and an exe of 3.2.x the label turns green;
    ''' with an exe of 3.1 it turns red and a message is shown.
    ''' </summary>
    Public Sub CheckProgramVersion()

        Dim iPROGRAM_INSTALL_VERSION_MAJORPART As Integer
        Dim iPROGRAM_INSTALL_VERSION_MINORPART As Integer

        Try

            ' INFO o instalacionoj verziji programa
            Dim verinfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)


            If Not G_Postavke_DB Is Nothing Then
                ' SERVERSKA POTAVKE - verzija
                Dim aVERZIJA() As String = G_Postavke_DB.BASE_PROGRAM_VERZIJA.Split(".")
                ' Fewer than three dotted parts leaves both numbers at 0, so the check fails
                ' unless the exe is 0.0; a non-numeric part throws and is silently ignored.
                If aVERZIJA.Length > 2 Then
                    iPROGRAM_INSTALL_VERSION_MAJORPART = CInt(aVERZIJA(0))
                    iPROGRAM_INSTALL_VERSION_MINORPART = CInt(aVERZIJA(1))
                End If

                Me.lbl_Program_DB_version.Text = verinfo.ProductVersion & " / " & G_Postavke_DB.BASE_PROGRAM_VERZIJA.Trim

                If (iPROGRAM_INSTALL_VERSION_MAJORPART <> verinfo.ProductMajorPart) Or (iPROGRAM_INSTALL_VERSION_MINORPART <> verinfo.ProductMinorPart) Then
                    System.Windows.Forms.MessageBox.Show("Instalirana verzija programa nije kompatibilna s bazom! ", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.lbl_Program_DB_version.ForeColor = Color.Red
                Else
                    Me.lbl_Program_DB_version.ForeColor = Color.Green
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub Panel1_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)

        If panLogin.Visible = True Then
            Me.txtUserName.Focus()
        End If

    End Sub

    Public Sub SetValuta()
        Try
            ' If G_Postavke_DB is Nothing this throws, and the message is shown to the user.
            Me.lblValuta.Text = "Valuta: " & G_Postavke_DB.BASE_VALUTA_ISO
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub panLogin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panLoginStripe.Resize
        Try
            ' Centres the inner panel in the stripe; a stripe 800 wide and a centre panel 300 wide
            ' give X = 250.
            Me.panLoginCenter.Location = New Point(CInt((Me.panLoginStripe.Width - Me.panLoginCenter.Width) / 2), CInt((Me.panLoginStripe.Height - Me.panLoginCenter.Height) / 2))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblUpute_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Try


            StartProces(My.Application.Info.DirectoryPath & "\HELP\TELRAVO_KRATKO.pdf")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblProgram_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblProgram.LinkClicked
        Try
            Dim f As New frm_BASE_about("TELRAVO - BACKOFFICE")
            f.ShowDialog()
            ' The about dialog is disposed once its modal loop returns.
            f.Dispose()
            f = Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnCampaigns_Click(ByVal sender As Object, ByVal e As EventArgs)
        CallDelegate_CAMPAIGN_Module()
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblLogOff.LinkClicked
        Try
            Dim result = MessageBox.Show("Odlogiranje iz sustava?" & vbCrLf & "Ukoliko ima otvorenih modula isti će biti zatvoreni!", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.OK Then
                ' Open modules are closed first, then LoadLoginPalel(True) clears the logged user
                ' and G_IsLogged before the remaining globals are reset.
                CloseAllPrograms()
                LoadLoginPalel(True)
                ResetGlobalVariables()

            Else
                Exit Sub
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

' Runs the main form's login cycle and starts its module windows. btnOK_Click first checks the
' database connection, then logs the user in through frm_BASE_DB_Get dialogs. On success it sets
' the logged-in globals, saves or deletes the stored credentials, assigns a new G_Postavke_DB and
' calls LoadLoginPalel(False). LoadLoginPalel swaps between the login panel and the work area,
' then ends with SetStatusBar, which calls SetValuta, so the labels always follow the latest user
' and settings. Logging off runs CloseAllPrograms and then LoadLoginPalel(True). Each
' CallDelegate_*_Module method starts a module on its own STA thread, or brings the running one to
' the front, through the shared m_Thread_* and form fields.
Imports DRATATO
Imports ELTAREN.mod_Global_FIN

Partial Public Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the currency label and the two fiscalisation labels. G_Postavke_DB must be set; if it
    ''' is Nothing, the resulting exception is caught and shown as a message, and no label changes.
    ''' </summary>
    Public Sub SetValuta()
        Try
            lblValuta.Text = "Valuta: " & G_Postavke_DB.BASE_VALUTA_ISO

            If G_Postavke_DB.FIN_FISKAL_ACTIVE = True Then
                ' The finance settings are loaded here before G_CERTIFIKAT is read, so the error
                ' text and certificate checked below come from this load.
                Call ELTAREN.mod_Functions.Load_Postavke_FINANCE(False)
                ' A non-empty error message reads DA on red, and the certificate date is not
                ' looked at.
                If G_CERTIFIKAT.v_ERROR_Msg = "" Then
                    Dim dtCert As DateTime = G_CERTIFIKAT.v_certificate.NotAfter
                    ' Green is set first and then overridden. For example, with NotAfter 10 days
                    ' from now, the date is after Now, so the label turns green. It is also before
                    ' Now plus 15 days, so it ends yellow on black. A certificate that has already
                    ' expired takes the CERT branch on red.
                    If dtCert > Now Then
                        lblFiskal1.Text = "FISKALIZACIJA 1: DA"
                        lblFiskal1.BackColor = Color.Green
                        lblFiskal1.ForeColor = Color.White
                        'napon 15 dana do kraja certifikata 
                        If dtCert < Now.AddDays(15) Then
                            lblFiskal1.BackColor = Color.Yellow
                            lblFiskal1.ForeColor = Color.Black
                        End If
                    Else
                        lblFiskal1.Text = "FISKALIZACIJA 1: CERT "
                        lblFiskal1.BackColor = Color.Red
                        lblFiskal1.ForeColor = Color.White
                    End If

                Else
                    lblFiskal1.Text = "FISKALIZACIJA 1: DA"
                    lblFiskal1.BackColor = Color.Red
                    lblFiskal1.ForeColor = Color.White
                End If
            Else
                lblFiskal1.Text = "FISKALIZACIJA 1: NE"
                lblFiskal1.BackColor = Color.Red
                lblFiskal1.ForeColor = Color.White
            End If

            If G_Postavke_DB.FIN_HAVE_ERACUN = True Then
                ' Only types 1, 5 and 6 give green. Any other type still reads DA, but on yellow.
                If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 1 Or G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 Or G_Postavke_LOCAL.FIN_ERACUN_TYPE = 6 Then
                    lblFiskal2.Text = "FISKALIZACIJA 2: DA"
                    lblFiskal2.BackColor = Color.Green
                    lblFiskal2.ForeColor = Color.White
                Else
                    lblFiskal2.Text = "FISKALIZACIJA 2: DA"
                    lblFiskal2.BackColor = Color.Yellow
                    lblFiskal2.ForeColor = Color.Black
                End If
            Else
                lblFiskal2.Text = "FISKALIZACIJA 2: NE"
                lblFiskal2.BackColor = Color.Red
                lblFiskal2.ForeColor = Color.White
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True shows the login panel and hides the work area and toolbar. False does the reverse and
    ''' calls SetFisplayForm. Both paths then reload the saved credentials into the text boxes.
    ''' </summary>
    Public Sub LoadLoginPalel(ByVal bShow As Boolean)

        Try

            If bShow = True Then
                panLogin.Show()
                panWork.Hide()

                UltraToolbarsManager1.Visible = False
                panTest.Visible = G_Postavke_LOCAL.TEST_MODE

                ' If the stored index is outside the combo's item range, the assignment throws,
                ' and the Catch skips every step after it.
                cmbDisplayMode.SelectedIndex = G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX
            Else

                panLogin.Hide()
                panWork.Show()
                SetFisplayForm()
                UltraToolbarsManager1.Visible = True

            End If

            Me.Refresh()
            Application.DoEvents()
            Application.EnableVisualStyles()
            txtPassword.Text = ""
            txtUserName.Text = ""

            ' When no credentials file exists, the structure's fields are Nothing. Setting a
            ' TextBox's Text to Nothing leaves it empty, so both boxes come out blank.
            Dim LoginInfo As StructLoginInfo
            LoginInfo = Password_Get()

            txtPassword.Text = LoginInfo.Password
            txtUserName.Text = LoginInfo.user_name


            ' The box is ticked when either the name or the password was restored, and unticked
            ' only when both are empty.
            If txtUserName.Text = "" And txtPassword.Text = "" Then
                chk_savePassword.Checked = False
            Else
                chk_savePassword.Checked = True
            End If

            txtUserName.Focus()

            ' Leaving the login panel clears AcceptButton, so Enter in the work area no longer
            ' presses OK. Showing it clears the logged-in user and makes btnOK the Enter target
            ' again.
            If bShow = False Then
                ClearOldUserSettings()
                Me.AcceptButton = Nothing
            Else
                G_Korisnik_Logged = Nothing
                G_IsLogged = False
                Me.AcceptButton = btnOK
            End If

            ' This runs last so the user label reflects G_Korisnik_Logged after it was set or
            ' cleared above.
            SetStatusBar()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the server, the user, the currency and the archive flag. Any exception skips the
    ''' remaining labels and is shown as a message.
    ''' </summary>
    Public Sub SetStatusBar()
        Try

            If G_ConString IsNot Nothing Then
                ' Only the first two segments of the connection string are used, each taken after
                ' its first "=". For example, "Data Source=SRV1;Initial Catalog=DB1;..." shows
                ' "SRV1 / DB1 ". A segment without "=" gives IndexOf -1, so the whole segment is
                ' used. A string with fewer than two segments throws.
                Dim a() As String = G_ConString.Split(";")
                tslServer.Text = a(0).Substring(a(0).IndexOf("=") + 1).Trim & " / " & a(1).Substring(a(1).IndexOf("=") + 1).Trim & " "
            End If

            If G_Korisnik_Logged Is Nothing Then
                tslUser.Text = " - "
            Else
                tslUser.Text = G_Korisnik_Logged.LAST_NAME & " " & G_Korisnik_Logged.FIRST_NAME & " "
            End If

            Call SetValuta()

            ' This reads G_Postavke_DB after SetValuta, so it needs the same settings object to
            ' exist.
            lblArhiva.Visible = G_Postavke_DB.SYS_YEAR_CLOSED

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the credentials file saved by Password_Save. A missing file, a failed read or an
    ''' object of another type gives an empty StructLoginInfo, so callers never receive an exception
    ''' from here.
    ''' </summary>
    Public Function Password_Get() As StructLoginInfo

        Try
            Dim datObj As Object = modFile_GetObject_Deserialized(G_ApplicationPath & G_LoginFile)
            If datObj Is Nothing Then
                Return New StructLoginInfo
            Else
                Dim stLoginInfo As StructLoginInfo = DirectCast(datObj, StructLoginInfo)
                Return stLoginInfo
            End If
        Catch ex As Exception
            Return New StructLoginInfo
        End Try

    End Function

    Public Sub ClearOldUserSettings()

        Try


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Cancel does nothing. OK sets the close and exit flags, writes the licence log and runs the
    ''' automatic backup, in that order. End then stops the process at once, so no later
    ''' form-closing code runs.
    ''' </summary>
    Public Sub EndProcedure()

        If MessageBox.Show("Izlaz iz programa PRODUX?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True

            G_APP_EXIT = True
            LicenceReportLog(True, False)
            Call BACKUP_DATABASE_AUTO()
            End
        End If

    End Sub

    ''' <summary>
    ''' Stores the current text box values as a serialized StructLoginInfo at the same path
    ''' Password_Get reads. Any failure is ignored.
    ''' </summary>
    Public Sub Password_Save()

        Try

            Dim LogInfo As StructLoginInfo
            LogInfo.user_name = txtUserName.Text
            LogInfo.Password = txtPassword.Text

            Call modFile_SaveObject_Serialized(LogInfo, G_ApplicationPath & G_LoginFile)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Password_Clear()
        FileDelete(G_ApplicationPath & G_LoginFile)
    End Sub

    ''' <summary>
    ''' Returns True whenever Delete does not throw. Because File.Delete does not throw for a
    ''' missing file, a path that does not exist also returns True.
    ''' </summary>
    Public Function FileDelete(ByVal file_path As String) As Boolean

        Dim bRet As Boolean = False
        Try
            IO.File.Delete(file_path)
            bRet = True
        Catch ex As Exception
        End Try

        Return bRet

    End Function

    ''' <summary>
    ''' Uses two dialogs in sequence: the first checks the connection, the second logs in. Each one
    ''' is disposed before the next step, and a failure at either stage ends with a message and the
    ''' login panel still shown.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " " & "LOGIN SHOW ")

        ' Both checks trim the text, so input made only of spaces is refused before any database
        ' work starts.
        If txtUserName.Text.Trim = "" Then
            MessageBox.Show("Unesite korisničko ime!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtUserName.Focus()
            Exit Sub
        End If

        If txtPassword.Text.Trim = "" Then
            MessageBox.Show("Unesite zaporku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPassword.Focus()
            Exit Sub
        End If

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " " & "LOGIN START ")
        ' The trimmed name and password are what reach the login, so surrounding spaces are never
        ' sent.
        Dim LoginInfo As New BASE_LOGIN(txtUserName.Text.Trim, txtPassword.Text.Trim)
        Dim bShowEan As Boolean = True
        Try


            Dim frmDB As New frm_BASE_DB_Get("Provjera veze na bazu podataka!")
            frmDB.SetAction(DBAction.CheckConnection, Nothing)
            frmDB.ShowDialog()

            Console.WriteLine(Now.ToString("mm:ss.ffff") & " " & "LOGIN FINISH")
            If frmDB.isOK = True Then

                frmDB.Dispose()
                frmDB = New frm_BASE_DB_Get("Logiranje korisnika u sustav. Pričekajte trenutak...")
                frmDB.SetAction(DBAction.LogInUser, LoginInfo)
                frmDB.ShowDialog()

                If frmDB.isOK = True Then

                    ' CanUserLogin false is reported as a wrong name or password. An inactive user
                    ' gets a separate message. Both cases clear the boxes and keep the login
                    ' panel.
                    If G_Korisnik_Logged.CanUserLogin = True Then
                        If G_Korisnik_Logged.USR_IS_ACTIVE = True Then
                            G_IsLogged = True
                            ' Ticked saves the typed credentials for the next start. Unticked
                            ' deletes the file, so the next LoadLoginPalel restores empty boxes.
                            If chk_savePassword.Checked Then
                                Password_Save()
                            Else
                                Password_Clear()
                            End If

                            ' A new settings object is assigned before LoadLoginPalel(False),
                            ' because its SetStatusBar and SetValuta read G_Postavke_DB.
                            G_Postavke_DB = New BASE_Postavke_System
                            Call LoadLoginPalel(False)

                            Call CheckProgramVersion()
                            Call StartAutoBackupProces()

                            Call StartReminderThread()

                        Else
                            MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtPassword.Text = ""
                            txtUserName.Text = ""
                            txtUserName.Focus()
                        End If
                    Else
                        MessageBox.Show("Korisničko ime ili lozinka su neispravni! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txtPassword.Text = ""
                        txtUserName.Text = ""
                        txtUserName.Focus()
                    End If
                Else
                    ' When the login dialog fails, its own error text is shown instead of a fixed
                    ' message.
                    MessageBox.Show(frmDB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                frmDB.Dispose()

            Else
                MessageBox.Show("Nedostupna veza na bazu podataka! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmDB.Dispose()
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Centres each module panel inside the fill panel. For example, a fill width of 1000 and a
    ''' panel width of 600 give X = (1000 - 600) / 2 = 200. A panel larger than the fill panel gets
    ''' a negative coordinate and sits partly outside it.
    ''' </summary>
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Try
            Dim pnt As New Point

            pnt.X = (Panel_Toolba_Fill_Panel.Width - pan_MOD_All.Width) / 2
            pnt.Y = (Panel_Toolba_Fill_Panel.Height - pan_MOD_All.Height) / 2
            pan_MOD_All.Location = pnt

            pnt.X = (Panel_Toolba_Fill_Panel.Width - pan_MOD_Frizeri.Width) / 2
            pnt.Y = (Panel_Toolba_Fill_Panel.Height - pan_MOD_Frizeri.Height) / 2
            pan_MOD_Frizeri.Location = pnt

            pnt.X = (Panel_Toolba_Fill_Panel.Width - pan_MOD_Maloprodaja.Width) / 2
            pnt.Y = (Panel_Toolba_Fill_Panel.Height - pan_MOD_Maloprodaja.Height) / 2
            pan_MOD_Maloprodaja.Location = pnt

            pnt.X = (Panel_Toolba_Fill_Panel.Width - pan_MOD_Prodaja.Width) / 2
            pnt.Y = (Panel_Toolba_Fill_Panel.Height - pan_MOD_Prodaja.Height) / 2
            pan_MOD_Prodaja.Location = pnt

            pnt.X = (Panel_Toolba_Fill_Panel.Width - pan_MOD_Servis.Width) / 2
            pnt.Y = (Panel_Toolba_Fill_Panel.Height - pan_MOD_Servis.Height) / 2
            pan_MOD_Servis.Location = pnt


            pnt.X = (Panel_Toolba_Fill_Panel.Width - pan_MOD_ACTIVE_MODULES.Width) / 2
            pnt.Y = (Panel_Toolba_Fill_Panel.Height - pan_MOD_ACTIVE_MODULES.Height) / 2
            pan_MOD_ACTIVE_MODULES.Location = pnt

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub Panel1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If panLogin.Visible = True Then
            txtUserName.Focus()
        End If

    End Sub

    Private Sub panLogin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panLoginStripe.Resize

        Try
            ' Centres the login box in the stripe the same way. The Decimal result is converted to
            ' whole pixels for the Point.
            panLoginCenter.Location = New Point(CDec((panLoginStripe.Width - panLoginCenter.Width)) / 2,
                                          CDec((panLoginStripe.Height - panLoginCenter.Height)) / 2)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblUpute_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUpute.LinkClicked

        Try

            ' The file path is built from the application's folder, so it does not depend on the
            ' current working directory.
            StartProces(My.Application.Info.DirectoryPath & "\HELP\PRODUX_KRATKO.pdf")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub lblProgram_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblProgram.LinkClicked

        Try
            Dim frmAbout As New frm_BASE_about("PRODUX ")
            frmAbout.ShowDialog()
            frmAbout.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnCampaigns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_KAMP.Click
        CallDelegate_CAMPAIGN_Module()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLogOff.LinkClicked
        Try
            ' Anything other than OK leaves everything as it is. After confirmation, the module
            ' threads are stopped before the login panel returns and the logged-in user is
            ' cleared.
            If MessageBox.Show("Odlogiranje iz sustava?" & vbNewLine & "Ukoliko ima otvorenih modula isti će biti zatvoreni!", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            CloseAllPrograms()
            LoadLoginPalel(True)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnPutniNalozi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_PUT.Click
        CallDelegate_PUTNI_NALOZI_Module()
    End Sub

    Private Sub btnBaseModul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_OM.Click
        CallDelegate_BaseModule()
    End Sub


    ''' <summary>
    ''' Aborts each module thread that exists and sets its field to Nothing, so the next
    ''' CallDelegate call starts a fresh thread. All of them share one Try, so an exception from one
    ''' Abort skips the threads after it.
    ''' </summary>
    Public Sub CloseAllPrograms()

        Try

            If m_Thread_BASE IsNot Nothing Then
                m_Thread_BASE.Abort()
                m_Thread_BASE = Nothing
            End If

            If m_Thread_CRM IsNot Nothing Then
                m_Thread_CRM.Abort()
                m_Thread_CRM = Nothing
            End If

            If m_Thread_CAMPAIGN IsNot Nothing Then
                m_Thread_CAMPAIGN.Abort()
                m_Thread_CAMPAIGN = Nothing
            End If

            If m_Thread_PUTNI_NALOG IsNot Nothing Then
                m_Thread_PUTNI_NALOG.Abort()
                m_Thread_PUTNI_NALOG = Nothing
            End If

            If m_Thread_PRODAJA IsNot Nothing Then
                m_Thread_PRODAJA.Abort()
                m_Thread_PRODAJA = Nothing
            End If

            If m_Thread_PROJEKTI IsNot Nothing Then
                m_Thread_PROJEKTI.Abort()
                m_Thread_PROJEKTI = Nothing
            End If

            If m_Thread_CLANARINE IsNot Nothing Then
                m_Thread_CLANARINE.Abort()
                m_Thread_CLANARINE = Nothing
            End If

            If m_Thread_SERVIS IsNot Nothing Then
                m_Thread_SERVIS.Abort()
                m_Thread_SERVIS = Nothing
            End If

            If m_Thread_BLAGAJNA IsNot Nothing Then
                m_Thread_BLAGAJNA.Abort()
                m_Thread_BLAGAJNA = Nothing
            End If

            If m_Thread_ROBNO IsNot Nothing Then
                m_Thread_ROBNO.Abort()
                m_Thread_ROBNO = Nothing
            End If

            If m_Thread_PROIZVODNJA IsNot Nothing Then
                m_Thread_PROIZVODNJA.Abort()
                m_Thread_PROIZVODNJA = Nothing
            End If

            If m_Thread_POS IsNot Nothing Then
                m_Thread_POS.Abort()
                m_Thread_POS = Nothing
            End If


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Has three outcomes: no thread yet starts one; a live thread with a form brings that form
    ''' forward; anything else starts a new thread and stores it in m_Thread_BASE.
    ''' </summary>
    Public Sub CallDelegate_BaseModule()

        Try

            If ((m_Thread_BASE Is Nothing)) Then

                m_Thread_BASE = New Threading.Thread(AddressOf SHOW_BASE_MODULE)
                m_Thread_BASE.SetApartmentState(Threading.ApartmentState.STA)
                m_Thread_BASE.Start()

            Else

                ' And evaluates both sides here. A thread that is alive but has no form reference
                ' yet also takes the Else branch, so a new thread replaces the field.
                If m_Thread_BASE.IsAlive And (m_MainBase IsNot Nothing) Then
                    If m_MainBase.InvokeRequired Then
                        ' Invoke runs ActivateAndMaximize on the thread that owns the module form
                        ' and waits until it finishes.
                        m_MainBase.Invoke(New SetActivateForm(AddressOf m_MainBase.ActivateAndMaximize))
                    Else
                        m_MainBase.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_BASE = New Threading.Thread(AddressOf SHOW_BASE_MODULE)
                    m_Thread_BASE.SetApartmentState(Threading.ApartmentState.STA)
                    m_Thread_BASE.Start()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as CallDelegate_BaseModule, using m_Thread_CRM and m_MainCRM.
    ''' </summary>
    Public Sub CallDelegate_CRM_Module()

        Try

            If ((m_Thread_CRM Is Nothing)) Then

                m_Thread_CRM = New Threading.Thread(AddressOf SHOW_CRM_MODULE)
                m_Thread_CRM.SetApartmentState(Threading.ApartmentState.STA)
                m_Thread_CRM.Start()

            Else

                If m_Thread_CRM.IsAlive And (m_MainCRM IsNot Nothing) Then
                    If m_MainCRM.InvokeRequired Then
                        m_MainCRM.Invoke(New SetActivateForm(AddressOf m_MainCRM.ActivateAndMaximize))
                    Else
                        m_MainCRM.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_CRM = New Threading.Thread(AddressOf SHOW_CRM_MODULE)
                    m_Thread_CRM.SetApartmentState(Threading.ApartmentState.STA)
                    m_Thread_CRM.Start()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, using m_Thread_CAMPAIGN and m_MainKampanje.
    ''' </summary>
    Public Sub CallDelegate_CAMPAIGN_Module()

        Try

            If ((m_Thread_CAMPAIGN Is Nothing)) Then

                m_Thread_CAMPAIGN = New Threading.Thread(AddressOf SHOW_CAMPAIGN_MODULE)
                m_Thread_CAMPAIGN.SetApartmentState(Threading.ApartmentState.STA)
                m_Thread_CAMPAIGN.Start()

            Else

                If m_Thread_CAMPAIGN.IsAlive And (m_MainKampanje IsNot Nothing) Then
                    If m_MainKampanje.InvokeRequired Then
                        m_MainKampanje.Invoke(New SetActivateForm(AddressOf m_MainKampanje.ActivateAndMaximize))
                    Else
                        m_MainKampanje.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_CAMPAIGN = New Threading.Thread(AddressOf SHOW_CAMPAIGN_MODULE)
                    m_Thread_CAMPAIGN.SetApartmentState(Threading.ApartmentState.STA)
                    m_Thread_CAMPAIGN.Start()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, but with a rights check first. It needs G_Korisnik_Logged to be set; before
    ''' login the check throws, and the exception is shown as a message.
    ''' </summary>
    Public Sub CallDelegate_PRODAJA_Module()

        Try

            ' The user is refused only without both the sales view right and admin status. Either
            ' one is enough to continue. The sales licence is checked again later, inside
            ' SHOW_PRODAJA_MODULE.
            If (G_Korisnik_Logged.USR_CAN_VIEW_PRODAJA_MODUL = False And G_Korisnik_Logged.IsAdmin = False) Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If ((m_Thread_PRODAJA Is Nothing)) Then

                m_Thread_PRODAJA = New Threading.Thread(AddressOf SHOW_PRODAJA_MODULE)
                m_Thread_PRODAJA.SetApartmentState(Threading.ApartmentState.STA)
                m_Thread_PRODAJA.Start()

            Else

                If m_Thread_PRODAJA.IsAlive And (m_MainProdaja IsNot Nothing) Then
                    If m_MainProdaja.InvokeRequired Then
                        m_MainProdaja.Invoke(New SetActivateForm(AddressOf m_MainProdaja.ActivateAndMaximize))
                    Else
                        m_MainProdaja.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_PRODAJA = New Threading.Thread(AddressOf SHOW_PRODAJA_MODULE)
                    m_Thread_PRODAJA.SetApartmentState(Threading.ApartmentState.STA)
                    m_Thread_PRODAJA.Start()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


End Class

' An MDI main window hosts full-screen child forms for login, activity choice, order lists and
' bill lists, and opens modal dialogs for the other choices. The constructor reloads settings and
' ends in SetLoginSettings, which either shows the login child or, when G_Korisnik_Logged is
' already set, runs StartAplication. The login form's Logged event starts the session, and the
' chooser's Logoff event clears the user and returns to login. ShowPage routes every page key, and
' GetIstance lets each child type be created once and then reused. Every close request passes
' through EndProcedure's confirmation, with var_IsFormCLOSE_OK letting the confirmed close
' through.
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.mod_CONFIG

Imports DRATATO.BASE_FILTER

Public Class frm_Main_ServisOperationActions

    ''' <summary>
    ''' Only EndProcedure sets this, and only after the user confirms. While it is False,
    ''' FormClosing cancels every close.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False
    Private o_BW_Result As Object

    ''' <summary>
    ''' WithEvents lets the Handles clauses on StartAplication, m_frmLogin_ExitAplication and
    ''' LoginForm follow whichever instance ShowPage assigns to these fields.
    ''' </summary>
    Private WithEvents m_frmLogin As DRATATO.frm_Login
    Private WithEvents m_frm_OperationActivityChoser As frm_SER_OPERATION_ACTIVITY_CHOSE

    Public Sub New()
        InitializeComponent()
        ReloadSettings()
    End Sub

    ''' <summary>
    ''' The loaders run in this order, then the status bar is refreshed and the login-or-start
    ''' choice is made. An exception in any step skips all later steps and shows nothing.
    ''' </summary>
    Public Sub ReloadSettings()
        Try
            LoadPostavkeLocal()
            Load_Postavke_RM()
            Init_Config_CERTIFIKAT()
            Init_Config_GetCertificate()
            Init_Config_Fiskalizacija()
            Init_Config_BARCODE_SCANNER()
            Init_Config_IZGLED_RACUNA()
            Init_Config_Default_BARCODE_SCANNER()

            Call Me.SetStatusBar()

            SetLoginSettings()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim IS_OTVORI_PROGRAMIRANE_TIPKE As Boolean = True
            ' Escape does nothing here. Every other key goes to ShowPrecaci.
            If e.KeyCode = Keys.Escape Then
                Exit Sub
            Else
                ShowPrecaci(e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = var_Color_FormBackground

        HideUnusedIconsFromToolBar()
    End Sub
    ''' <summary>
    ''' The first request (the window's X, or Me.Close from the login form) finds the flag False, so
    ''' EndProcedure asks. On OK it sets the flag and calls Me.Close, which re-enters this handler
    ''' and takes the early exit, and the outer call then leaves e.Cancel False. On Cancel the flag
    ''' stays False and the close is cancelled.
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If var_IsFormCLOSE_OK Then
            Exit Sub
        End If
        EndProcedure()
        If var_IsFormCLOSE_OK Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub


    Public Sub SetStatusBar()
        Try
            If Not G_ConString Is Nothing Then
                Dim s() As String
                ' The server text is built from the part after the first "=" in the first two
                ' ";"-separated parts. For example, "Server=srv1;Database=db1;..." gives "srv1 /
                ' db1 ". A part with no "=" is kept whole, because IndexOf returns -1 and -1 + 1 =
                ' 0. A string with no ";" fails on s(1), and the Catch reports it.
                s = G_ConString.Split(";"c)
                Me.tslServer.Text = s(0).Substring(s(0).IndexOf("=") + 1).Trim & " / " & s(1).Substring(s(1).IndexOf("=") + 1).Trim & " "
            End If

            If G_Korisnik_Logged Is Nothing Then
                Me.tslUser.Text = " - "
            Else
                ' The last name is shown before the first name, unlike the filter text built in
                ' ShowPage.
                Me.tslUser.Text = G_Korisnik_Logged.LAST_NAME & " " & G_Korisnik_Logged.FIRST_NAME & " "
            End If
            ' My.Computer.Network.IsAvailable reports whether any network connection is up, not
            ' whether the database server answers.
            SetConnectionStatus(My.Computer.Network.IsAvailable)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' This is the single branch point between login and a running session. It is reached from
    ''' ReloadSettings and from LoginForm after the user is cleared.
    ''' </summary>
    Public Sub SetLoginSettings()
        Try
            If G_Korisnik_Logged Is Nothing Then
                ShowPage("LOGIN")
                SetStatusBar()
            Else
                StartAplication()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetConnectionStatus(ByVal isAvailable As Boolean)
        Try
            If isAvailable Then
                Me.tlsNet.Text = "Spojeno"
            Else
                Me.tlsNet.Text = "Odspojeno"
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub ClearOldUserSettings()
        Try


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub EndProcedure()
        ' This is the only place var_IsFormCLOSE_OK becomes True. FormClosing and the "IZLAZ" page
        ' both go through here.
        If MessageBox.Show("Izlaz iz programa?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            Me.Close()
        End If
    End Sub


    Public Sub StartUP()
        Try
            GetSettings()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub GetSettings()
        Try


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' The clicked item's Key is used as the page name, so item keys must match the strings
    ''' ShowPage compares against.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            ShowPage(e.Item.Key)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub m_frmLogin_ExitAplication() Handles m_frmLogin.ExitAplication
        ' Me.Close goes through FormClosing, so leaving from the login form still asks for
        ' confirmation.
        Me.Close()
    End Sub
    ''' <summary>
    ''' The activity panel is shown before the status bar, startup settings and reminder thread.
    ''' That panel can itself call LoginForm and clear the user, and the check at the end then sends
    ''' the user back to login.
    ''' </summary>
    Public Sub StartAplication() Handles m_frmLogin.Logged
        Try


            CheckProgramVersion()
            ShowPage("CHOSE_ACTIVITY_PANEL")
            SetStatusBar()

            StartUP()
            StartReminderThread()

            ClearOldUserSettings()

            If G_Korisnik_Logged Is Nothing Then
                LoginForm()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub LoginForm() Handles m_frm_OperationActivityChoser.Logoff
        Try

            ' Clearing the global user first makes SetLoginSettings take the login branch instead
            ' of restarting the session.
            G_Korisnik_Logged = Nothing

            SetLoginSettings()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub ActivateAndMaximize()
        Try

            ' The window is maximized before it is activated and shown, so it appears at full
            ' size.
            Me.WindowState = FormWindowState.Maximized
            Me.Activate()
            Me.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' PageName is compared with fixed keys in order, and a key that matches none does nothing.
    ''' Child pages share one pattern: reuse the instance GetIstance finds, or build it as a
    ''' borderless, fill-docked MDI child, then Activate it. Licence and rights checks run only when
    ''' a child is first built, so a reused child is not checked again.
    ''' </summary>
    Public Sub ShowPage(ByVal PageName As String)
        Try

            If PageName = "POMOC" Then
                Exit Sub
            End If
            If PageName = "LOGIN" Then

                m_frmLogin = GetIstance(GetType(frm_Login))
                If m_frmLogin Is Nothing Then

                    m_frmLogin = New frm_Login(True)
                    m_frmLogin.MdiParent = Me
                    m_frmLogin.FormBorderStyle = FormBorderStyle.None
                    m_frmLogin.Dock = DockStyle.Fill
                    m_frmLogin.Show()

                End If

                If G_Postavke_DB IsNot Nothing Then
                    ' Only a value of 1 changes the mode. This runs for a reused login form as
                    ' well as a new one.
                    If G_Postavke_DB.FIN_LOGIN_POS_INDEX = 1 Then
                        m_frmLogin.SetLoginMode(True)
                    End If
                End If
                m_frmLogin.Activate()
                Exit Sub
            End If
            If PageName = "CHOSE_ACTIVITY_PANEL" Then

                m_frm_OperationActivityChoser = GetIstance(GetType(frm_SER_OPERATION_ACTIVITY_CHOSE))
                If m_frm_OperationActivityChoser Is Nothing Then

                    If Not G_LicenceStruct.IS_Servis_Registered Then
                        MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    m_frm_OperationActivityChoser = New frm_SER_OPERATION_ACTIVITY_CHOSE
                    m_frm_OperationActivityChoser.MdiParent = Me
                    m_frm_OperationActivityChoser.FormBorderStyle = FormBorderStyle.None
                    m_frm_OperationActivityChoser.Dock = DockStyle.Fill

                    m_frm_OperationActivityChoser.Show()

                End If
                m_frm_OperationActivityChoser.Activate()
                ' SetOperationData leaves m_NEXT_ACTION on the chooser. A value of 1 logs off. A
                ' value of 2 re-enters this page, whose own call handles the new value, and a 1
                ' left afterwards also logs off here.
                m_frm_OperationActivityChoser.SetOperationData()
                If m_frm_OperationActivityChoser.m_NEXT_ACTION = 1 Then
                    LoginForm()
                ElseIf m_frm_OperationActivityChoser.m_NEXT_ACTION = 2 Then
                    ShowPage("CHOSE_ACTIVITY_PANEL")
                    If m_frm_OperationActivityChoser.m_NEXT_ACTION = 1 Then
                        LoginForm()
                    End If
                End If

                Exit Sub
            End If
            If PageName = "SO_LIST" Then

                Dim m_frm_SER_OPERATION_List As frm_FIN_SellerOrderList_Administration = GetIstance(GetType(frm_FIN_SellerOrderList_Administration))
                If m_frm_SER_OPERATION_List Is Nothing Then

                    ' Because both conditions are negated, the page is refused only when neither
                    ' licence is registered.
                    If Not G_LicenceStruct.IS_Servis_Registered And Not G_LicenceStruct.IS_Prodaja_Registered Then
                        MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim FilterStruct As BASE_FILTER = New DRATATO.BASE_FILTER

                    ' The order list starts filtered to the logged-in user, with the name built as
                    ' first name then last name.
                    FilterStruct.KorisnikID = G_Korisnik_Logged.ID
                    FilterStruct.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
                    FilterStruct.INDEX = 0
                    FilterStruct.YEAR = 0

                    m_frm_SER_OPERATION_List = New frm_FIN_SellerOrderList_Administration(FilterStruct, False)
                    m_frm_SER_OPERATION_List.MdiParent = Me
                    m_frm_SER_OPERATION_List.FormBorderStyle = FormBorderStyle.None
                    m_frm_SER_OPERATION_List.Dock = DockStyle.Fill
                    m_frm_SER_OPERATION_List.Show()

                End If
                m_frm_SER_OPERATION_List.Activate()

                Exit Sub
            End If

            If PageName = "BILL_LIST" Then

                Dim m_frm_BillList_Administration As frm_FIN_BillList_Administration = GetIstance(GetType(frm_FIN_BillList_Administration))
                If m_frm_BillList_Administration Is Nothing Then

                    If Not G_LicenceStruct.IS_Prodaja_Registered Then
                        MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ' Any one of the three flags is enough to open the bill list.
                    If Not (G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Or G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS Or G_Korisnik_Logged.IsAdmin) Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim FilterStruct As BASE_FILTER = New DRATATO.BASE_FILTER
                    ' Users without view-all rights get a filter on their own ID and name. Users
                    ' with view-all rights get no user filter.
                    If Not G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Then
                        FilterStruct.KorisnikID = G_Korisnik_Logged.ID
                        FilterStruct.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
                    End If

                    FilterStruct.IS_PLACANJE = True

                    FilterStruct.PLACANJE_INDEX = 1
                    m_frm_BillList_Administration = New frm_FIN_BillList_Administration(FilterStruct, False, False)
                    m_frm_BillList_Administration.MdiParent = Me
                    m_frm_BillList_Administration.FormBorderStyle = FormBorderStyle.None
                    m_frm_BillList_Administration.Dock = DockStyle.Fill
                    m_frm_BillList_Administration.Show()

                End If
                m_frm_BillList_Administration.Activate()

                Exit Sub
            End If


            If PageName = "NEW_BILL" Then
                Try

                    ' A closed year blocks new bills before the user's rights are checked.
                    If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                        MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If


                    If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' The POS form runs modally. If ISChanged is set afterwards and a bill list
                    ' child is open, that list's btnFind_Click is called with Nothing arguments to
                    ' run its search again. A form shown with ShowDialog is not disposed when it
                    ' closes, hence the Dispose call.
                    Dim m_frm_POS As frm_POS = New frm_POS()
                    m_frm_POS.SetMode(3)

                    m_frm_POS.ShowDialog()
                    If m_frm_POS.ISChanged Then

                        Dim m_frm_FIN_BillList_Administration As frm_FIN_BillList_Administration = GetIstance(GetType(frm_FIN_BillList_Administration))
                        If Not m_frm_FIN_BillList_Administration Is Nothing Then
                            m_frm_FIN_BillList_Administration.btnFind_Click(Nothing, Nothing)
                        End If
                    End If
                    m_frm_POS.Dispose()
                    Exit Sub
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If

            If PageName = "WELLCOME" Then
                Dim m_frm_WELCOME As frm_WELCOME = GetIstance(GetType(frm_WELCOME))
                If m_frm_WELCOME Is Nothing Then

                    m_frm_WELCOME = New frm_WELCOME(5)
                    m_frm_WELCOME.MdiParent = Me
                    m_frm_WELCOME.FormBorderStyle = FormBorderStyle.None
                    m_frm_WELCOME.Dock = DockStyle.Fill
                    m_frm_WELCOME.Show()

                End If
                m_frm_WELCOME.Activate()


                Exit Sub
            End If

            If PageName = "ADMIN" Then

                ' The dialogs for "ADMIN", "IZVJESTAJI" and "O_PROGRAMU" are built fresh on each
                ' request and disposed once ShowDialog returns. The first two have no Exit Sub, so
                ' the remaining key tests run and match nothing.
                Dim m_frm_ADMIN_CHOSE_VELE As frm_ADMIN_CHOSE_VELE = New frm_ADMIN_CHOSE_VELE()
                m_frm_ADMIN_CHOSE_VELE.ShowDialog()
                m_frm_ADMIN_CHOSE_VELE.Dispose()

            End If


            If PageName = "IZVJESTAJI" Then
                ' Reports need the same view-all-bills right that removes the user filter from the
                ' bill list.
                If Not G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim m_frm_IZV_CHOSE As frm_IZV_CHOSE_0
                m_frm_IZV_CHOSE = New frm_IZV_CHOSE_0
                m_frm_IZV_CHOSE.ShowDialog()
                m_frm_IZV_CHOSE.Dispose()
                ' The toolbar is refreshed after the reports dialog closes.
                HideUnusedIconsFromToolBar()


            End If

            If PageName = "FIND" Then
                Call Show_BASE_SEARCH()

            End If


            If PageName = "O_PROGRAMU" Then

                Dim m_frm_about As New DRATATO.frm_BASE_about("PRODUX - NALOZI")
                m_frm_about.ShowDialog()
                m_frm_about.Dispose()
                Exit Sub
            End If
            If PageName = "IZLAZ" Then
                EndProcedure()
                Exit Sub
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' This returns the first MDI child whose exact runtime type equals frmChildType, so a subclass
    ''' does not match; otherwise it returns Nothing. ShowPage relies on it to keep one instance per
    ''' page type.
    ''' </summary>
    Public Function GetIstance(ByVal frmChildType As Type) As Form
        Dim m_frm As Form = Nothing
        Try

            For Each frm As Form In Me.MdiChildren
                If frm.GetType.Equals(frmChildType) Then
                    m_frm = frm
                    Exit For
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return m_frm
    End Function

    Public Sub HideUnusedIconsFromToolBar()
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every MDI child is hidden but not closed, so each one stays in MdiChildren where GetIstance
    ''' can still find it. m_frm is never assigned, so the result is always Nothing.
    ''' </summary>
    Public Function HideChilds() As Form
        Dim m_frm As Form = Nothing
        Try

            For Each frm As Form In Me.MdiChildren
                frm.Hide()

            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return m_frm
    End Function

End Class

''' <summary>
''' What ELTAREN's module main windows share (the shape of frm_Main_RadniNaloziOperacije): an MDI
''' container with a side bar whose item keys go to ShowPage, the login page (frm_Login, Logged /
''' ExitAplication), the status bar, ActivateAndMaximize for the launchers' threads and EndProcedure.
''' Each module form adds its side-bar items and its pages (ShowModulePage), and raises its own
''' *_FormClosed event from OnModuleClosed.
''' </summary>
Partial Public Class frm_Main_Module
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set before Close, a confirmed close passes FormClosing without asking again.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False
    ''' <summary>Shown in the exit question and the about box, e.g. "PRODAJA".</summary>
    Protected m_ModuleName As String = ""
    ''' <summary>The picture number of the welcome page (frm_WELCOME).</summary>
    Protected m_WelcomeModul As Integer = 0
    '''<summary>True: ShowChild opens its pages as dialogs instead of docked children.</summary>
    Protected m_ModalPages As Boolean = False

    Private WithEvents m_frmLogin As frm_Login

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called by each module form's constructor once its items are on the bar: the computer's retail and
    ''' fiscal settings are loaded (as frm_Main_RadniNaloziOperacije loads them), and the login page or,
    ''' with a user already logged (the launcher), the start page become MDI children before Load.
    ''' </summary>
    Protected Sub StartModule(ByVal sModuleName As String, ByVal ParamArray KeysAndTexts() As String)
        m_ModuleName = sModuleName
        Me.Text = "PRODUX - " & sModuleName
        Dim items As New List(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem)
        For i As Integer = 0 To KeysAndTexts.Length - 2 Step 2
            items.Add(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem With {.Key = KeysAndTexts(i), .Text = KeysAndTexts(i + 1), .ToolTipText = KeysAndTexts(i + 1)})
        Next
        exBar.Groups(0).Items.AddRange(items.ToArray)
        Try
            DRATATO.mod_Functions.LoadPostavkeLocal()
        Catch ex As Exception
        End Try
        mod_Functions.Load_Postavke_FINANCE(True)
        SetStatusBar()
        SetLoginSettings()
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Exit Sub
            Else
                mod_Functions.ShowPrecaci(e)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        exBar.Appearance.BackColor = Var_Color_TitleBackground
        exBar.Appearance.BackColor2 = Var_Color_FormBackground
        exBar.Appearance.ForeColor = Color.White
        Me.BackColor = Var_Color_FormBackground
        exBar.ShowDefaultContextMenu = False
    End Sub

    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If var_IsFormCLOSE_OK Then Exit Sub
        EndProcedure()
        e.Cancel = Not var_IsFormCLOSE_OK
    End Sub

    ''' <summary>
    ''' Shows "host / database" from the first two parts of G_ConString and the logged user.
    ''' </summary>
    Public Sub SetStatusBar()
        Try
            If Not G_ConString Is Nothing Then
                Dim tokens() As String = G_ConString.Split(";"c)
                tslServer.Text = tokens(0).Substring(tokens(0).IndexOf("=") + 1).Trim + " / " + tokens(1).Substring(tokens(1).IndexOf("=") + 1).Trim + " "
            End If
            If G_Korisnik_Logged Is Nothing Then
                tslUser.Text = " - "
            Else
                tslUser.Text = G_Korisnik_Logged.LAST_NAME + " " + G_Korisnik_Logged.FIRST_NAME + " "
            End If
            SetConnectionStatus(My.Computer.Network.IsAvailable)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetConnectionStatus(ByVal isAvailable As Boolean)
        tlsNet.Text = If(isAvailable, "Spojeno", "Odspojeno")
    End Sub

    ''' <summary>
    ''' With nobody logged the side bar stays hidden behind the login page; Logged starts the module.
    ''' </summary>
    Public Sub SetLoginSettings()
        Try
            If G_Korisnik_Logged Is Nothing Then
                exBar.Visible = False
                ShowLogin()
            Else
                StartAplication()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overridable Sub ShowLogin()
        m_frmLogin = CType(GetIstance(GetType(frm_Login)), frm_Login)
        If m_frmLogin Is Nothing Then
            m_frmLogin = New frm_Login(True)
            ShowAsPage(m_frmLogin)
        End If
        m_frmLogin.Activate()
    End Sub

    ''' <summary>
    ''' A page's Logoff (the POS screens): the user is cleared and the login page shown.
    ''' </summary>
    Public Sub LoginForm()
        Try
            G_Korisnik_Logged = Nothing
            SetStatusBar()
            SetLoginSettings()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub m_frmLogin_ExitAplication() Handles m_frmLogin.ExitAplication
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also the handler of the login page's Logged: the bar shows, the welcome page opens and the
    ''' status bar shows the new user.
    ''' </summary>
    Public Sub StartAplication() Handles m_frmLogin.Logged
        Try
            exBar.Visible = True
            OnLogged()
            ShowPage("WELLCOME")
            SetStatusBar()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    '''<summary>What a module loads once a user is logged, before its welcome page.</summary>
    Protected Overridable Sub OnLogged()
    End Sub

    ''' <summary>
    ''' The flag is set before Close, so the nested FormClosing does not ask again; the module's
    ''' close event is raised while the form is still open.
    ''' </summary>
    Public Sub EndProcedure()
        If MessageBox.Show("Izlaz iz modula " & m_ModuleName.ToLower & "?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            OnModuleClosed()
            Me.Close()
        End If
    End Sub

    ''' <summary>Each module form raises its own *_FormClosed event here.</summary>
    Protected Overridable Sub OnModuleClosed()
    End Sub

    ''' <summary>
    ''' Show is called after Activate so a hidden window is brought back as well.
    ''' </summary>
    Public Sub ActivateAndMaximize()
        Try
            Me.WindowState = FormWindowState.Maximized
            Me.Activate()
            Me.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub exBar_ItemClick(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles exBar.ItemClick
        Try
            ShowPage(e.Item.Key)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' PageName is a side-bar item key, or "LOGIN" / "WELLCOME". The pages every module has are
    ''' handled here, the module's own in ShowModulePage.
    ''' </summary>
    Public Sub ShowPage(ByVal PageName As String)
        Try
            Select Case PageName
                Case "LOGIN"
                    ShowLogin()
                Case "WELLCOME"
                    ShowWelcome()
                Case "FIND"
                    mod_Functions.Show_BASE_SEARCH()
                Case "O_PROGRAMU"
                    ShowModal(New frm_BASE_about("PRODUX - " & m_ModuleName))
                Case "IZLAZ"
                    EndProcedure()
                Case Else
                    ShowModulePage(PageName)
            End Select
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overridable Sub ShowModulePage(ByVal PageName As String)
    End Sub

    Protected Overridable Sub ShowWelcome()
        ShowChild(GetType(frm_WELCOME), Function() New frm_WELCOME(m_WelcomeModul))
    End Sub

    ''' <summary>
    ''' Licence first, then the user's right; the first that fails shows its message.
    ''' </summary>
    Friend Function IsAllowed(ByVal bLicence As Boolean, Optional ByVal bRight As Boolean = True) As Boolean
        If Not bLicence Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If Not bRight Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>New documents are refused in a closed year.</summary>
    Protected Function IsYearOpen() As Boolean
        If G_Postavke_DB IsNot Nothing AndAlso G_Postavke_DB.SYS_YEAR_CLOSED Then
            MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>A filter on the logged user, as the list pages open.</summary>
    Friend Function UserFilter() As BASE_FILTER
        Dim BF As New BASE_FILTER
        BF.KorisnikID = G_Korisnik_Logged.ID
        BF.Korisnik = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME
        Return BF
    End Function

    ''' <summary>
    ''' Activates the open MDI child of type tChild, or, after the licence and right checks, opens
    ''' the one NewChild makes as a docked child.
    ''' </summary>
    Friend Function ShowChild(ByVal tChild As Type, ByVal NewChild As Func(Of Form), Optional ByVal bLicence As Boolean = True, Optional ByVal bRight As Boolean = True) As Form
        Dim frm As Form = GetIstance(tChild)
        If frm Is Nothing Then
            If Not IsAllowed(bLicence, bRight) Then Return Nothing
            frm = NewChild()
            If m_ModalPages Then
                ShowModal(frm)
                Return Nothing
            End If
            ShowAsPage(frm)
        End If
        frm.Activate()
        Return frm
    End Function

    Protected Sub ShowAsPage(ByVal frm As Form)
        ' A docked page is not maximized (a page designed maximized never settles under Mono).
        frm.WindowState = FormWindowState.Normal
        frm.MdiParent = Me
        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frm.Dock = DockStyle.Fill
        frm.Show()
    End Sub

    Friend Sub ShowModal(ByVal frm As Form)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The first MDI child whose type is exactly frmChildType, or Nothing.
    ''' </summary>
    Public Function GetIstance(ByVal frmChildType As Type) As Form
        For Each f As Form In Me.MdiChildren
            If f.GetType().Equals(frmChildType) Then Return f
        Next
        Return Nothing
    End Function

    Public Function HideChilds() As Form
        For Each f As Form In Me.MdiChildren
            f.Hide()
        Next
        Return Nothing
    End Function

End Class

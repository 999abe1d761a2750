''' <summary>
''' Main MDI window of the CRM module (the CRM program and the launcher's CRM tile). Every side-bar
''' item key is routed through ShowPage; list pages are kept as one docked MDI child per form type.
''' </summary>
Public Class frm_Main_CRM
    Inherits System.Windows.Forms.Form
    Public Event CRM_FormClosed()
    ''' <summary>
    ''' Set before Close, a confirmed close passes FormClosing without asking again.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False

    Private WithEvents m_frmLogin As frm_Login

    ''' <summary>
    ''' The login page or, with a user already logged (the launcher), the start pages become MDI
    ''' children here, before Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        DRATATO.mod_Functions.LoadPostavkeLocal()
        SetStatusBar()
        SetLoginSettings()
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Exit Sub
            Else
                ShowPrecaci(e)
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With nobody logged the side bar stays hidden behind the login page; Logged starts the
    ''' application.
    ''' </summary>
    Public Sub SetLoginSettings()
        Try
            If G_Korisnik_Logged Is Nothing Then
                ShowPage("LOGIN")
                exBar.Visible = False
            Else
                StartAplication()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetConnectionStatus(ByVal isAvailable As Boolean)
        If isAvailable Then
            tlsNet.Text = "Spojeno"
        Else
            tlsNet.Text = "Odspojeno"
        End If
    End Sub

    Public Sub EndProcedure()
        If MessageBox.Show("Izlaz iz CRM modula?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            RaiseEvent CRM_FormClosed()
            Me.Close()
        End If
    End Sub

    Public Sub ActivateAndMaximize()
        Try
            Me.WindowState = FormWindowState.Maximized
            Me.Activate()
            Me.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub m_frmLogin_ExitAplication() Handles m_frmLogin.ExitAplication
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also the handler of the login page's Logged: the welcome page opens, the status bar shows the
    ''' new user and the reminders start.
    ''' </summary>
    Public Sub StartAplication() Handles m_frmLogin.Logged
        Try
            exBar.Visible = True
            ShowPage("WELLCOME")
            SetStatusBar()
            StartReminderThread()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub exBar_ItemClick(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles exBar.ItemClick
        Try
            ShowPage(e.Item.Key)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Activates the open MDI child of type tChild, or, after the licence check (unless bLicence is
    ''' False), opens the one NewChild makes as a docked child.
    ''' </summary>
    Private Sub ShowChild(ByVal tChild As Type, ByVal NewChild As Func(Of Form), Optional ByVal bLicence As Boolean = True)
        Dim frm As Form = GetIstance(tChild)
        If frm Is Nothing Then
            If bLicence AndAlso Not IsLicenced() Then Exit Sub
            frm = NewChild()
            frm.MdiParent = Me
            frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frm.Dock = DockStyle.Fill
            frm.Show()
        End If
        frm.Activate()
    End Sub

    Private Function IsLicenced() As Boolean
        If Not G_LicenceStruct.IS_CRM_Registered Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' PageName is an exBar item key, or "LOGIN" / "WELLCOME". The licence is checked before a
    ''' page is created; an open page is only activated.
    ''' </summary>
    Public Sub ShowPage(ByVal PageName As String)
        Try
            Select Case PageName
                Case "LOGIN"
                    m_frmLogin = CType(GetIstance(GetType(frm_Login)), frm_Login)
                    If m_frmLogin Is Nothing Then
                        m_frmLogin = New frm_Login(True)
                        m_frmLogin.MdiParent = Me
                        m_frmLogin.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        m_frmLogin.Dock = DockStyle.Fill
                        m_frmLogin.Show()
                    End If
                    m_frmLogin.Activate()
                Case "WELLCOME"
                    ShowChild(GetType(frm_BASE_WELCOME), Function() New frm_BASE_WELCOME, False)
                Case "KALENDAR"
                    ShowChild(GetType(frm_CRM_Kalendar), Function() New frm_CRM_Kalendar)
                Case "NEW_EVENT"
                    If Not IsLicenced() Then Exit Sub
                    ' With the calendar open the new event is added to it, with its own checks.
                    Dim frmK As frm_CRM_Kalendar = CType(GetIstance(GetType(frm_CRM_Kalendar)), frm_CRM_Kalendar)
                    If frmK IsNot Nothing Then
                        frmK.Activate()
                        frmK.AddApointment()
                        Exit Sub
                    End If
                    If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                        MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim oEv As New CRM_KalendarEvent
                    oEv.DATUM_START = Now
                    oEv.DATUM_STOP = Now
                    oEv.KOR_ID = G_Korisnik_Logged.ID
                    oEv.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
                    oEv.KORISNIK_DODJELJEN = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
                    Dim frmE As New frm_CRM_KalendarEvent(oEv, CRM_KalendarEvent.ACTION.ADD)
                    frmE.ShowDialog()
                    frmE.Dispose()
                Case "COMPANIES"
                    ShowChild(GetType(frm_BASE_CompanyList), Function() New frm_BASE_CompanyList(3, False, False))
                Case "CONTACTS"
                    ShowChild(GetType(frm_BASE_ContactList), Function() New frm_BASE_ContactList(False, False))
                Case "COMPANY_CONTACTS"
                    If Not IsLicenced() Then Exit Sub
                    ' The partner is chosen first; the page of another partner is replaced.
                    Dim frmC As New frm_BASE_CompanyList(1, True, False)
                    If frmC.ShowDialog = Windows.Forms.DialogResult.OK AndAlso frmC.CHOSED_COMPANY_ID > 0 Then
                        Dim frmOld As Form = GetIstance(GetType(frm_BASE_CompanyContactList))
                        If frmOld IsNot Nothing Then frmOld.Close()
                        ShowChild(GetType(frm_BASE_CompanyContactList), Function() New frm_BASE_CompanyContactList(frmC.CHOSED_COMPANY_ID, frmC.CHOSED_COMPANY_NAME, False))
                    End If
                    frmC.Dispose()
                Case "O_PROGRAMU"
                    Dim frm As New frm_BASE_about("PRODUX - CRM")
                    frm.ShowDialog()
                    frm.Dispose()
                Case "IZLAZ"
                    EndProcedure()
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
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

End Class

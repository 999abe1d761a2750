''' <summary>
''' Main MDI window of the base module (the launcher's base tile): partners, contacts, users and
''' their code lists, tools and administration. Every side-bar item key is routed through ShowPage;
''' list pages are kept as one docked MDI child per form type.
''' </summary>
Public Class frm_Main_Base
    Inherits System.Windows.Forms.Form
    Public Event Base_FormClosed()
    ''' <summary>
    ''' Set before Close, a confirmed close passes FormClosing without asking again.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False

    Private WithEvents m_frmLogin As frm_Login

    ''' <summary>
    ''' The login page or, with a user already logged (the launcher), the start page becomes an MDI
    ''' child here, before Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        LoadPostavkeLocal()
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
        If MessageBox.Show("Izlaz iz modula baze?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            RaiseEvent Base_FormClosed()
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
    ''' Also the handler of the login page's Logged: the welcome page opens and the status bar shows
    ''' the new user.
    ''' </summary>
    Public Sub StartAplication() Handles m_frmLogin.Logged
        Try
            exBar.Visible = True
            ShowPage("WELLCOME")
            SetStatusBar()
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
    ''' Activates the open MDI child of type tChild, or, after the licence (unless bLicence is False)
    ''' and the given right check, opens the one NewChild makes as a docked child.
    ''' </summary>
    Private Sub ShowChild(ByVal tChild As Type, ByVal NewChild As Func(Of Form), Optional ByVal bHasRight As Boolean = True, Optional ByVal bLicence As Boolean = True)
        Dim frm As Form = GetIstance(tChild)
        If frm Is Nothing Then
            If bLicence AndAlso Not IsLicenced() Then Exit Sub
            If Not bHasRight Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            frm = NewChild()
            frm.MdiParent = Me
            frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frm.Dock = DockStyle.Fill
            frm.Show()
        End If
        frm.Activate()
    End Sub

    Private Function IsLicenced() As Boolean
        If Not G_LicenceStruct.IS_MAIN_PACKAGE_Registered Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' PageName is an exBar item key, or "LOGIN" / "WELLCOME". Users and their code lists need the
    ''' user-administration right (or admin), the administration menu an admin.
    ''' </summary>
    Public Sub ShowPage(ByVal PageName As String)
        Try
            Dim bCanUsers As Boolean = G_Korisnik_Logged IsNot Nothing AndAlso (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_USERS Or G_Korisnik_Logged.IsAdmin)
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
                    ShowChild(GetType(frm_BASE_WELCOME), Function() New frm_BASE_WELCOME, True, False)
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
                Case "USERS"
                    ShowChild(GetType(frm_BASE_UserList_1), Function() New frm_BASE_UserList_1(False, False, False), bCanUsers)
                Case "ORG_UNITS"
                    ShowChild(GetType(frm_BASE_OrganisationUnitLista), Function() New frm_BASE_OrganisationUnitLista(False), bCanUsers)
                Case "OCCUPATIONS"
                    ShowChild(GetType(frm_BASE_OcupationLista), Function() New frm_BASE_OcupationLista(False), bCanUsers)
                Case "CALCULATOR"
                    Dim frm As New frm_BASE_Calculator
                    frm.ShowDialog()
                    frm.Dispose()
                Case "DBF_VIEWER"
                    Dim frm As New frm_DBF_VIEWER
                    frm.ShowDialog()
                    frm.Dispose()
                Case "ADMIN"
                    If Not G_Korisnik_Logged.IsAdmin Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ShowAdministration()
                Case "O_PROGRAMU"
                    Dim frm As New frm_BASE_about("PRODUX - BAZA")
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
    ''' The base part of the launcher's administration menu: A4 bill templates (with a sales,
    ''' retail or warehouse licence, as there), database backup and the licence information.
    ''' </summary>
    Public Sub ShowAdministration()
        Dim oForm As New frm_BASE_ChoseFORM(True)
        If G_LicenceStruct.IS_Prodaja_Registered Or G_LicenceStruct.IS_Maloprodaja_Registered Or G_LicenceStruct.IS_Robno_Registered Then
            oForm.ADD_OPTION(4, "SISTEMSKE POSTAVKE - A4 RAČUN", 0)
        End If
        oForm.ADD_OPTION(20, "BACKUP BAZE PODATAKA", 0)
        oForm.ADD_OPTION(30, "LICENCA", 0)
        oForm.ADD_OPTION(-1, "IZLAZ", 0)
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If oForm.OptionChosed = 4 Then
                Dim frm As New frm_Admin_BILL_A4_A5
                frm.ShowDialog()
                frm.Dispose()
            ElseIf oForm.OptionChosed = 20 Then
                BACKUP_DATABASE("", "", False)
            ElseIf oForm.OptionChosed = 30 Then
                Dim frm As New frm_BASE_licence
                frm.ShowDialog()
                frm.Dispose()
            End If
        End If
        oForm.Dispose()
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

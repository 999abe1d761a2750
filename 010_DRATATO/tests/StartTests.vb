Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

''' <summary>
''' The start of the programs. The licence check stays in force, so the login tests begin behind
''' it: they set up, through the project's own code, what the splash sets up after a good check.
''' Every message box shown on the way is noted (caption) and closed, so none can block a test.
''' </summary>
Public Class StartTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "start_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Korisnik_Logged = Nothing
        G_IsLogged = False
    End Sub

    ''' <summary>Runs a() and returns the captions of the message boxes it showed (each closed).</summary>
    Private Shared Function MessageBoxesOf(ByVal a As Action) As List(Of String)
        Dim lCaptions As New List(Of String)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") Then
                                                lCaptions.Add(f.Text)
                                                f.Close()
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            a()
            oTimer.Stop()
        End Using
        Return lCaptions
    End Function

    ''' <summary>
    ''' What the splash leaves behind a good check: the local settings file written and read back,
    ''' the connection, DB_SETTINGS, and licence flags (set here, the check itself being refused).
    ''' </summary>
    Private Sub StartBehindLicenceCheck()
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                G_Postavke_LOCAL = New BASE_Postavke_Local
                G_Postavke_LOCAL.ConnectionString = m_DB.ConnString
                G_Postavke_LOCAL.Save()
                G_Postavke_LOCAL = Nothing
                G_ConString = Nothing
                mod_Functions.LoadPostavkeLocal()
                Assert.True(mod_Functions.LoadPostavkeDB())
            End Sub)
        Assert.Empty(lShown)
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Servis_Registered = True}
    End Sub

    <Fact>
    Public Sub SeededUserLogsInThroughTheLoginPageAndTheLoginIsRemembered()
        StartBehindLicenceCheck()
        Dim iLogged As Integer = 0
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_Login(True)
                    AddHandler frm.Logged, Sub() iLogged += 1
                    frm.Show()
                    CType(frm.Controls.Find("txtUserName", True)(0), TextBox).Text = "admin"
                    CType(frm.Controls.Find("txtPassword", True)(0), MaskedTextBox).Text = "admin"
                    CType(frm.Controls.Find("chk_savePassword", True)(0), CheckBox).Checked = True
                    CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
                End Using
            End Sub)

        Assert.Empty(lShown)
        Assert.Equal(1, iLogged)
        Assert.True(G_IsLogged)
        Assert.NotNull(G_Korisnik_Logged)
        Assert.Equal("admin", G_Korisnik_Logged.username)
        Assert.True(G_Korisnik_Logged.USR_IS_ACTIVE)
        ' The settings are those the splash leaves: the local file's connection and DB_SETTINGS.
        Assert.Equal(m_DB.ConnString, G_Postavke_LOCAL.ConnectionString)
        Assert.Equal(m_DB.ConnString, G_ConString)
        Assert.NotNull(G_Postavke_DB)
        Assert.Equal("EUR", G_Postavke_DB.VALUTA)
        Assert.Equal("Vlastita firma d.o.o.", G_Postavke_DB.COMPANY.CompanyName)

        ' "Remember password": the next login page opens with the name filled in.
        Using frm As New frm_Login(False)
            frm.Show()
            Assert.Equal("admin", CType(frm.Controls.Find("txtUserName", True)(0), TextBox).Text)
            Assert.True(CType(frm.Controls.Find("chk_savePassword", True)(0), CheckBox).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndNoUserIsLogged()
        StartBehindLicenceCheck()
        Dim sAnswer As String = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_Login(False)
                    sAnswer = frm.LogInUser("admin", "pogresna")
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("Korisničko ime ili lozinka su neispravni! ", sAnswer)
        Assert.Null(G_Korisnik_Logged)
        Assert.False(G_IsLogged)
    End Sub

    <Fact>
    Public Sub InactiveUserIsRefused()
        StartBehindLicenceCheck()
        Dim sAnswer As String = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_Login(False)
                    sAnswer = frm.LogInUser("neaktivan", "lozinka")
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("Neaktivan korisnik!", sAnswer)
        Assert.Null(G_Korisnik_Logged)
    End Sub

    ''' <summary>
    ''' The splash as the programs run it (New, ShowDialog, then M_LICENCE_OK): it loads the local
    ''' settings and DB_SETTINGS and ends at the "not licensed" message, the licence service refusing
    ''' (or not answering) even with a licence entered.
    ''' </summary>
    <Fact>
    Public Sub SplashLoadsTheSettingsAndEndsAtNotLicensed()
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = m_DB.ConnString
        G_Postavke_LOCAL.Save()
        mod_lic_SaveLICstructure("TEST-0000-0000", "Vlastita firma d.o.o.", "MAIN_PACKAGE,CRM")
        G_Postavke_LOCAL = Nothing
        G_ConString = Nothing
        G_Postavke_DB = Nothing
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True}

        Dim SPLASH As New frm_PUBLIC_Splashscreen
        Dim lShown As List(Of String) = MessageBoxesOf(Sub() SPLASH.ShowDialog())

        Assert.False(SPLASH.M_LICENCE_OK)
        SPLASH.Dispose()
        Assert.Equal({"Licenca"}, lShown.ToArray())
        Assert.False(G_LicenceStruct.licence_valid)
        Assert.False(G_LicenceStruct.IS_CRM_Registered)
        Assert.Equal(m_DB.ConnString, G_ConString)
        Assert.NotNull(G_Postavke_DB)
        Assert.Equal("EUR", G_Postavke_DB.VALUTA)
    End Sub

End Class

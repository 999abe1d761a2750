Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

''' <summary>
''' A fresh database through the SQL stand-in, made from SQL_DATA as 003 makes it (files in name
''' order, batches split at GO lines, failed files run again, up to three passes), with one
''' inactive user beside the seeded administrator (admin / admin).
''' </summary>
Public Class StartDatabase
    Public ReadOnly ConnString As String

    Public Sub New()
        Dim sRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(sRoot, "stubs", "SqlServer", "start-services.sh") & """ start_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim sOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ConnString = sOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("PROJECT_CONNECTION_STRING=")).Substring(26).Trim()
        End Using
        Using oConn As New SqlConnection(ConnString)
            oConn.Open()
            Dim lFiles As List(Of String) = Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*.sql").OrderBy(Function(f) f).ToList()
            For iPass As Integer = 1 To 3
                lFiles = lFiles.Where(Function(f) Not RunFile(oConn, f)).ToList()
                If lFiles.Count = 0 Then Exit For
            Next
            Using oCmd As New SqlCommand("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, USER_ACTIVE, USR_IS_ACTIVE) VALUES ('neaktivan', 'lozinka', 'Ivo', 'Ivić', 0, 0)", oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Runs the batches of one file; False when one of them failed.</summary>
    Private Shared Function RunFile(ByVal oConn As SqlConnection, ByVal sFile As String) As Boolean
        Dim bOK As Boolean = True
        Dim sBatch As New Text.StringBuilder
        For Each sLine As String In File.ReadAllLines(sFile).Concat({"GO"})
            If sLine.Trim().ToUpper() = "GO" Then
                If sBatch.Length > 0 Then
                    Try
                        Using oCmd As New SqlCommand(sBatch.ToString(), oConn)
                            oCmd.ExecuteNonQuery()
                        End Using
                    Catch ex As SqlException
                        bOK = False
                    End Try
                End If
                sBatch.Clear()
            ElseIf sLine.Trim() <> "" Then
                sBatch.Append(sLine.Trim() & vbCrLf)
            End If
        Next
        Return bOK
    End Function

    Private Shared Function ThisFile(<CallerFilePath> Optional sPath As String = "") As String
        Return sPath
    End Function
End Class

''' <summary>
''' The start of the programs. The licence check stays in force, so these tests begin behind it:
''' they set up, through the project's own code, what the splash sets up after a good check.
''' </summary>
Public Class StartTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase
    Private ReadOnly m_Dir As String

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        m_Dir = Path.Combine(Path.GetTempPath(), "start_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(m_Dir)
        G_ApplicationPath = m_Dir & Path.DirectorySeparatorChar
        G_Korisnik_Logged = Nothing
        G_IsLogged = False
    End Sub

    ''' <summary>
    ''' What the splash leaves behind a good check: the local settings file written and read back,
    ''' the connection, DB_SETTINGS, and licence flags (set here, the check itself being refused).
    ''' </summary>
    Private Sub StartBehindLicenceCheck()
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = m_DB.ConnString
        G_Postavke_LOCAL.Save()
        G_Postavke_LOCAL = Nothing
        G_ConString = Nothing
        mod_Functions.LoadPostavkeLocal()
        Assert.True(mod_Functions.LoadPostavkeDB())
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Servis_Registered = True}
    End Sub

    <Fact>
    Public Sub SeededUserLogsInThroughTheLoginPageAndTheLoginIsRemembered()
        StartBehindLicenceCheck()
        Dim iLogged As Integer = 0
        Using frm As New frm_Login(True)
            AddHandler frm.Logged, Sub() iLogged += 1
            frm.Show()
            CType(frm.Controls.Find("txtUserName", True)(0), TextBox).Text = "admin"
            CType(frm.Controls.Find("txtPassword", True)(0), MaskedTextBox).Text = "admin"
            CType(frm.Controls.Find("chk_savePassword", True)(0), CheckBox).Checked = True
            CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
        End Using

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
        Using frm As New frm_Login(False)
            Assert.Equal("Korisničko ime ili lozinka su neispravni! ", frm.LogInUser("admin", "pogresna"))
        End Using
        Assert.Null(G_Korisnik_Logged)
        Assert.False(G_IsLogged)
    End Sub

    <Fact>
    Public Sub InactiveUserIsRefused()
        StartBehindLicenceCheck()
        Using frm As New frm_Login(False)
            Assert.Equal("Neaktivan korisnik!", frm.LogInUser("neaktivan", "lozinka"))
        End Using
        Assert.Null(G_Korisnik_Logged)
    End Sub

    ''' <summary>
    ''' The splash as the programs run it (New, ShowDialog, read M_LICENCE_OK): it loads the
    ''' settings and DB_SETTINGS, and ends at the "not licensed" message, the licence service
    ''' refusing (or not answering).
    ''' </summary>
    <Fact>
    Public Sub SplashLoadsTheSettingsAndEndsAtNotLicensed()
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = m_DB.ConnString
        G_Postavke_LOCAL.Save()
        G_Postavke_LOCAL = Nothing
        G_ConString = Nothing
        G_Postavke_DB = Nothing

        Dim lCaptions As New List(Of String)
        Dim oTimer As New Timer With {.Interval = 200}
        ' Each message box the splash shows is noted and closed.
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.GetType().Name.Contains("MessageBox") Then
                                            lCaptions.Add(f.Text)
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
        Dim SPLASH As New frm_PUBLIC_Splashscreen
        SPLASH.ShowDialog()
        oTimer.Stop()

        Assert.False(SPLASH.M_LICENCE_OK)
        SPLASH.Dispose()
        Assert.False(G_LicenceStruct.licence_valid)
        Assert.False(G_LicenceStruct.IS_MAIN_PACKAGE_Registered)
        Assert.Equal({"Licenca"}, lCaptions.ToArray())
        Assert.Equal(m_DB.ConnString, G_ConString)
        Assert.NotNull(G_Postavke_DB)
        Assert.Equal("EUR", G_Postavke_DB.VALUTA)
    End Sub

End Class

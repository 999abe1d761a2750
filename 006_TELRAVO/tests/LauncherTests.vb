''' <summary>
''' The launcher's main window (frm_Main_NEW) behind the licence check: the test sets up what the
''' splash leaves after a good check (local settings, connection, DB_SETTINGS, licence flags), logs
''' in through the window's login panel and opens a module tile, whose main window runs on its own
''' thread as the launcher starts it.
''' </summary>
Public Class LauncherTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        AtTheLogin(oDB)
    End Sub

    ''' <summary>
    ''' What the splash leaves after a good check: a new application folder whose local settings file points at the
    ''' database, and DB_SETTINGS loaded.
    ''' </summary>
    Friend Shared Sub SplashDone(ByVal oDB As StartDatabase)
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "telravo_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = oDB.ConnString
        G_Postavke_LOCAL.RemindAlarm = False
        G_Postavke_LOCAL.Save()
        mod_Functions.LoadPostavkeLocal()
        Dim bOK As Boolean
        MessageBoxesOf(Sub() bOK = mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
    End Sub

    ''' <summary>The launcher at its login panel: SplashDone, and nobody logged yet.</summary>
    Friend Shared Sub AtTheLogin(ByVal oDB As StartDatabase)
        SplashDone(oDB)
        ' The database is of the running program's version (the login compares the two and asks to
        ' update the database when the program is newer; here the program is the test host).
        Dim oVer As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Using oConn As New SqlClient.SqlConnection(oDB.ConnString), oCmd As New SqlClient.SqlCommand("UPDATE DB_SETTINGS SET BASE_VERZIJA_TELRAVO = @V", oConn)
            oCmd.Parameters.AddWithValue("@V", oVer.ProductMajorPart & "." & oVer.ProductMinorPart & ".0")
            oConn.Open()
            oCmd.ExecuteNonQuery()
        End Using
        G_Korisnik_Logged = Nothing
        G_IsLogged = False
    End Sub

    ''' <summary>Waits (pumping this thread's messages) until the condition holds or the time is up.</summary>
    Friend Shared Function WaitFor(ByVal oCondition As Func(Of Boolean), ByVal iSeconds As Integer) As Boolean
        Dim dEnd As Date = Now.AddSeconds(iSeconds)
        Do Until oCondition()
            If Now > dEnd Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        Return True
    End Function

    <Fact>
    Public Sub LogsInAndOpensTheCrmTileOnItsThread()
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_CRM_Registered = True}
        Dim frm As TELRAVO.frm_Main_NEW = Nothing
        Assert.Empty(MessageBoxesOf(Sub() frm = New TELRAVO.frm_Main_NEW))
        Using frm
            frm.Show()
            Assert.True(Find(Of Control)(frm, "panLogin").Visible)
            Assert.False(Find(Of Control)(frm, "panWork").Visible)

            Find(Of Control)(frm, "txtUserName").Text = "admin"
            Find(Of Control)(frm, "txtPassword").Text = "admin"
            Assert.Empty(MessageBoxesOf(Sub() Find(Of Button)(frm, "btnOK").PerformClick()))
            Assert.NotNull(G_Korisnik_Logged)
            Assert.True(G_IsLogged, "not logged")
            Assert.False(Find(Of Control)(frm, "panLogin").Visible)
            ' The default layout of the local settings: a tile per licensed module.
            Dim panTiles As Control = Find(Of Control)(frm, "pan_MOD_ACTIVE_MODULES")
            Assert.True(panTiles.Visible, "tiles not shown")
            Dim btnCrm As Button = panTiles.Controls.OfType(Of Button).Single(Function(b) b.Text = "CRM")

            ' The CRM tile: the CRM main window opens on the launcher's CRM thread, with the user
            ' already logged (no login page of its own).
            Dim iThread As Integer = Threading.Thread.CurrentThread.ManagedThreadId
            ' The tiles take no focus (AcceptsFocus False), so PerformClick, which only clicks a
            ' selectable button, does nothing: the mouse click is raised as the mouse raises it.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(btnCrm, {EventArgs.Empty})
            Dim oCrm As GALTAREN.frm_Main_CRM = Nothing
            Assert.True(WaitFor(Function()
                                    oCrm = Application.OpenForms.OfType(Of GALTAREN.frm_Main_CRM).FirstOrDefault()
                                    Return oCrm IsNot Nothing AndAlso oCrm.IsHandleCreated AndAlso oCrm.Visible
                                End Function, 60), "the CRM window did not open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & "/" & f.Text & "/" & f.Visible)))
            Dim iCrmThread As Integer = CInt(oCrm.Invoke(Function() Threading.Thread.CurrentThread.ManagedThreadId))
            Assert.NotEqual(iThread, iCrmThread)
            Assert.Null(oCrm.Invoke(Function() oCrm.GetIstance(GetType(frm_Login))))
            Assert.NotNull(oCrm.Invoke(Function() oCrm.GetIstance(GetType(frm_BASE_WELCOME))))
            Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name.Contains("MessageBox") OrElse f.GetType().Name = "ThreadExceptionDialog"))

            oCrm.Invoke(Sub()
                            oCrm.var_IsFormCLOSE_OK = True
                            oCrm.Close()
                        End Sub)
            Assert.True(WaitFor(Function() Not Application.OpenForms.OfType(Of GALTAREN.frm_Main_CRM).Any(), 30), "the CRM window did not close")
        End Using
    End Sub

    ' Logged in the launcher: an enquiry stored from its card and opened again makes an offer and a project from its card,
    ' the launcher opening each on the enquiry's partner (closed unsaved). A new enquiry, not stored yet, offers neither.
    <Fact>
    Public Sub EnquiryCardMakesAnOfferAndAProjectOfIt()
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_ProjectManagment_Registered = True}
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim oNote As New CRM_Note With {.CompanyName = "Kupac " & sTag}
        Using oConn As New SqlClient.SqlConnection(m_DB.ConnString), oCmd As New SqlClient.SqlCommand("INSERT INTO COMPANY (CompanyName) VALUES (@N); SELECT LAST_INSERT_ID()", oConn)
            oCmd.Parameters.AddWithValue("@N", oNote.CompanyName)
            oConn.Open()
            oNote.CompanyID = CInt(oCmd.ExecuteScalar())
        End Using
        Dim Click = Sub(f As Form, sName As String) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Control)(f, sName), {EventArgs.Empty})
        Dim lSeen As New List(Of String), lForms As New List(Of Form)
        Using frm As New TELRAVO.frm_Main_NEW, oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") Then
                                                f.DialogResult = DialogResult.OK
                                            ElseIf (TypeOf f Is ELTAREN.frm_FIN_Offer OrElse TypeOf f Is ELTAREN.frm_PROJ_Project) AndAlso f.Visible AndAlso Not lForms.Contains(f) Then
                                                lForms.Add(f)
                                                lSeen.Add(f.GetType().Name & " " & Find(Of Control)(f, "lblCompany").Text)
                                                f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            frm.Show()
            Find(Of Control)(frm, "txtUserName").Text = "admin"
            Find(Of Control)(frm, "txtPassword").Text = "admin"
            Find(Of Button)(frm, "btnOK").PerformClick()
            Using frmCard As New frm_CRM_Note_Upit
                frmCard.SetParentNote(oNote, 2)
                frmCard.Show()
                Assert.False(Find(Of Control)(frmCard, "btnOffer").Visible OrElse Find(Of Control)(frmCard, "btnProject").Visible)
                Find(Of Control)(frmCard, "txtSubject").Text = "Upit " & sTag
                Click(frmCard, "btnSave")
            End Using
            Using frmCard As New frm_CRM_Note_Upit
                frmCard.LoadData(New CRM_Note(oNote.NoteID))
                frmCard.Show()
                Click(frmCard, "btnOffer")
                Click(frmCard, "btnProject")
            End Using
        End Using
        Assert.Equal({"frm_FIN_Offer Kupac " & sTag, "frm_PROJ_Project Kupac " & sTag}, lSeen.ToArray())
    End Sub

End Class

Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The CRM program's main window behind the licence check: the tests set up what the splash sets
''' up after a good check (settings, connection, DB_SETTINGS, licence flags) and drive the window
''' through its login page and side-bar menu.
''' </summary>
Public Class MainCrmTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "crm_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Korisnik_Logged = Nothing
        G_IsLogged = False
    End Sub

    Private Sub StartBehindLicenceCheck(ByVal bCRM As Boolean)
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = m_DB.ConnString
        G_Postavke_LOCAL.Save()
        G_Postavke_LOCAL = Nothing
        G_ConString = Nothing
        mod_Functions.LoadPostavkeLocal()
        ' (A language table the database does not answer yet is reported in a message box.)
        Dim bOK As Boolean
        AnswerMessageBoxes(Sub() bOK = mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_CRM_Registered = bCRM}
    End Sub

    ''' <summary>Clicks the side-bar entry of the given key, as the user does.</summary>
    Private Shared Sub ClickMenu(ByVal frm As frm_Main_CRM, ByVal sKey As String)
        Dim exBar As Control = Find(Of Control)(frm, "exBar")
        Dim lButtons As New List(Of Button)
        Dim Walk As Action(Of Control) = Sub(c)
                                             For Each x As Control In c.Controls
                                                 If TypeOf x Is Button AndAlso TypeOf x.Tag Is UltraExplorerBarItem AndAlso CType(x.Tag, UltraExplorerBarItem).Key = sKey Then lButtons.Add(CType(x, Button))
                                                 Walk(x)
                                             Next
                                         End Sub
        Walk(exBar)
        Assert.Single(lButtons)
        lButtons(0).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs a step and answers each message box it shows with OK; returns the captions of the boxes
    ''' seen. Each other modal window the step opens is handed once to oOnDialog.
    ''' </summary>
    Private Shared Function AnswerMessageBoxes(ByVal oStep As Action, Optional ByVal oOnDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim lCaptions As New List(Of String)
        Dim lSeen As New HashSet(Of Form)
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.GetType().Name.Contains("MessageBox") Then
                                            lCaptions.Add(f.Text)
                                            Dim b As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.OK OrElse x.Text = "OK")
                                            If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                        ElseIf oOnDialog IsNot Nothing AndAlso f.Modal AndAlso lSeen.Add(f) Then
                                            oOnDialog(f)
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
        Try
            oStep()
        Finally
            oTimer.Stop()
            oTimer.Dispose()
        End Try
        Return lCaptions
    End Function

    Private Shared Sub AssertNoMessage(ByVal sStep As String, ByVal lCaptions As List(Of String))
        Assert.True(lCaptions.Count = 0, sStep & ": " & String.Join(", ", lCaptions))
    End Sub

    ''' <summary>
    ''' Program start: the login page fills the window, the seeded user logs in, the welcome page and
    ''' menu appear, the calendar and the partner list open from the menu (once each), and the
    ''' confirmed exit raises CRM_FormClosed.
    ''' </summary>
    <Fact>
    Public Sub LogsInAndOpensTheCalendarAndPartnersFromTheMenu()
        StartBehindLicenceCheck(True)
        Dim iClosed As Integer = 0
        Dim frm As frm_Main_CRM = Nothing
        Assert.Empty(AnswerMessageBoxes(Sub() frm = New frm_Main_CRM))
        Using frm
            AddHandler frm.CRM_FormClosed, Sub() iClosed += 1
            frm.Show()
            Dim oLogin As Form = frm.GetIstance(GetType(frm_Login))
            Assert.NotNull(oLogin)
            Assert.False(Find(Of Control)(frm, "exBar").Visible)

            Find(Of TextBox)(oLogin, "txtUserName").Text = "admin"
            Find(Of MaskedTextBox)(oLogin, "txtPassword").Text = "admin"
            Assert.Empty(AnswerMessageBoxes(Sub() Find(Of Button)(oLogin, "btnOK").PerformClick()))

            Assert.NotNull(G_Korisnik_Logged)
            Assert.True(Find(Of Control)(frm, "exBar").Visible)
            Assert.Null(frm.GetIstance(GetType(frm_Login)))
            Assert.NotNull(frm.GetIstance(GetType(frm_BASE_WELCOME)))
            Assert.Equal(G_Korisnik_Logged.LAST_NAME & " " & G_Korisnik_Logged.FIRST_NAME & " ", frm.Controls.OfType(Of StatusStrip).First.Items("tslUser").Text)

            AssertNoMessage("KALENDAR", AnswerMessageBoxes(Sub() ClickMenu(frm, "KALENDAR")))
            AssertNoMessage("KALENDAR", AnswerMessageBoxes(Sub() ClickMenu(frm, "KALENDAR")))
            Assert.Single(frm.MdiChildren.OfType(Of frm_CRM_Kalendar))

            AssertNoMessage("COMPANIES", AnswerMessageBoxes(Sub() ClickMenu(frm, "COMPANIES")))
            Dim oList As frm_BASE_CompanyList = frm.MdiChildren.OfType(Of frm_BASE_CompanyList).Single
            Assert.True(oList.Visible)
            Assert.Equal(DockStyle.Fill, oList.Dock)

            AssertNoMessage("CONTACTS", AnswerMessageBoxes(Sub() ClickMenu(frm, "CONTACTS")))
            Assert.Single(frm.MdiChildren.OfType(Of frm_BASE_ContactList))

            ' New event: with the calendar open, its event dialog comes up; it is closed unchanged.
            ' (Its channel list, procedure CRM_Settings, is not in SQL_DATA yet: that message is not
            ' counted here.)
            Dim lDialogs As New List(Of String)
            AnswerMessageBoxes(Sub() ClickMenu(frm, "NEW_EVENT"), Sub(f)
                                                                      lDialogs.Add(f.GetType().Name)
                                                                      If TypeOf f Is frm_CRM_KalendarEvent Then f.Close()
                                                                  End Sub)
            Assert.Contains("frm_CRM_KalendarEvent", lDialogs)

            ' Contacts of a partner: the partner is chosen in the picker, then its page opens.
            Dim oCompany As New BASE_Company With {.CompanyName = "CRM " & Guid.NewGuid().ToString("N").Substring(0, 8), .OIB = "12345678903"}
            Assert.True(New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(oCompany) > 0)
            AssertNoMessage("COMPANY_CONTACTS", AnswerMessageBoxes(Sub() ClickMenu(frm, "COMPANY_CONTACTS"), Sub(f)
                                                                                            If Not TypeOf f Is frm_BASE_CompanyList Then Exit Sub
                                                                                            Find(Of Control)(f, "txtFind").Text = oCompany.CompanyName
                                                                                            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
                                                                                            grd.ActiveRow = grd.Rows(0)
                                                                                            Find(Of Button)(f, "btnChose").PerformClick()
                                                                                        End Sub))
            Dim oContacts As frm_BASE_CompanyContactList = frm.MdiChildren.OfType(Of frm_BASE_CompanyContactList).Single
            Assert.Equal("Kontakti firme: " & oCompany.CompanyName, oContacts.Text)

            Assert.Equal({"Upit"}, AnswerMessageBoxes(Sub() ClickMenu(frm, "IZLAZ")).ToArray())
            Assert.Equal(1, iClosed)
            Assert.True(frm.var_IsFormCLOSE_OK)
        End Using
    End Sub

    ''' <summary>
    ''' Without the CRM licence a page is refused with "Nelicencirani modul!" and nothing opens;
    ''' with a user already logged (the launcher's tile) no login page is shown.
    ''' </summary>
    <Fact>
    Public Sub WithoutTheCrmLicenceNoPageOpens()
        StartBehindLicenceCheck(False)
        G_Korisnik_Logged = New BASE_User(1)
        Dim frm As frm_Main_CRM = Nothing
        Assert.Empty(AnswerMessageBoxes(Sub() frm = New frm_Main_CRM))
        Using frm
            frm.Show()
            Assert.Null(frm.GetIstance(GetType(frm_Login)))
            Assert.NotNull(frm.GetIstance(GetType(frm_BASE_WELCOME)))
            Dim lCaptions As List(Of String) = AnswerMessageBoxes(Sub() frm.ShowPage("KALENDAR"))
            Assert.Equal({"Info"}, lCaptions.ToArray())
            Assert.Empty(frm.MdiChildren.OfType(Of frm_CRM_Kalendar))
            frm.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ''' <summary>
    ''' With a user logged (the launcher's tile), every page of the side bar opens in turn: a docked
    ''' page becomes an MDI child (disposed before the next), a dialog page or picker is closed once
    ''' on screen. No message box, no unhandled exception, no step over 30 s (a watchdog then closes
    ''' the dialogs left open). IZLAZ is the window's own exit, passed at the end.
    ''' </summary>
    <Fact>
    Public Sub OpensEveryPageOfItsMenu()
        StartBehindLicenceCheck(True)
        G_Korisnik_Logged = New BASE_User(1)
        Dim lFaults As New List(Of String)
        Dim sCurrent As String = ""
        Dim dStart As Date = Now
        Dim oUnhandled As Threading.ThreadExceptionEventHandler = Sub(o, e) lFaults.Add(sCurrent & ": unhandled " & e.Exception.GetType().Name & " " & e.Exception.Message)
        Dim frm As frm_Main_CRM = Nothing
        Assert.Empty(AnswerMessageBoxes(Sub() frm = New frm_Main_CRM))
        AddHandler Application.ThreadException, oUnhandled
        Dim oWatch As New Timer With {.Interval = 1000}
        AddHandler oWatch.Tick, Sub()
                                    If Now.Subtract(dStart).TotalSeconds < 30 Then Exit Sub
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                        f.Close()
                                    Next
                                End Sub
        oWatch.Start()
        Try
            Using frm
                frm.Show()
                Dim lKeys As List(Of String) = Find(Of UltraExplorerBar)(frm, "exBar").Groups(0).Items.Cast(Of UltraExplorerBarItem).Select(Function(i) i.Key).Where(Function(k) k <> "IZLAZ").ToList()
                Assert.NotEmpty(lKeys)
                For Each sKey As String In lKeys
                    sCurrent = sKey
                    dStart = Now
                    Dim lDialogs As New List(Of String)
                    Dim lShown As List(Of String) = AnswerMessageBoxes(Sub() ClickMenu(frm, sKey), Sub(f)
                                                                                                        lDialogs.Add(f.GetType().Name)
                                                                                                        f.Close()
                                                                                                    End Sub)
                    Dim lPages As List(Of Form) = frm.MdiChildren.Where(Function(c) Not TypeOf c Is frm_BASE_WELCOME).ToList()
                    Dim sPage As String = sKey & String.Concat(lDialogs.Select(Function(n) " (" & n & ")")) & String.Concat(lPages.Select(Function(c) " [" & c.GetType().Name & "]"))
                    lShown.AddRange(AnswerMessageBoxes(Sub() lPages.ForEach(Sub(c) c.Dispose())))
                    If lShown.Count > 0 Then lFaults.Add(sPage & ": " & String.Join(", ", lShown))
                    If lDialogs.Count = 0 AndAlso lPages.Count = 0 Then lFaults.Add(sPage & ": nothing opened")
                    If Not frm.Enabled Then lFaults.Add(sPage & ": the main window is left disabled")
                    If Now.Subtract(dStart).TotalSeconds >= 30 Then lFaults.Add(sPage & ": did not return within 30 s")
                Next
                Assert.True(lFaults.Count = 0, String.Join(" | ", lFaults))
                Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).Select(Function(f) f.GetType().Name))
                Assert.Equal({"Upit"}, AnswerMessageBoxes(Sub() ClickMenu(frm, "IZLAZ")).ToArray())
            End Using
        Finally
            oWatch.Dispose()
            RemoveHandler Application.ThreadException, oUnhandled
        End Try
    End Sub

    ''' <summary>
    ''' The super-admin screen as the CRM program opens it (Ctrl+Shift+B), past its login: "MERLIN"
    ''' (its backup question answered no) opens the year-change tool, "Ažuriranje baze" the database
    ''' script runner, each the program built beside the CRM program.
    ''' </summary>
    <Fact>
    Public Sub SuperAdminOpensMerlinAndTheDatabaseUpdate()
        StartBehindLicenceCheck(True)
        G_ApplicationPath = Path.GetDirectoryName(New Uri(GetType(frm_Main_CRM).Assembly.CodeBase).LocalPath) & Path.DirectorySeparatorChar
        Dim Click = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Using frm As New frm_ADMIN_SUPER_ADMIN
            frm.Show()
            Find(Of Control)(frm, "txtUserName").Text = "superadmin"
            Find(Of Control)(frm, "txtPassword").Text = "<PASSWORD_PREFIX>" & Now.Day.ToString & Now.Hour.ToString
            AssertNoMessage("login", AnswerMessageBoxes(Sub() Click(Find(Of Control)(frm, "btnOK"))))
            Assert.Equal({"Upit"}, AnswerMessageBoxes(Sub() Click(Find(Of Control)(frm, "btnMERLIN"))).ToArray())
            Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType().FullName = "MERLIN.frm_S_T_A_R_T__F_O_R_M").Dispose()
            Dim sOpened As String = ""
            AssertNoMessage("Ažuriranje baze", AnswerMessageBoxes(Sub() Click(Find(Of Control)(frm, "UltraButton1")),
                                                                  Sub(f)
                                                                      sOpened = f.GetType().FullName
                                                                      f.Close()
                                                                  End Sub))
            Assert.Equal("UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M", sOpened)
        End Using
    End Sub

End Class

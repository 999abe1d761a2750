Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The base module's main window as the launcher's tile opens it (a user already logged), behind
''' the licence check: its side-bar menu opens the partner, user and code-list pages.
''' </summary>
Public Class MainBaseTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    ''' <summary>
    ''' What the splash leaves behind a good check: the local settings file (read again by the main
    ''' window), the connection, DB_SETTINGS and the licence flag (set here); a user logged in.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "base_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = oDB.ConnString
        G_Postavke_LOCAL.Save()
        mod_Functions.LoadPostavkeLocal()
        Dim bOK As Boolean
        MessageBoxesOf(Sub() bOK = mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True}
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    Private Shared Sub ClickMenu(ByVal frm As frm_Main_Base, ByVal sKey As String)
        Dim lButtons As New List(Of Button)
        Dim Walk As Action(Of Control) = Sub(c)
                                             For Each x As Control In c.Controls
                                                 If TypeOf x Is Button AndAlso TypeOf x.Tag Is UltraExplorerBarItem AndAlso CType(x.Tag, UltraExplorerBarItem).Key = sKey Then lButtons.Add(CType(x, Button))
                                                 Walk(x)
                                             Next
                                         End Sub
        Walk(frm.Controls.Find("exBar", True)(0))
        Assert.Single(lButtons)
        lButtons(0).PerformClick()
    End Sub

    ''' <summary>Runs a step, closing each message box it shows; returns their captions.</summary>
    Private Shared Function MessageBoxesOf(ByVal oStep As Action) As List(Of String)
        Dim lCaptions As New List(Of String)
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.GetType().Name.Contains("MessageBox") Then
                                            lCaptions.Add(f.Text)
                                            f.Close()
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

    <Fact>
    Public Sub OpensThePagesOfItsMenuOnceEach()
        Dim frm As frm_Main_Base = Nothing
        Assert.Empty(MessageBoxesOf(Sub() frm = New frm_Main_Base))
        Using frm
            frm.Show()
            Assert.Null(frm.GetIstance(GetType(frm_Login)))
            Assert.NotNull(frm.GetIstance(GetType(frm_BASE_WELCOME)))
            For Each sKey As String In {"COMPANIES", "CONTACTS", "USERS", "ORG_UNITS", "OCCUPATIONS", "USERS"}
                Dim lBoxes As List(Of String) = MessageBoxesOf(Sub() ClickMenu(frm, sKey))
                Assert.True(lBoxes.Count = 0, sKey & ": " & String.Join(", ", lBoxes))
            Next
            Assert.Single(frm.MdiChildren.OfType(Of frm_BASE_UserList_1))
            Assert.Single(frm.MdiChildren.OfType(Of frm_BASE_CompanyList))
            Assert.Single(frm.MdiChildren.OfType(Of frm_BASE_ContactList))
            Assert.Single(frm.MdiChildren.OfType(Of frm_BASE_OrganisationUnitLista))
            Assert.Single(frm.MdiChildren.OfType(Of frm_BASE_OcupationLista))
            frm.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ''' <summary>
    ''' A user without the user-administration right is refused the users page; without the base
    ''' licence the partner page is refused too. Nothing opens.
    ''' </summary>
    <Fact>
    Public Sub RefusesPagesWithoutTheRightOrTheLicence()
        G_Korisnik_Logged = New BASE_User With {.ID = 1, .IsAdmin = False, .USR_CAN_ADMINISTRATE_USERS = False}
        Dim frm As frm_Main_Base = Nothing
        Assert.Empty(MessageBoxesOf(Sub() frm = New frm_Main_Base))
        Using frm
            frm.Show()
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() ClickMenu(frm, "USERS")).ToArray())
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() ClickMenu(frm, "ADMIN")).ToArray())
            G_LicenceStruct.IS_MAIN_PACKAGE_Registered = False
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() ClickMenu(frm, "COMPANIES")).ToArray())
            Assert.Empty(frm.MdiChildren.OfType(Of frm_BASE_UserList_1))
            Assert.Empty(frm.MdiChildren.OfType(Of frm_BASE_CompanyList))
            frm.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ''' <summary>
    ''' Every page of the side bar (keys read from the window; IZLAZ is the window's own exit) opens in
    ''' turn: a docked page becomes an MDI child, disposed before the next; a dialog page or picker is
    ''' closed once on screen. Any message box, unhandled exception or dialog still open after 30 s
    ''' (then closed) is a fault.
    ''' </summary>
    <Fact>
    Public Sub OpensEveryPageOfItsMenuWithoutAFault()
        Dim lFaults As New List(Of String)
        Dim lDialogs As New List(Of String)
        Dim sCurrent As String = ""
        Dim dStart As Date = Now
        Dim oUnhandled As Threading.ThreadExceptionEventHandler = Sub(o, e) lFaults.Add(sCurrent & ": unhandled " & e.Exception.GetType().Name & " " & e.Exception.Message)
        Dim tmr As New Timer With {.Interval = 150}
        AddHandler tmr.Tick, Sub()
                                 Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                 If f Is Nothing OrElse f.GetType().Name = "frm_BASE_DB_Get" Then Exit Sub
                                 If f.GetType().Name.Contains("MessageBox") Then
                                     Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                     lFaults.Add(sCurrent & ": " & f.Text & If(fi Is Nothing, "", " """ & CStr(fi.GetValue(f)) & """"))
                                 ElseIf Now.Subtract(dStart).TotalSeconds >= 30 Then
                                     lFaults.Add(sCurrent & ": " & f.GetType().Name & " still open after 30 s")
                                 Else
                                     lDialogs.Add(f.GetType().Name)
                                 End If
                                 f.Close()
                             End Sub
        Dim frm As frm_Main_Base = Nothing
        Assert.Empty(MessageBoxesOf(Sub() frm = New frm_Main_Base))
        AddHandler Application.ThreadException, oUnhandled
        Try
            Using frm
                frm.Show()
                tmr.Start()
                Dim lKeys As List(Of String) = CType(frm.Controls.Find("exBar", True)(0), UltraExplorerBar).Groups.Cast(Of UltraExplorerBarGroup).
                    SelectMany(Function(g) g.Items.Cast(Of UltraExplorerBarItem)).Select(Function(i) i.Key).Where(Function(k) k <> "IZLAZ").ToList()
                Assert.NotEmpty(lKeys)
                For Each sKey As String In lKeys
                    sCurrent = sKey
                    dStart = Now
                    lDialogs.Clear()
                    ClickMenu(frm, sKey)
                    Dim lPages As List(Of Form) = frm.MdiChildren.Where(Function(c) Not TypeOf c Is frm_BASE_WELCOME).ToList()
                    If lDialogs.Count = 0 AndAlso lPages.Count = 0 Then lFaults.Add(sKey & ": nothing opened")
                    If Not frm.Enabled Then lFaults.Add(sKey & ": the main window is left disabled")
                    lPages.ForEach(Sub(c) c.Dispose())
                Next
                Application.DoEvents()
                Assert.True(lFaults.Count = 0, String.Join(" | ", lFaults))
                frm.var_IsFormCLOSE_OK = True
            End Using
        Finally
            tmr.Dispose()
            RemoveHandler Application.ThreadException, oUnhandled
        End Try
    End Sub

End Class

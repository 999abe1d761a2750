Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' ELTAREN's module main windows as the programs open them behind their licence checks (a user
''' already logged, the window maximized and shown modal): each opens its welcome page and, from its
''' side bar, one of its screens, and then every page of its side bar in turn; the window is then closed.
''' </summary>
Public Class MainFormsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' What the splash leaves behind a good check: the local settings, the connection, DB_SETTINGS,
    ''' every module's licence flag (set here) and a logged user.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "mains_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = oDB.ConnString
        G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL = True
        G_Postavke_LOCAL.Save()
        DRATATO.mod_Functions.LoadPostavkeLocal()
        Dim bOK As Boolean
        MessageBoxesOf(Sub() bOK = DRATATO.mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
        G_Postavke_DB.SER_MODULE_OPTOMETRIJA = True
        G_Postavke_DB.SER_EQUIPMENT_MODE = True
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Prodaja_Registered = True, .IS_Maloprodaja_Registered = True,
            .IS_Robno_Registered = True, .IS_Servis_Registered = True, .IS_Blagajna_Registered = True, .IS_Clanarine_Registered = True,
            .IS_Proizvodnja_Registered = True, .IS_ProjectManagment_Registered = True, .IS_HOTEL_Registered = True, .IS_PutniNalozi_Registered = True}
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ''' <summary>Clicks the side-bar item of the key (the explorer bar's button for it).</summary>
    Private Shared Sub ClickMenu(ByVal frm As frm_Main_Module, ByVal sKey As String)
        Dim oButton As Button = Nothing
        Dim Walk As Action(Of Control) = Sub(c)
                                             For Each x As Control In c.Controls
                                                 If TypeOf x.Tag Is UltraExplorerBarItem AndAlso CType(x.Tag, UltraExplorerBarItem).Key = sKey Then oButton = CType(x, Button)
                                                 Walk(x)
                                             Next
                                         End Sub
        Walk(frm.Controls.Find("exBar", True)(0))
        Assert.NotNull(oButton)
        oButton.PerformClick()
    End Sub

    ''' <summary>When the step now running began (the watchdog's clock; each page of a menu restarts it).</summary>
    Private Shared m_StepStart As Date

    ''' <summary>
    ''' Opens the main window as the launchers do (maximized, ShowDialog) and runs oSteps once it is
    ''' on screen; the window is closed (its exit question passed) whatever the steps did, and their
    ''' error is thrown after the modal loop. After 30 s a watchdog closes every dialog still open (a step
    ''' waiting on one), so the test fails instead of blocking the run.
    ''' </summary>
    Private Shared Sub RunModule(ByVal frm As frm_Main_Module, ByVal oSteps As Action)
        Dim oError As Exception = Nothing
        m_StepStart = Now
        Using oWatch As New Timer With {.Interval = 1000}
            AddHandler oWatch.Tick, Sub()
                                        If Now.Subtract(m_StepStart).TotalSeconds < 30 Then Exit Sub
                                        If oError Is Nothing Then oError = New TimeoutException("a step did not return within 30 s")
                                        m_Closing = True
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f IsNot frm AndAlso f.Modal Then
                                                f.DialogResult = DialogResult.Cancel
                                                f.Close()
                                            End If
                                        Next
                                        m_Closing = False
                                    End Sub
            AddHandler frm.Shown, Sub()
                                      Try
                                          oSteps()
                                      Catch ex As Exception
                                          If oError Is Nothing Then oError = ex
                                      Finally
                                          frm.var_IsFormCLOSE_OK = True
                                          frm.Close()
                                      End Try
                                  End Sub
            oWatch.Start()
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
        End Using
        If oError IsNot Nothing Then Throw New Exception(frm.GetType().Name & ": " & oError.Message, oError)
    End Sub

    ''' <summary>
    ''' Each module main form with a page of its side bar: the page opens as a docked screen (twice
    ''' clicked, one screen), or, for a dialog page (bDialog), as a dialog that is then closed. No
    ''' message is shown on the way, and nothing but the main window is left open.
    ''' </summary>
    <Theory>
    <InlineData(GetType(frm_Main_Prodaja), "ZADUZENJA", GetType(frm_FIN_ZaduzenjaLista), False)>
    <InlineData(GetType(frm_Main_PutniNalozi), "ADMIN", GetType(frm_PN_ADMIN_SuperForm), True)>
    <InlineData(GetType(frm_Main_Maloprodaja), "BILL_LIST", GetType(frm_FIN_BillList_Administration), False)>
    <InlineData(GetType(frm_Main_Robno), "SKLADISTA", GetType(frm_RM_SkladisteLista), False)>
    <InlineData(GetType(frm_Main_SERVIS), "SERVICE_ORDERS", GetType(frm_SER_ServisniNalogList_Administration_BASE), False)>
    <InlineData(GetType(frm_Main_AUTO_SERVIS), "VOZILA", GetType(frm_SER_VozilaLista), False)>
    <InlineData(GetType(frm_Main_FRIZER), "KARTOTEKA", GetType(frm_FRIZ_KARTOTEKA), False)>
    <InlineData(GetType(frm_Main_Blagajna), "BILL_LIST", GetType(frm_FIN_BillList_Administration), False)>
    <InlineData(GetType(frm_Main_Clanarine), "CARDS", GetType(frm_MEM_ClanskeIskazniceLista), False)>
    <InlineData(GetType(frm_Main_Proizvodnja), "NORMATIVI", GetType(frm_NormativList), False)>
    <InlineData(GetType(frm_Main_ProjektniModul), "USER_LOADS", GetType(frm_PROJ_USER_LOADS), False)>
    <InlineData(GetType(frm_Main_ProjektniModul_ModalTabs), "USER_LOADS", GetType(frm_PROJ_USER_LOADS), True)>
    <InlineData(GetType(frm_Main_Evidencije), "EVIDENCIJE", GetType(frm_EVIDENCIJE_Lista_KuDo), False)>
    <InlineData(GetType(frm_Main_SERVIS_OPTOMETRIJA), "RECEPTI", GetType(frm_Recepti_Lista), False)>
    <InlineData(GetType(frm_Main_H_O_T_E_L), "RESOURCES", GetType(frm_ResourceLista), False)>
    <InlineData(GetType(frm_SER_EQ_Main), "VESSELS", GetType(frm_SER_EQ_VESSEL_LIST), False)>
    Public Sub OpensItsWelcomePageAndAScreenOfItsMenu(ByVal tMain As Type, ByVal sKey As String, ByVal tScreen As Type, ByVal bDialog As Boolean)
        Dim frm As frm_Main_Module = Nothing
        Try
            Dim lShown As List(Of String) = MessageBoxesOf(Sub() frm = CType(Activator.CreateInstance(tMain), frm_Main_Module))
            Assert.True(lShown.Count = 0, String.Join(", ", lShown))
            ' The welcome page is there before the window shows.
            Assert.Null(frm.GetIstance(GetType(frm_Login)))
            Assert.Single(frm.MdiChildren)
            RunModule(frm, Sub()
                               If bDialog Then
                                   Dim iAnswered As Integer = 0
                                   lShown = MessageBoxesOf(Sub() WhileOpen(Of Form)(Sub(f)
                                                                                        If f.GetType() Is tScreen Then
                                                                                            iAnswered += 1
                                                                                            f.Close()
                                                                                        End If
                                                                                    End Sub, Sub() ClickMenu(frm, sKey)))
                                   Assert.Equal(1, iAnswered)
                               Else
                                   For i As Integer = 1 To 2
                                       lShown = MessageBoxesOf(Sub() ClickMenu(frm, sKey))
                                       Assert.True(lShown.Count = 0, sKey & ": " & String.Join(", ", lShown))
                                   Next
                                   Assert.Single(frm.MdiChildren.Where(Function(c) c.GetType() Is tScreen))
                               End If
                               Assert.True(lShown.Count = 0, sKey & ": " & String.Join(", ", lShown))
                               Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f IsNot frm).Select(Function(f) f.GetType().Name))
                           End Sub)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ''' <summary>True while the test closes a dialog page: the page's exit question is then answered with OK / Yes.</summary>
    Private Shared m_Closing As Boolean

    ''' <summary>
    ''' As MessageBoxesOf, but notes each box's message (Mono keeps it in the box form's msgbox_text), and
    ''' answers the exit question of a dialog page being closed (m_Closing) with OK / Yes without noting it.
    ''' </summary>
    Private Shared Function BoxesOf(ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Dim All As Func(Of Control, IEnumerable(Of Control)) = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
        Using oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") AndAlso f.Visible Then
                                                Dim oOK As Button = All(f).OfType(Of Button).FirstOrDefault(Function(b) {"OK", "Yes"}.Contains(b.Text.Replace("&", "")))
                                                If m_Closing AndAlso oOK IsNot Nothing Then
                                                    oOK.PerformClick()
                                                Else
                                                    Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                    lShown.Add(f.Text & If(fi Is Nothing, "", " """ & CStr(fi.GetValue(f)) & """"))
                                                    f.Close()
                                                End If
                                            ElseIf f.GetType().Name = "ThreadExceptionDialog" Then
                                                lShown.Add(f.Text & ": " & String.Join(" ", All(f).Select(Function(c) c.Text)))
                                                f.Close()
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ''' <summary>
    ''' Runs oStep; the dialog on top (the last modal form open besides the main window and message boxes)
    ''' is closed once on screen, its exit question answered (m_Closing), so a picker that a card opens
    ''' on loading is closed before its card. Returns the types of the dialogs closed.
    ''' </summary>
    Private Shared Function DialogsClosedWhile(ByVal frmMain As Form, ByVal oStep As Action) As List(Of String)
        Dim lClosed As New List(Of String)
        Dim bBusy As Boolean = False
        Using oTimer As New Timer With {.Interval = 150}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy Then Exit Sub
                                        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x IsNot frmMain AndAlso x.Modal AndAlso x.Visible AndAlso Not x.GetType().Name.Contains("MessageBox"))
                                        If f Is Nothing Then Exit Sub
                                        bBusy = True
                                        m_Closing = True
                                        Try
                                            If Not lClosed.Contains(f.GetType().Name) Then lClosed.Add(f.GetType().Name)
                                            f.Close()
                                        Finally
                                            m_Closing = False
                                            bBusy = False
                                        End Try
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lClosed
    End Function

    ''' <summary>
    ''' Pages of the menus a test does not open, with the reason. IZLAZ (exit, with its question) is
    ''' what closes every window at the end of its test.
    ''' </summary>
    Private Shared ReadOnly m_NotOpened As New Dictionary(Of String, String) From {
        {"IZLAZ", "the window's own exit: each test closes the window at its end"}}

    ''' <summary>
    ''' Each module main window opens every page of its side bar in turn: a docked page becomes an MDI
    ''' child (closed again before the next page), a dialog page is answered by closing it. No message
    ''' box is shown on the way and nothing but the main window is left open.
    ''' </summary>
    <Theory>
    <InlineData(GetType(frm_Main_Prodaja))>
    <InlineData(GetType(frm_Main_PutniNalozi))>
    <InlineData(GetType(frm_Main_Maloprodaja))>
    <InlineData(GetType(frm_Main_Robno))>
    <InlineData(GetType(frm_Main_SERVIS))>
    <InlineData(GetType(frm_Main_AUTO_SERVIS))>
    <InlineData(GetType(frm_Main_FRIZER))>
    <InlineData(GetType(frm_Main_Blagajna))>
    <InlineData(GetType(frm_Main_Clanarine))>
    <InlineData(GetType(frm_Main_Proizvodnja))>
    <InlineData(GetType(frm_Main_ProjektniModul))>
    <InlineData(GetType(frm_Main_ProjektniModul_ModalTabs))>
    <InlineData(GetType(frm_Main_Evidencije))>
    <InlineData(GetType(frm_Main_SERVIS_OPTOMETRIJA))>
    <InlineData(GetType(frm_Main_H_O_T_E_L))>
    <InlineData(GetType(frm_SER_EQ_Main))>
    Public Sub OpensEveryPageOfItsMenu(ByVal tMain As Type)
        Dim frm As frm_Main_Module = Nothing
        Dim lFaults As New List(Of String)
        ' An exception a page's Load leaves unhandled is a fault of that page (Mono would otherwise end the application).
        Dim sCurrent As String = ""
        Dim oUnhandled As Threading.ThreadExceptionEventHandler = Sub(o, e) lFaults.Add(sCurrent & ": unhandled " & e.Exception.GetType().Name & " " & e.Exception.Message & " " & e.Exception.StackTrace)
        Try
            MessageBoxesOf(Sub() frm = CType(Activator.CreateInstance(tMain), frm_Main_Module))
            Dim lKeys As List(Of String) = CType(frm.Controls.Find("exBar", True)(0), UltraExplorerBar).Groups(0).Items.Cast(Of UltraExplorerBarItem).
                Select(Function(i) i.Key).Where(Function(k) Not m_NotOpened.ContainsKey(k)).ToList()
            AddHandler Application.ThreadException, oUnhandled
            RunModule(frm, Sub()
                               For Each sKey As String In lKeys
                                   m_StepStart = Now
                                   Dim sPage As String = sKey
                                   sCurrent = sKey
                                   Try
                                       Dim lDialogs As List(Of String) = Nothing
                                       Dim lShown As List(Of String) = BoxesOf(Sub() lDialogs = DialogsClosedWhile(frm, Sub() ClickMenu(frm, sKey)))
                                       sPage &= String.Concat(lDialogs.Select(Function(n) " (" & n & ")"))
                                       Dim lPages As List(Of Form) = frm.MdiChildren.Where(Function(c) Not TypeOf c Is frm_WELCOME).ToList()
                                       sPage &= String.Concat(lPages.Select(Function(c) " [" & c.GetType().Name & "]"))
                                       lShown.AddRange(BoxesOf(Sub() lPages.ForEach(Sub(c) c.Dispose())))
                                       If lShown.Count > 0 Then lFaults.Add(sPage & ": " & String.Join(", ", lShown))
                                       If lDialogs.Count = 0 AndAlso lPages.Count = 0 Then lFaults.Add(sPage & ": nothing opened")
                                   Catch ex As Exception
                                       lFaults.Add(sPage & ": " & ex.Message)
                                   End Try
                                   If Now.Subtract(m_StepStart).TotalSeconds >= 30 Then lFaults.Add(sPage & ": did not return within 30 s")
                               Next
                               Assert.True(lFaults.Count = 0, String.Join(" | ", lFaults))
                               Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f IsNot frm).Select(Function(f) f.GetType().Name))
                           End Sub)
        Finally
            RemoveHandler Application.ThreadException, oUnhandled
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ''' <summary>Without the warehouse licence the stock page is refused with a message and nothing opens.</summary>
    <Fact>
    Public Sub RefusesAPageWithoutItsLicence()
        G_LicenceStruct.IS_Robno_Registered = False
        Dim frm As frm_Main_Module = Nothing
        Try
            MessageBoxesOf(Sub() frm = New frm_Main_Robno)
            RunModule(frm, Sub()
                               Assert.Equal({"Info"}, MessageBoxesOf(Sub() frm.ShowPage("STANJE")).ToArray())
                               Assert.Empty(frm.MdiChildren.OfType(Of frm_RM_IZV_SkladisteZaDan_orig))
                           End Sub)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

End Class

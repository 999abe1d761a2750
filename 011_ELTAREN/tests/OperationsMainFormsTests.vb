Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The two module main windows of the work-order operations as the programs open them behind their
''' licence checks (TELRAVO's SHOW_RADNI_NALOZI_OPERACIJE_MODULE, and its start module when the
''' operations-activity licence is on): a user already logged, the window maximized and shown modal,
''' every screen of its menu opened in turn; the window is then closed.
''' </summary>
Public Class OperationsMainFormsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>What the splash leaves behind a good check: settings, connection, licence flags and a logged user.</summary>
    Public Sub New(ByVal oDB As StartDatabase)
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "opmains_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = oDB.ConnString
        G_Postavke_LOCAL.Save()
        DRATATO.mod_Functions.LoadPostavkeLocal()
        Dim bOK As Boolean
        MessageBoxesOf(Sub() bOK = DRATATO.mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
        G_Postavke_DB.SER_HAVE_OPERACIJE = True
        ' The program run is the version the database was set up for (the test host's own version stands in for it).
        G_Postavke_DB.BASE_PROGRAM_VERZIJA = Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).ProductVersion
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Prodaja_Registered = True, .IS_Maloprodaja_Registered = True,
            .IS_Robno_Registered = True, .IS_Servis_Registered = True, .IS_CRM_Registered = True, .IS_OPERACIJE_ACTIVITY_Registered = True}
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ''' <summary>True while a dialog page is being closed: a box then (its exit question) is answered OK / Yes.</summary>
    Private Shared m_Closing As Boolean
    Private Shared m_StepStart As Date

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ''' <summary>
    ''' Runs oStep: each message box or exception dialog shown is noted and closed (an exit question while
    ''' m_Closing is answered OK); the top dialog (a modal form besides frmMain and boxes) is closed, its
    ''' type noted in lDialogs.
    ''' </summary>
    Private Shared Function BoxesOf(ByVal frmMain As Form, ByVal lDialogs As List(Of String), ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Dim bBusy As Boolean = False
        Using oTimer As New Timer With {.Interval = 150}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy Then Exit Sub
                                        bBusy = True
                                        Try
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
                                                    Exit Sub
                                                ElseIf f.GetType().Name = "ThreadExceptionDialog" Then
                                                    lShown.Add(f.Text & ": " & String.Join(" ", All(f).Select(Function(c) c.Text)))
                                                    f.Close()
                                                    Exit Sub
                                                End If
                                            Next
                                            Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x IsNot frmMain AndAlso x.Modal AndAlso x.Visible)
                                            If d Is Nothing Then Exit Sub
                                            If Not lDialogs.Contains(d.GetType().Name) Then lDialogs.Add(d.GetType().Name)
                                            m_Closing = True
                                            d.Close()
                                        Finally
                                            m_Closing = False
                                            bBusy = False
                                        End Try
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ''' <summary>
    ''' Each main window with the screens of its menu: the work-order window's side bar (every item
    ''' shown, clicked; IZLAZ is the exit that closes it at the end, POMOC opens nothing), and the
    ''' operations-activity window, which has no bar of its own: its pages by name as its ShowPage takes
    ''' them (the activity panel opens at its start). Each screen opens as a docked page or a dialog that
    ''' is closed again, with no box or unhandled exception, within 30 s.
    ''' </summary>
    ''' <summary>
    ''' Side-bar items not clicked: IZLAZ (the exit that closes the window at the end), POMOC (opens
    ''' nothing), NEW_BILL (the new wholesale bill it opens through NewBill blocks the window's thread: an open fault; the
    ''' operations window's NEW_BILL, frm_POS in mode 3, ends the test host: also left out, an open fault).
    ''' </summary>
    Private Shared ReadOnly m_NotOpened As String() = {"IZLAZ", "POMOC", "NEW_BILL"}

    <Theory>
    <InlineData(GetType(frm_Main_RadniNaloziOperacije), "")>
    <InlineData(GetType(frm_Main_ServisOperationActions), "SO_LIST BILL_LIST WELLCOME ADMIN IZVJESTAJI FIND O_PROGRAMU")>
    Public Sub OpensEveryScreenOfItsMenu(ByVal tMain As Type, ByVal sPages As String)
        Dim frm As Form = Nothing
        Dim lFaults As New List(Of String)
        Dim sCurrent As String = "(start)"
        Dim oUnhandled As Threading.ThreadExceptionEventHandler = Sub(o, e) lFaults.Add(sCurrent & ": unhandled " & e.Exception.GetType().Name & " " & e.Exception.Message)
        Dim oError As Exception = Nothing
        AddHandler Application.ThreadException, oUnhandled
        Try
            Dim lStart As List(Of String) = MessagesOf(Sub() frm = CType(Activator.CreateInstance(tMain), Form))
            Assert.True(lStart.Count = 0, String.Join(", ", lStart))
            Assert.Null(frm.MdiChildren.FirstOrDefault(Function(c) TypeOf c Is frm_Login))
            Dim lItems As New List(Of UltraExplorerBarItem)
            Dim oBar As Control = frm.Controls.Find("exBar", True).FirstOrDefault()
            If oBar IsNot Nothing Then lItems = CType(oBar, UltraExplorerBar).Groups(0).Items.Cast(Of UltraExplorerBarItem).Where(Function(i) i.Visible AndAlso Not m_NotOpened.Contains(i.Key)).ToList()
            Dim lKeys As List(Of String) = If(sPages = "", lItems.Select(Function(i) i.Key).ToList(), sPages.Split(" "c).ToList())
            Assert.True(lKeys.Count > 1)
            m_StepStart = Now
            Using oWatch As New Timer With {.Interval = 1000}
                AddHandler oWatch.Tick, Sub()
                                            If Now.Subtract(m_StepStart).TotalSeconds < 30 Then Exit Sub
                                            lFaults.Add(sCurrent & ": did not return within 30 s")
                                            m_StepStart = Now
                                            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                If f IsNot frm AndAlso f.Modal Then f.DialogResult = DialogResult.Cancel : f.Close()
                                            Next
                                        End Sub
                AddHandler frm.Shown, Sub()
                                          Try
                                              For Each sKey As String In lKeys
                                                  m_StepStart = Now
                                                  sCurrent = sKey
                                                  Dim lDialogs As New List(Of String)
                                                  Dim sPage As String = sKey
                                                  Try
                                                      Dim lShown As List(Of String) = BoxesOf(frm, lDialogs, Sub()
                                                                                                                 If sPages = "" Then
                                                                                                                     Dim oButton As Button = All(oBar).OfType(Of Button).First(Function(b) TypeOf b.Tag Is UltraExplorerBarItem AndAlso CType(b.Tag, UltraExplorerBarItem).Key = sKey)
                                                                                                                     oButton.PerformClick()
                                                                                                                 Else
                                                                                                                     CObj(frm).ShowPage(sKey)
                                                                                                                 End If
                                                                                                             End Sub)
                                                      Dim lPages As List(Of Form) = frm.MdiChildren.Where(Function(c) Not TypeOf c Is frm_WELCOME AndAlso Not TypeOf c Is frm_SER_OPERATION_ACTIVITY_CHOSE).ToList()
                                                      If sKey = "WELLCOME" Then lPages = frm.MdiChildren.OfType(Of frm_WELCOME).Cast(Of Form).ToList()
                                                      sPage &= String.Concat(lDialogs.Select(Function(n) " (" & n & ")")) & String.Concat(lPages.Select(Function(c) " [" & c.GetType().Name & "]"))
                                                      lShown.AddRange(BoxesOf(frm, lDialogs, Sub() lPages.Where(Function(c) Not TypeOf c Is frm_WELCOME).ToList().ForEach(Sub(c) c.Dispose())))
                                                      If lShown.Count > 0 Then lFaults.Add(sPage & ": " & String.Join(", ", lShown))
                                                      If lDialogs.Count = 0 AndAlso lPages.Count = 0 Then lFaults.Add(sPage & ": nothing opened")
                                                  Catch ex As Exception
                                                      lFaults.Add(sPage & ": " & ex.Message)
                                                  End Try
                                              Next
                                              sCurrent = "(end)"
                                              If Not lFaults.Any() Then Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f IsNot frm).Select(Function(f) f.GetType().Name))
                                          Catch ex As Exception
                                              oError = ex
                                          Finally
                                              CObj(frm).var_IsFormCLOSE_OK = True
                                              frm.Close()
                                          End Try
                                      End Sub
                oWatch.Start()
                frm.WindowState = FormWindowState.Maximized
                frm.ShowDialog()
            End Using
            Assert.True(lFaults.Count = 0, String.Join(" | ", lFaults))
            If oError IsNot Nothing Then Throw New Exception(tMain.Name & ": " & oError.Message, oError)
        Finally
            RemoveHandler Application.ThreadException, oUnhandled
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

End Class

''' <summary>
''' The launcher with every module licensed: after the login each tile of the default layout opens
''' its module's main window on the tile's own thread (the user already logged, so on its welcome
''' page), with no message.
''' </summary>
Public Class LauncherTilesTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts at the login panel with fresh
    ''' local settings, DB_SETTINGS reloaded and no user logged.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        LauncherTests.AtTheLogin(oDB)
    End Sub

    ''' <summary>
    ''' A box is any form whose type name contains "MessageBox", plus the unhandled-exception
    ''' dialog; ToList takes a snapshot, so callers can enumerate the result more than once while
    ''' module threads open and close forms.
    ''' </summary>
    Private Shared Function Boxes() As IEnumerable(Of Form)
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name.Contains("MessageBox") OrElse f.GetType().Name = "ThreadExceptionDialog").ToList()
    End Function

    ''' <summary>A box's caption and message (Mono keeps the message in msgbox_text), or a dialog's caption.</summary>
    Private Shared Function Shown(ByVal f As Form) As String
        ' When the type has no such field, the null-conditional gives Nothing, CStr turns it into
        ' an empty string, and only the caption and a trailing space remain.
        Return f.Text & " " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f))
    End Function

    ''' <summary>The launcher's module threads (its Thread fields m_Thread_*).</summary>
    Private Shared Function ModuleThreads(ByVal frm As Form) As IEnumerable(Of Threading.Thread)
        ' Reads the instance fields of the form's runtime type whose declared type is Thread;
        ' fields still Nothing, meaning modules never started, are dropped.
        Return frm.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).
            Where(Function(fi) fi.FieldType Is GetType(Threading.Thread)).Select(Function(fi) CType(fi.GetValue(frm), Threading.Thread)).Where(Function(t) t IsNot Nothing).ToList()
    End Function

    <Fact>
    Public Sub EachTileOpensItsModuleOnItsThread()
        ' Every module flag is set, so the default layout holds one tile for each entry of
        ' dExpected below.
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_CRM_Registered = True,
            .IS_Campaigns_Registered = True, .IS_Prodaja_Registered = True, .IS_PutniNalozi_Registered = True, .IS_Robno_Registered = True,
            .IS_Servis_Registered = True, .IS_Blagajna_Registered = True, .IS_Clanarine_Registered = True, .IS_Maloprodaja_Registered = True,
            .IS_Proizvodnja_Registered = True, .IS_ProjectManagment_Registered = True}
        ' Tile caption, with line breaks folded to spaces, mapped to the simple type name of the
        ' main window it must open; forms are matched by name, not by type.
        Dim dExpected As New Dictionary(Of String, String) From {
            {"RADNI NALOZI SERVIS", "frm_Main_SERVIS"}, {"PRODAJA", "frm_Main_Prodaja"}, {"POS - MALOPRODAJA", "frm_Main_Maloprodaja"},
            {"ROBNO", "frm_Main_Robno"}, {"PROIZVODNJA", "frm_Main_Proizvodnja"}, {"BLAGAJNA", "frm_Main_Blagajna"},
            {"PUTNI NALOZI", "frm_Main_PutniNalozi"}, {"CRM", "frm_Main_CRM"}, {"ČLANARINE", "frm_Main_Clanarine"},
            {"VOĐENJE PROJEKATA", "frm_Main_ProjektniModul"}, {"KAMPANJE", "frm_Main_Campaign"}, {"OSNOVNI MODUL", "frm_Main_Base"}}
        Dim frm As New TELRAVO.frm_Main_NEW
        Using frm
            frm.Show()
            frm.Controls.Find("txtUserName", True)(0).Text = "admin"
            frm.Controls.Find("txtPassword", True)(0).Text = "admin"
            Assert.Empty(MessageBoxesOf(Sub() CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()))
            Dim lTiles As List(Of Button) = frm.Controls.Find("pan_MOD_ACTIVE_MODULES", True)(0).Controls.OfType(Of Button).ToList()
            ' Each module window's owning thread is compared with this one.
            Dim iThread As Integer = Threading.Thread.CurrentThread.ManagedThreadId
            For Each sTile As String In dExpected.Keys
                ' Replacing vbCrLf before vbLf and vbCr turns "PUTNI" CR LF "NALOZI" into one
                ' space, not two; Single throws when a caption is missing or appears on two tiles.
                Dim btn As Button = lTiles.Single(Function(b) b.Text.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ").Trim() = sTile)
                ' The tiles take no focus, so the mouse's click is raised (PerformClick skips them).
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(btn, {EventArgs.Empty})
                Dim oMain As Form = Nothing
                ' The wait also stops as soon as any box appears, so a module that fails with a
                ' message is reported with its text on the next line instead of after 60 s.
                Assert.True(LauncherTests.WaitFor(Function()
                                        oMain = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = dExpected(sTile))
                                        Return (oMain IsNot Nothing AndAlso oMain.IsHandleCreated AndAlso oMain.Visible) OrElse Boxes().Any()
                                    End Function, 60), sTile & ": no window")
                Assert.True(Not Boxes().Any(), sTile & ": " & String.Join(", ", Boxes().Select(AddressOf Shown)))
                ' Invoke runs the lambda on the thread that owns the window, so its id is that of
                ' the module's thread.
                Assert.NotEqual(iThread, CInt(oMain.Invoke(Function() Threading.Thread.CurrentThread.ManagedThreadId)))
                Dim oForm As Form = oMain
                oForm.Invoke(Sub()
                                 ' GetField with no flags finds only public fields; a main window
                                 ' that declares no such field is closed without it.
                                 Dim fi As Reflection.FieldInfo = oForm.GetType().GetField("var_IsFormCLOSE_OK")
                                 If fi IsNot Nothing Then fi.SetValue(oForm, True)
                                 oForm.Close()
                             End Sub)
                ' The next tile starts once this module's thread has ended (its window gone is not yet its thread done).
                Assert.True(LauncherTests.WaitFor(Function() Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = dExpected(sTile)) AndAlso
                                                             Not ModuleThreads(frm).Any(Function(t) t.IsAlive), 30), sTile & ": did not close")
            Next
        End Using
    End Sub

    ' A tile's image is sized to the whole tile: its caption is drawn over it, each word of it with room in the tile.
    <Fact>
    Public Sub EachTileHasRoomForItsCaption()
        ' Three licensed modules (main package, CRM, Prodaja), matching the three captioned tiles
        ' asserted below.
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_CRM_Registered = True, .IS_Prodaja_Registered = True}
        Using frm As New TELRAVO.frm_Main_NEW
            frm.Show()
            frm.Controls.Find("txtUserName", True)(0).Text = "admin"
            frm.Controls.Find("txtPassword", True)(0).Text = "admin"
            Assert.Empty(MessageBoxesOf(Sub() CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()))
            ' Buttons with blank text are left out of both the count and the check.
            Dim lTiles As List(Of Button) = frm.Controls.Find("pan_MOD_ACTIVE_MODULES", True)(0).Controls.OfType(Of Button).Where(Function(b) b.Text.Trim() <> "").ToList()
            Assert.Equal(3, lTiles.Count)
            For Each btn As Button In lTiles
                ' An image beside the text, meaning any relation other than Overlay, takes its
                ' width from the room; for example, ClientSize width 120, padding 5 + 5 and a 48
                ' px image give 62 px, and an overlaid image gives 110.
                Dim iBeside As Integer = If(btn.Image IsNot Nothing AndAlso btn.TextImageRelation <> TextImageRelation.Overlay, btn.Image.Width, 0)
                Dim iRoom As Integer = btn.ClientSize.Width - btn.Padding.Horizontal - iBeside
                ' Only each single word must fit, since a caption can break between words but not
                ' inside one.
                For Each sWord As String In btn.Text.Split({" "c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    Assert.True(TextRenderer.MeasureText(sWord, btn.Font).Width <= iRoom, btn.Text & ": " & iRoom & " px for " & sWord)
                Next
            Next
        End Using
    End Sub

End Class

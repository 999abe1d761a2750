' Runs whole user jobs end to end on real forms. Each test opens its form, drives its controls and
' then checks the stored rows with fresh reads or Scalar queries. The class fixture hands one
' database to every test, so test data carries random suffixes to keep tests apart. The
' constructor also resets the shared globals each test relies on. Modal dialogs that a job opens
' are handled by Answering, whose timer keeps firing while those dialogs pump messages; Opening
' and Press build its answers for file dialogs and question boxes. External services are stub
' processes started on a free loopback port, with the program's setting pointed at them and
' restored afterwards.
Imports DRATATO.Tests.PartnerCardTests
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms

''' <summary>
''' Jobs that other files don't test, each from its own form against a fresh database
''' (StartDatabase): the contact card with its photo and groups, the user card with rights, the
''' partner card's contacts and sites, the CRM calendar's new and moved appointments, the system
''' settings, the backup, an SMS to a contact, the DBF viewer, the calculator and the super-admin's repairs of bill
''' totals and article codes. The dialogs a job
''' opens are answered as a user would (Answering), message boxes note themselves and close
''' (MessageBoxesOf).
''' </summary>
Public Class JobsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this resets the globals the forms read: the
    ''' fixture's connection string, user 1 as the logged user, and local settings with a grid font
    ''' size. LoadPostavkeDB must then load the database settings without a box and return True.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        Dim bOK As Boolean
        Assert.Empty(MessageBoxesOf(Sub() bOK = LoadPostavkeDB()))
        Assert.True(bOK)
    End Sub

    ''' <summary>
    ''' While the step runs, answers each shown dialog of type T once: oAct returns True when it has
    ''' answered (False: try again at the next tick, e.g. until data has arrived).
    ''' </summary>
    Private Shared Sub Answering(Of T As Form)(ByVal oAct As Func(Of T, Boolean), ByVal oStep As Action)
        ' Forms already answered. A dialog whose answer returned True is never acted on again,
        ' even if it stays open for a few more ticks while it closes.
        Dim lDone As New HashSet(Of Form)
        ' Guards against re-entry. An answer may open its own modal dialog, whose message loop
        ' would fire this tick again before lDone is updated, and the same form would be acted on
        ' twice.
        Dim bBusy As Boolean
        ' A WinForms timer ticks on the UI thread, so it fires only while a message loop runs. The
        ' step's modal dialogs provide that loop, and the ticks answer them from inside it.
        ' Disposing the timer at the end of the Using stops the answers.
        Using oTimer As New Timer With {.Interval = 250}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy Then Return
                                        bBusy = True
                                        Try
                                            ' OpenForms is copied with ToList because answering
                                            ' closes forms, which would change the collection
                                            ' during the loop. Forms not of type T are dropped by
                                            ' OfType, and invisible ones are waited for.
                                            For Each f As T In Application.OpenForms.OfType(Of T)().ToList()
                                                ' AndAlso keeps oAct from running on forms already
                                                ' done. An answer of False leaves the form out of
                                                ' lDone, so the next tick tries it again.
                                                If f.Visible AndAlso Not lDone.Contains(f) AndAlso oAct(f) Then lDone.Add(f)
                                            Next
                                        Finally
                                            bBusy = False
                                        End Try
                                    End Sub
            oTimer.Start()
            ' The step runs on this thread. When it returns, the modal dialogs it opened have
            ' closed, whether they were answered or not.
            oStep()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts a contact with a unique surname and the given mobile number (empty for none) and
    ''' returns the Contact_ID set by Insert.
    ''' </summary>
    Private Shared Function NewContact(ByVal sMobile As String) As Guid
        Dim o As New BASE_Contact With {.FIRST_NAME = "Ana", .FamilyName = "Kos " & Guid.NewGuid().ToString("N").Substring(0, 6), .PhoneMobile = sMobile}
        o.Insert()
        Return o.Contact_ID
    End Function

    ' A new contact without a name is refused; named, with a photo from the (stand-in) camera it is
    ' stored with the picture, and the groups ticked from its card make it a member.
    <Fact>
    Public Sub ContactCardSavesPhotoAndGroups()
        ' The random suffix keeps the group name unique in the shared database, so the lookup in
        ' the group list finds only this group.
        Dim sGroup As String = "Grupa " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Call New DAL_DB_BASE_MODUL(G_ConString).BASE_BUSINESS_Insert(New BASE_Grupa With {.NAZIV = sGroup})
        Dim sSurname As String = "Foto " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim gID As Guid
        Using frm As New frm_BASE_Contact_FOOL(False)
            frm.Show()
            frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
            ' Saving a new record with no name must show exactly one box, recorded as Info.
            ' IsChanged stays False because nothing was stored.
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()).ToArray())
            Assert.False(frm.IsChanged)
            C(frm, "txtName").Text = "Petra"
            C(frm, "txtFamilyName").Text = sSurname
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' The capture dialog is answered only once its picture
                                            ' box holds an image. Until a frame arrives, the
                                            ' answer returns False and is tried again on the next
                                            ' tick.
                                            Answering(Of frm_BASE_CAMERA_Capture)(Function(f)
                                                                                      If C(f, "picCapture").Image Is Nothing Then Return False
                                                                                      C(f, "btnOK").PerformClick()
                                                                                      Return True
                                                                                  End Function, Sub() C(frm, "btnImageCapture").PerformClick())
                                        End Sub))
            ' The captured frame must already be on the card before the save.
            Assert.NotNull(C(frm, "PictureBoxMAIN").Image)
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()))
            ' After a save that goes through, IsChanged is True, the opposite of the refused save
            ' above.
            Assert.True(frm.IsChanged)
            gID = frm.m_Contact.Contact_ID
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' The group dialog may fill its list after it shows.
                                            ' The answer waits until the new group's name is an
                                            ' item, then ticks it and saves.
                                            Answering(Of frm_BASE_ContactGrupe)(Function(f)
                                                                                    Dim lst As CheckedListBox = C(f, "lstGroups")
                                                                                    If lst.Items.IndexOf(sGroup) < 0 Then Return False
                                                                                    lst.SetItemChecked(lst.Items.IndexOf(sGroup), True)
                                                                                    C(f, "btnSave").PerformClick()
                                                                                    Return True
                                                                                End Function, Sub() C(frm, "btnGroupList").PerformClick())
                                        End Sub))
        End Using
        Dim oRead As New BASE_Contact(gID)
        Assert.Equal(sSurname, oRead.FamilyName)
        ' The photo must come back as more than 1000 bytes and decode as an image 640 pixels wide.
        Assert.True(oRead.Image IsNot Nothing AndAlso oRead.Image.Length > 1000, "no photo stored")
        Using ms As New MemoryStream(oRead.Image), oImg As Drawing.Image = Drawing.Image.FromStream(ms)
            Assert.Equal(640, oImg.Width)
        End Using
        ' Exactly one group row must be linked to the contact, and its NAME must be the group
        ' ticked on the card.
        Dim dt As DataTable = New DAL_DB_BASE_MODUL(G_ConString).BASE_BUSSINES_GetByContactID(gID)
        Assert.Equal(sGroup, Assert.Single(dt.Rows.Cast(Of DataRow)())("NAME"))
    End Sub

    ' A new user needs a surname; with occupation and unit picked and a right ticked, the user and
    ' the right are stored.
    <Fact>
    Public Sub UserCardSavesTheUserWithItsRights()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        ' The occupation and the unit get unique names, and their returned IDs are what the list
        ' dialogs are told to pick.
        Dim iOcp As Integer = DL.BASE_OCUPATIONS_Insert(New BASE_Ocupation With {.NAZIV = "Prodavač " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Dim iOrg As Integer = DL.BASE_ORGANISATIONUNITS_Insert(New BASE_OrganisationUnit With {.NAZIV = "Maloprodaja " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Dim sUser As String = "u" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Using frm As New frm_BASE_User
            frm.LoadData(New BASE_User)
            frm.SetMode(3)
            frm.Show()
            C(frm, "txtName").Text = "Marko"
            C(frm, "txtUserName").Text = sUser
            C(frm, "txtPassword").Text = "Lozinka1"
            ' Name, user name and password are filled but the surname is not, so the save must
            ' stop with one Info box.
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()).ToArray())
            C(frm, "txtSurname").Text = "Marić"
            ' Pick is curried: given a key column and an ID, it returns an answer for a list
            ' dialog. That answer waits for the grid's rows, selects through GridRowSelect and
            ' presses Choose. A Func(Of Form, Boolean) is accepted where Answering wants Func(Of
            ' T, Boolean) because Func is contravariant in its argument.
            Dim Pick = Function(sKey As String, iPick As Integer) Function(f As Form)
                                                                     Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(f, "grdImputs")
                                                                     If grd.Rows.Count = 0 Then Return False
                                                                     GridRowSelect(grd, iPick, sKey)
                                                                     C(f, "btnChose").PerformClick()
                                                                     Return True
                                                                 End Function
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' The two list dialogs are answered one after the
                                            ' other. Each has its own Answering, whose timer lives
                                            ' only while its button's dialog is open.
                                            Answering(Of frm_BASE_OcupationLista)(Pick("OCP_ID", iOcp), Sub() C(frm, "btnListOcupation").PerformClick())
                                            Answering(Of frm_BASE_OrganisationUnitLista)(Pick("OU_ID", iOrg), Sub() C(frm, "btnListOrganizationUnits").PerformClick())
                                        End Sub))
            Dim grdRights As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdRights")
            Dim oRow = grdRights.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) CStr(GetValue(r, "NAME")) = "USR_CAN_EXPORT_TO_EXCELL")
            oRow.Cells("VALUE").Value = True
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()))
        End Using
        ' The new user's ID is looked up by its unique user name through a query parameter, and
        ' the user is then read back in full.
        Dim iID As Integer = CInt(Scalar("SELECT USR_ID FROM USERS WHERE USER_NAME = @p0", sUser))
        Dim oUser As New BASE_User(iID)
        ' NAZIV must read as the first name, one space, then the surname typed after the refused
        ' save.
        Assert.Equal("Marko Marić", oUser.NAZIV)
        Assert.Equal(iOcp, oUser.OCUPATION_ID)
        Assert.Equal(iOrg, oUser.OrganisationUnitID)
        ' Only the ticked right is granted: export is True, and admin, left unticked, is False.
        Assert.True(oUser.CanExportToExcell())
        Assert.False(oUser.IsAdmin)
    End Sub

    ' The system settings store the document folders and the payment term in DB_SETTINGS.
    <Fact>
    Public Sub SystemSettingsAreSavedToTheDatabase()
        ' The folder path is unique per run, so the DB_SETTINGS check below cannot pass on a value
        ' left by an earlier test.
        Dim sPath As String = "D:\Dokumenti\" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Using frm As New frm_Admin_SYSTEM_BASE
            ' RefreshData loads the current settings into the form before it shows, and must do so
            ' without any box.
            Assert.Empty(MessageBoxesOf(Sub() frm.RefreshData()))
            frm.Show()
            ' Spaces are typed around the path. After the save, both the text box and the stored
            ' value must hold the trimmed path.
            C(frm, "txtBASE_COMPANY_DOCUMENTS").Text = "  " & sPath & " "
            ' neBillValuta takes a Decimal, and the stored FIN_BILL_VALUTA is read back through
            ' CInt as 45.
            C(frm, "neBillValuta").Value = 45D
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()).ToArray())
            Assert.True(frm.IsChanged)
            Assert.Equal(sPath, C(frm, "txtBASE_COMPANY_DOCUMENTS").Text)
        End Using
        Assert.Equal(sPath, Scalar("SELECT BASE_COMPANY_DOCUMENTS FROM DB_SETTINGS"))
        Assert.Equal(45, CInt(Scalar("SELECT FIN_BILL_VALUTA FROM DB_SETTINGS")))
    End Sub

    ' The backup of the backup-info screen: refused for a non-admin without a backup folder; for the
    ' admin it dumps the database into the backup folder, zips it into the Dropbox folder and notes
    ' the dates in DB_SETTINGS.
    <Fact>
    Public Sub BackupWritesTheDumpAndCopiesTheZipToDropbox()
        ' A fresh temp root holds both the backup folder and the folder set as DROPBOX_FOLDER. The
        ' Finally deletes it with everything inside.
        Dim sRoot As String = Path.Combine(Path.GetTempPath(), "backup_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim sDropbox As String = Path.Combine(sRoot, "dropbox")
        Directory.CreateDirectory(sDropbox)
        ' The backup dates are cleared first, so the IsType(Of Date) checks at the end prove this
        ' run wrote them. A NULL would come back as DBNull, not a Date.
        Scalar("UPDATE DB_SETTINGS SET SYS_DATE_BACKUP_LOCAL = NULL, SYS_DATE_BACKUP_NETWORK = NULL")
        G_APP_EXIT = False
        Try
            ' A user built in memory with ID 2 and IsAdmin False, with no backup path set. The
            ' backup must be refused with a single Info box and must create no backup subfolder.
            G_Korisnik_Logged = New BASE_User With {.ID = 2, .IsAdmin = False}
            G_Postavke_LOCAL.AUTO_BACKUP_PATH = ""
            Using frm As New frm_BASE_BACKUP_INFO(True, False)
                frm.Show()
                Assert.Equal({"Info"}, MessageBoxesOf(Sub() C(frm, "btnBackup").PerformClick()).ToArray())
            End Using
            Assert.False(Directory.Exists(Path.Combine(sRoot, "TELRAVO_Backup")))
            G_Korisnik_Logged = New BASE_User(1)
            ' Now the administrator runs it with both folders set, and the backup must show no box
            ' at all.
            G_Postavke_LOCAL.AUTO_BACKUP_PATH = sRoot
            G_Postavke_LOCAL.DROPBOX_FOLDER = sDropbox
            Using frm As New frm_BASE_BACKUP_INFO(True, False)
                frm.Show()
                Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnBackup").PerformClick()))
            End Using
            ' Exactly one BACKUP_*.bak must land in the backup subfolder under the root. Its text
            ' must hold the CREATE TABLE of db_settings, compared ignoring case.
            Dim sBak As String = Assert.Single(Directory.GetFiles(Path.Combine(sRoot, "TELRAVO_Backup"), "BACKUP_*.bak"))
            Assert.Contains("CREATE TABLE `db_settings`", File.ReadAllText(sBak), StringComparison.OrdinalIgnoreCase)
            ' The zip in the DROPBOX_FOLDER folder must also be the only one. Its first entry's
            ' Size is the uncompressed length, which must equal the length of the .bak on disk.
            Dim sZip As String = Assert.Single(Directory.GetFiles(sDropbox, "BACKUP_*.zip"))
            Using oZip As New ICSharpCode.SharpZipLib.Zip.ZipFile(sZip)
                Assert.Equal(New FileInfo(sBak).Length, oZip(0).Size)
            End Using
            Assert.IsType(Of Date)(Scalar("SELECT SYS_DATE_BACKUP_LOCAL FROM DB_SETTINGS"))
            Assert.IsType(Of Date)(Scalar("SELECT SYS_DATE_BACKUP_NETWORK FROM DB_SETTINGS"))
        Finally
            G_Korisnik_Logged = New BASE_User(1)
            G_Postavke_LOCAL.DROPBOX_FOLDER = ""
            G_Postavke_LOCAL.AUTO_BACKUP_PATH = ""
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    ' "Akcije" > "Slanje SMS-a" on a contact's card: a contact without a mobile is refused; with one,
    ' the typed message goes to the SMS service (the SOAP stand-in on 127.0.0.1), which journals it.
    <Fact>
    Public Sub ContactCardSendsAnSmsThroughTheService()
        ' The journal file is unique per run. The stub service appends to it, and the test reads
        ' it to see what the program sent.
        Dim sJournal As String = Path.Combine(Path.GetTempPath(), "sms_" & Guid.NewGuid().ToString("N") & ".jsonl")
        ' Binding a listener to port 0 lets the system pick a free loopback port. The listener is
        ' stopped at once so the stub service can bind that port itself.
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        Dim iPort As Integer = CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()
        Dim sService As String = Path.Combine(StartDatabase.Root(), "stubs", "LicenceService")
        ' The stub is built with dotnet only when its bin folder is missing. WaitForExit makes the
        ' build finish before the DLL is searched for.
        If Not Directory.Exists(Path.Combine(sService, "bin")) Then Process.Start(New ProcessStartInfo("dotnet", "build """ & sService & """") With {.UseShellExecute = False}).WaitForExit()
        ' The DLL is searched for at any depth under bin, and First takes the first match.
        Dim sDll As String = Directory.GetFiles(Path.Combine(sService, "bin"), "LicenceService.dll", SearchOption.AllDirectories).First()
        ' The program's settings object is reached by reflection through the Default property of
        ' its settings class. Its indexer reads and writes a setting by name, and the old value is
        ' kept for the Finally.
        Dim oSettings = GetType(frm_BASE_Calculator).Assembly.GetType("DRATATO.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim sUrl As String = oSettings("DRATATO_org_telravo_www_TelravoLic")
        ' The service gets the port and the journal path as arguments. Its standard output is
        ' redirected so the test can wait for its first line.
        Using pService As Process = Process.Start(New ProcessStartInfo("dotnet", """" & sDll & """ " & iPort & " """ & sJournal & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                ' ReadLine blocks until the service prints its first line, so no request is sent
                ' before the service has started.
                pService.StandardOutput.ReadLine()
                ' The service's address is the program's setting (its default: 127.0.0.1:18080).
                oSettings("DRATATO_org_telravo_www_TelravoLic") = "http://127.0.0.1:" & iPort & "/TelravoLic.asmx"
                ' SMS sending is switched on with a password for this test only; both are reset in
                ' the Finally.
                G_Postavke_DB.SET_SMS_ACTIVATED = True
                G_Postavke_DB.SMS_PASSWORD = "sms-lozinka"
                ' SendFrom opens the contact's card in mode 2, presses Akcije and returns the
                ' boxes shown. Two timers run at once. The outer one answers the action chooser by
                ' starting its row with ID 2, which opens the text dialog modally from inside that
                ' tick. The inner one, started before the button press, answers that dialog with
                ' the message and OK.
                Dim SendFrom = Function(gContact As Guid) As List(Of String)
                                   Dim lShown As List(Of String) = Nothing
                                   Using frm As New frm_BASE_Contact_FOOL(False)
                                       frm.Show()
                                       frm.LoadData(New BASE_Contact(gContact), 2)
                                       lShown = MessageBoxesOf(Sub()
                                                                   Answering(Of frm_BASE_ChoseFORM)(Function(f)
                                                                                                        Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(f, "grdItems")
                                                                                                        If grd.Rows.Count = 0 Then Return False
                                                                                                        GridRowSelect(grd, 2, "ID")
                                                                                                        f.StartActiveRowOption()
                                                                                                        Return True
                                                                                                    End Function,
                                                                   Sub() Answering(Of frm_HELP_EditTxt_ORIG)(Function(f)
                                                                                                                 C(f, "txtIMPUT").Text = "Vaš termin je sutra u 9 sati."
                                                                                                                 C(f, "btnChose").PerformClick()
                                                                                                                 Return True
                                                                                                             End Function, Sub() C(frm, "btnAkcije").PerformClick()))
                                                               End Sub)
                                   End Using
                                   Return lShown
                               End Function
                ' For a contact with no mobile number, the send is refused with one box recorded
                ' as INFO in capitals, unlike the Info of a sent message.
                Assert.Equal({"INFO"}, SendFrom(NewContact("")).ToArray())
                ' The journal may not exist at all if nothing reached the service. Either way, it
                ' must not hold an SMS insert.
                Assert.False(File.Exists(sJournal) AndAlso File.ReadAllText(sJournal).Contains("Telravo_SMS_Insert"))
                Dim gID As Guid = NewContact("091 234 5678")
                Assert.Equal({"Info"}, SendFrom(gID).ToArray())
                ' Single fails unless exactly one journal line carries the SMS insert. That line
                ' must hold the message text, the number 12345678903 and the contact's ID.
                Dim sLine As String = File.ReadAllLines(sJournal).Single(Function(l) l.Contains("Telravo_SMS_Insert"))
                Assert.Contains("Vaš termin je sutra u 9 sati.", sLine)
                Assert.Contains("12345678903", sLine)
                Assert.Contains(gID.ToString(), sLine)
            Finally
                ' The setting, the SMS globals, the stub process and the journal are restored or
                ' removed whether the asserts passed or not.
                oSettings("DRATATO_org_telravo_www_TelravoLic") = sUrl
                G_Postavke_DB.SET_SMS_ACTIVATED = False
                G_Postavke_DB.SMS_PASSWORD = ""
                pService.Kill()
                File.Delete(sJournal)
            End Try
        End Using
    End Sub

    ' The DBF viewer opens a dBase file chosen in the open dialog; a code page that is not a number
    ' is refused with a message.
    <Fact>
    Public Sub DbfViewerShowsTheRowsOfAFile()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "partneri_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".dbf")
        ' Two rows of NAZIV and GRAD, written with code page 1250.
        WriteDbf(sFile, {"Kovač d.o.o.", "Split"}, {"Zagreb", "Osijek"})
        ' One answer serves both opens. Answering keeps its done-set per call, so the same
        ' function can answer the dialog of each click.
        Dim Open As Func(Of Form, Boolean) = Opening(sFile)
        Try
            Using frm As New frm_DBF_VIEWER
                frm.Show()
                C(frm, "cmbFilePath").SelectedIndex = 0
                ' A code page that is not a number must end the open with exactly one box.
                C(frm, "txtCodePage").Text = "x852"
                Dim lShown As List(Of String) = MessageBoxesOf(Sub() Answering(Of Form)(Open, Sub() C(frm, "btnOpen").PerformClick()))
                Assert.Single(lShown)
                ' With 1250 the open goes through without a box, and the grid's DataSource is the
                ' DataTable read from the file.
                C(frm, "txtCodePage").Text = "1250"
                Assert.Empty(MessageBoxesOf(Sub() Answering(Of Form)(Open, Sub() C(frm, "btnOpen").PerformClick())))
                Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdData")
                Dim dt As DataTable = grd.DataSource
                Assert.Equal(2, dt.Rows.Count)
                ' Character fields come back padded to their widths of 20 and 15, so values are
                ' trimmed before the compare.
                Assert.Equal("Kovač d.o.o.", CStr(dt.Rows(0)("NAZIV")).Trim)
                Assert.Equal("Osijek", CStr(dt.Rows(1)("GRAD")).Trim)
                ' The label must show the full path that was typed into the open dialog.
                Assert.Equal(sFile, C(frm, "lbl_dbf_path").Text)
            End Using
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    ' In a 7-bit Croatian text (ISO 646-YU) ~, { and } stand for č, š and ć.
    <Fact>
    Public Sub DbfViewerReadsThe7BitCroatianLetters()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "partneri_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".dbf")
        ' ~, { and } are plain ASCII, so code page 1250 writes them as the same single bytes,
        ' which the viewer must translate.
        WriteDbf(sFile, {"Ko~i} i {ari}", "{ibenik"}, {"Ma~ak", "Split"})
        Try
            Using frm As New frm_DBF_VIEWER
                frm.Show()
                C(frm, "cmbFilePath").SelectedIndex = 0
                C(frm, "txtCodePage").Text = "1250"
                ' The viewer still opens with code page 1250, and the letters must be translated
                ' all the same.
                Assert.Empty(MessageBoxesOf(Sub() Answering(Of Form)(Opening(sFile), Sub() C(frm, "btnOpen").PerformClick())))
                Dim dt As DataTable = CType(C(frm, "grdData"), Infragistics.Win.UltraWinGrid.UltraGrid).DataSource
                Assert.Equal("Kočić i šarić", CStr(dt.Rows(0)("NAZIV")).Trim)
                Assert.Equal("šibenik", CStr(dt.Rows(0)("GRAD")).Trim)
                Assert.Equal("Mačak", CStr(dt.Rows(1)("NAZIV")).Trim)
            End Using
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    ' A dBase file with a memo field is read whole, and a logical field stored as "T" is True.
    <Fact>
    Public Sub DbfParserReadsMemoAndLogicalFields()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "memo_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".dbf")
        ' Builds the file by hand in the dBase layout: a 32-byte header, a 32-byte descriptor for
        ' each field, a terminator byte, the records and an end marker.
        Using fs As FileStream = File.Create(sFile), bw As New BinaryWriter(fs)
            bw.Write(CByte(&H83)) : bw.Write(New Byte() {126, 12, 14})
            ' After the first four bytes come the record count as a 4-byte integer and the header
            ' length, 32 + 3 × 32 + 1 = 129. Then the record length, 1 + 10 + 10 + 1 = 22 (a
            ' deletion flag plus the three field widths), and 20 zero bytes follow, 32 bytes in
            ' all.
            bw.Write(1) : bw.Write(CShort(32 + 3 * 32 + 1)) : bw.Write(CShort(1 + 10 + 10 + 1)) : bw.Write(New Byte(19) {})
            ' Three fields: a character field 10 wide, a memo field 10 wide and a logical field 1
            ' wide.
            For Each f In {Tuple.Create("NAZIV", "C"c, 10), Tuple.Create("NAPOMENA", "M"c, 10), Tuple.Create("AKTIVAN", "L"c, 1)}
                ' aName(10) holds 11 bytes, the zero-padded name slot. With the type byte, 4 zero
                ' bytes, the width and 15 zero bytes, each descriptor comes to 11 + 1 + 4 + 1 + 15
                ' = 32 bytes.
                Dim aName(10) As Byte
                Text.Encoding.ASCII.GetBytes(f.Item1).CopyTo(aName, 0)
                bw.Write(aName) : bw.Write(CByte(AscW(f.Item2))) : bw.Write(New Byte(3) {}) : bw.Write(CByte(f.Item3)) : bw.Write(New Byte(14) {})
            Next
            ' Byte 13 ends the field descriptors, which makes the header the 129 bytes declared
            ' above.
            bw.Write(CByte(13))
            ' The 22-byte record: a space as the deletion flag, the name padded to 10, a memo
            ' field of ten bytes ending in 1, and T for the logical field. No memo file is written
            ' beside the table.
            bw.Write(Text.Encoding.ASCII.GetBytes(" Ana                1T"))
            ' Byte 26 marks the end of the data.
            bw.Write(CByte(26))
        End Using
        Try
            ' The parser is called directly with code page 1250, with no form involved.
            Dim dt As DataTable = cls_DBF_Parser.ReadDBF_Parser(sFile, 1250)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("Ana", CStr(dt.Rows(0)("NAZIV")).Trim)
            Assert.True(CBool(dt.Rows(0)("AKTIVAN")))
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    ''' <summary>Answers the open dialog with sFile (typed in, Open clicked).</summary>
    Private Shared Function Opening(ByVal sFile As String) As Func(Of Form, Boolean)
        ' Returns False for any other form, so Answering(Of Form) passes over the test's own forms
        ' and keeps waiting for the dialog.
        Return Function(f As Form) As Boolean
                   ' The file dialog shows up here as an ordinary form of type DialogForm, whose
                   ' controls can be driven like any other.
                   If f.GetType().Name <> "DialogForm" Then Return False
                   Dim all = AllControls(f)
                   ' The file name box is the combo box with the DropDown style, the one that
                   ' takes typed text.
                   all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFile
                   ' The ampersand is removed because the button text may carry a mnemonic marker.
                   all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>A dBase III file of two character fields, NAZIV and GRAD, code page 1250.</summary>
    Private Shared Sub WriteDbf(ByVal sFile As String, ByVal aRow1() As String, ByVal aRow2() As String)
        ' The values are encoded with code page 1250, the same code page the tests type into the
        ' viewer.
        Dim enc As Text.Encoding = Text.Encoding.GetEncoding(1250)
        Using fs As FileStream = File.Create(sFile), bw As New BinaryWriter(fs)
            bw.Write(CByte(3)) : bw.Write(New Byte() {126, 12, 14})
            ' Header: two records, a header length of 32 + 2 × 32 + 1 = 97 and a record length of
            ' 1 + 20 + 15 = 36, where the first byte is the deletion flag.
            bw.Write(2) : bw.Write(CShort(32 + 2 * 32 + 1)) : bw.Write(CShort(1 + 20 + 15)) : bw.Write(New Byte(19) {})
            For Each f In {Tuple.Create("NAZIV", 20), Tuple.Create("GRAD", 15)}
                Dim aName(10) As Byte
                Text.Encoding.ASCII.GetBytes(f.Item1).CopyTo(aName, 0)
                ' Each descriptor is 32 bytes: an 11-byte zero-padded name, type C, 4 zero bytes,
                ' the width from the tuple and 15 zero bytes.
                bw.Write(aName) : bw.Write(CByte(AscW("C"c))) : bw.Write(New Byte(3) {}) : bw.Write(CByte(f.Item2)) : bw.Write(New Byte(14) {})
            Next
            bw.Write(CByte(13))
            For Each aRow In {aRow1, aRow2}
                ' Each record starts with a space, the not-deleted flag. Values must fit their
                ' widths of 20 and 15, because PadRight only pads and never cuts.
                bw.Write(CByte(32)) : bw.Write(enc.GetBytes(aRow(0).PadRight(20))) : bw.Write(enc.GetBytes(aRow(1).PadRight(15)))
            Next
            bw.Write(CByte(26))
        End Using
    End Sub

    ''' <summary>
    ''' Lists every control under c depth-first, each parent before its children; c itself is not
    ''' included.
    ''' </summary>
    Private Shared Function AllControls(ByVal c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each x As Control In c.Controls
            l.Add(x)
            l.AddRange(AllControls(x))
        Next
        Return l
    End Function

    ' The super-admin's bill repair (Robno / proizvodnja, "Dohvati račune kojima se totali ne slažu s totalima stavki"): of two
    ' retail bills of 2 × 25.00, the one whose header says 100.00 is listed beside its lines' 50.00, the right one is not;
    ' "Popravi" works that header out again from the lines (net 40.00, tax 10.00, total 50.00) and the bill leaves the list.
    <Fact>
    Public Sub BillRepairListsABillWhoseTotalDiffersFromItsLinesAndRecomputesIt()
        ' Two bills that are alike except for the header total: the first says 100, the second 50.
        Dim aBills(1) As Integer
        For i As Integer = 0 To 1
            Dim dTotal As Decimal = If(i = 0, 100D, 50D)
            ' The header splits the total into 80% net and 20% tax: 80 + 20 for the first bill, 40
            ' + 10 for the second. LAST_INSERT_ID in the same batch hands the new BL_ID back
            ' through Scalar.
            aBills(i) = CInt(Scalar("INSERT INTO BILLS (BL_LABEL, BL_BT_ID, BL_PRICE, BL_PDV, BL_FIS_TOTAL, BL_TOTAL1) VALUES (@p0, 7, @p1 * 0.8, @p1 * 0.2, @p1, @p1); SELECT LAST_INSERT_ID()",
                                    "R-" & Guid.NewGuid().ToString("N").Substring(0, 6), dTotal))
            ' Each bill gets one line of 2 pieces at 20 net and 25 retail, so the lines sum to 2 ×
            ' 25 = 50. Only the first bill's header disagrees with that.
            Scalar("INSERT INTO BILLS_ARTIKLI (BA_BL_ID, BA_COUNT, BA_PRICE, BA_TAX_ID, BA_MPC, BA_MPC_WITH_DISCOUNT) VALUES (@p0, 2, 20, 1, 25, 25)", aBills(i))
        Next
        Dim lBefore As New Dictionary(Of Integer, Decimal), lAfter As New List(Of Integer)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIX_BillList_ORIG
                    frm.Show()
                    Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdItems")
                    For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In grd.Rows
                        ' Notes each listed bill with the IZNOS_STAVKI column that the list
                        ' computes from its lines.
                        lBefore(CInt(r.Cells("BL_ID").Value)) = CDec(r.Cells("IZNOS_STAVKI").Value)
                    Next
                    ' The wrong bill is selected by its ID before Popravi is pressed.
                    GridRowSelect(grd, aBills(0), "BL_ID")
                    C(frm, "btnFix").PerformClick()
                    ' The grid's bill IDs are taken after the repair, while the form is still
                    ' open.
                    lAfter.AddRange(grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CInt(r.Cells("BL_ID").Value)))
                End Using
            End Sub)
        Assert.Equal({"Info"}, lShown.ToArray())
        Assert.Equal(50D, lBefore(aBills(0)))
        Assert.False(lBefore.ContainsKey(aBills(1)))
        Assert.DoesNotContain(aBills(0), lAfter)
        ' The header is compared as one string. The repair must give net 2 × 20 = 40, tax 50 − 40
        ' = 10 and 50 in both totals, with the four decimal places the query returns.
        Assert.Equal("40.0000 10.0000 50.0000 50.0000", Scalar("SELECT CONCAT_WS(' ', BL_PRICE, BL_PDV, BL_FIS_TOTAL, BL_TOTAL1) FROM BILLS WHERE BL_ID = @p0", aBills(0)))
    End Sub

    ' The super-admin's article code repair ("Popravak šifri artikla (ww_)") from an Excel sheet of NAZIV and SIFRA: the
    ' article named in the first row gets its new code; the second row's code is another article's, so it is refused
    ' with the error box and its article keeps its code.
    <Fact>
    Public Sub ArticleCodeRepairSetsTheSheetsCodesAndRefusesATakenOne()
        ' The tag makes the three articles' names and codes unique in the shared database.
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Articles A, B and C are stored with codes made of ww_, their letter and the tag.
        For Each sArt As String In {"A", "B", "C"}
            Scalar("INSERT INTO ARTIKLI (ART_NAZIV, ART_SIFRA) VALUES (@p0, @p1)", "Artikal " & sArt & sTag, "ww_" & sArt & sTag)
        Next
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "sifre_" & sTag & ".xlsx")
        Using oBook As New ClosedXML.Excel.XLWorkbook
            Dim ws = oBook.Worksheets.Add("Artikli")
            ws.Cell(1, 1).Value = "NAZIV" : ws.Cell(1, 2).Value = "SIFRA"
            ws.Cell(2, 1).Value = "Artikal A" & sTag : ws.Cell(2, 2).Value = "A-" & sTag
            ' Row 3 asks for B to take ww_C plus the tag, the code article C already holds, so
            ' this row must be refused.
            ws.Cell(3, 1).Value = "Artikal B" & sTag : ws.Cell(3, 2).Value = "ww_C" & sTag
            oBook.SaveAs(sFile)
        End Using
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIX_ArtikliUvoz_FIX_SIFRA
                    frm.Show()
                    ' The open dialog is answered with the sheet's path; Popravi then runs the
                    ' repair on what was read.
                    Answering(Of Form)(Opening(sFile), Sub() C(frm, "btnOpen").PerformClick())
                    C(frm, "btnFix").PerformClick()
                End Using
            End Sub)
        ' The sheet is deleted before the asserts, so it is removed even when they fail.
        File.Delete(sFile)
        Assert.Equal({"Greška"}, lShown.ToArray())
        Assert.Equal("A-" & sTag, Scalar("SELECT ART_SIFRA FROM ARTIKLI WHERE ART_NAZIV = @p0", "Artikal A" & sTag))
        Assert.Equal("ww_B" & sTag, Scalar("SELECT ART_SIFRA FROM ARTIKLI WHERE ART_NAZIV = @p0", "Artikal B" & sTag))
    End Sub

    ''' <summary>Answers a question box with its button of the given text (Yes / No).</summary>
    Private Shared Function Press(ByVal sButton As String) As Func(Of Form, Boolean)
        ' Matches any form whose type name contains MessageBox and presses the button whose text,
        ' with the ampersand removed, equals sButton. Other forms get False and are waited past.
        Return Function(f)
                   If Not f.GetType().Name.Contains("MessageBox") Then Return False
                   AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = sButton).PerformClick()
                   Return True
               End Function
    End Function

    ' On a partner's card a contact is added through the contact card; its deletion answered "No"
    ' keeps it, "Yes" deletes it; a site of the partner is deleted the same way.
    <Fact>
    Public Sub CompanyCardAddsAndDeletesContactsAndSites()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        ' A partner and a site under it as head company, both with unique names.
        Dim iID As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Partner " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Dim iSite As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Podružnica " & Guid.NewGuid().ToString("N").Substring(0, 6), .HEAD_COMPANY_ID = iID})
        Using frm As New frm_BASE_Company_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Company(iID))
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' The contact card opened by the add button is filled
                                            ' with a name and saved; that save is what adds the
                                            ' contact to the partner.
                                            Answering(Of frm_BASE_Contact_FOOL)(Function(f)
                                                                                    C(f, "txtName").Text = "Luka"
                                                                                    C(f, "txtFamilyName").Text = "Lukić"
                                                                                    C(f, "btnSave").PerformClick()
                                                                                    Return True
                                                                                End Function, Sub() C(frm, "btnContactAdd").PerformClick())
                                        End Sub))
            Dim grdContacts As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdContacts")
            Assert.Equal(1, grdContacts.Rows.Count)
            grdContacts.ActiveRow = grdContacts.Rows(0)
            ' The question is answered No, so the contact must still be stored for the partner.
            Answering(Of Form)(Press("No"), Sub() C(frm, "btnContactDelete").PerformClick())
            Assert.Equal(1, DL.BASE_Contacts_GetByCompanyID(iID).Rows.Count)
            ' Answered Yes, the contact's row leaves the grid.
            Answering(Of Form)(Press("Yes"), Sub() C(frm, "btnContactDelete").PerformClick())
            Assert.Equal(0, grdContacts.Rows.Count)
            Dim grdSites As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdCompanys")
            ' The first site row is taken; the partner has only the one site inserted above.
            grdSites.ActiveRow = grdSites.Rows(0)
            Answering(Of Form)(Press("Yes"), Sub() C(frm, "btnSiteDelete").PerformClick())
            Assert.Equal(0, grdSites.Rows.Count)
        End Using
        ' After the card closes, the database holds no contact for the partner and no COMPANY row
        ' for the site.
        Assert.Equal(0, DL.BASE_Contacts_GetByCompanyID(iID).Rows.Count)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM COMPANY WHERE COMPANY_ID = @p0", iSite)))
    End Sub

    ' A new appointment of the CRM calendar needs a title; with title and type it is stored and shown;
    ' moved to another day on its card ("Detalji"), it is stored at the new time.
    <Fact>
    Public Sub CalendarCreatesAndMovesAnAppointment()
        ' A new appointment type, so the type list has a known row to pick.
        Dim oTip As New CRM_KalendarTip With {.NAZIV = "Sastanak " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        oTip.Insert()
        Dim sTitle As String = "Posjet kupcu " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim dStart As Date = Now.Date.AddDays(1).AddHours(10)
        ' Fills the separate date and time pickers for start and end, with the end one hour after
        ' the start.
        Dim SetTimes = Sub(f As Form, d As Date)
                           C(f, "dtStartDate").Value = d.Date : C(f, "dtStartTime").Value = d
                           C(f, "dtEndDate").Value = d.Date : C(f, "dtEndTime").Value = d.AddHours(1)
                       End Sub
        G_Postavke_DB.SYS_YEAR_CLOSED = False
        Using frm As New frm_CRM_Kalendar
            frm.Show()
            Application.DoEvents()
            ' The event card's answer first saves with no title, which gives the one Info box
            ' expected. It then fills the title and times, picks the type through a nested
            ' Answering and saves again. The outer tick stays busy during the nested dialog, so
            ' only the inner timer answers the type list.
            Dim lShown As List(Of String) = MessageBoxesOf(Sub()
                Answering(Of frm_CRM_KalendarEvent)(Function(f)
                                                        C(f, "btnSave").PerformClick()
                                                        C(f, "txtSubject").Text = sTitle
                                                        SetTimes(f, dStart)
                                                        Answering(Of frm_CRM_KalendarTipLista_ORIG)(Function(t)
                                                                                                        Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(t, "grdItems")
                                                                                                        If grd.Rows.Count = 0 Then Return False
                                                                                                        GridRowSelect(grd, oTip.ID, "KT_ID")
                                                                                                        C(t, "btnOK").PerformClick()
                                                                                                        Return True
                                                                                                    End Function, Sub() C(f, "btnListKalendarTip").PerformClick())
                                                        C(f, "btnSave").PerformClick()
                                                        Return True
                                                    End Function, Sub() C(frm, "btnAdd").PerformClick())
                                                                       End Sub)
            Assert.Equal({"Info"}, lShown.ToArray())
            ' The calendar's appointments are read by reflection from the form's private
            ' calendar-info field.
            Dim oInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo = frm.GetType().GetField("_UltraCalendarInfo1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            Dim oApp = oInfo.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment)().Single(Function(a) a.Subject = sTitle)
            ' The appointment's DataKey holds a KalendarInfo, whose ID_INT is the stored event's
            ' ID.
            Dim iID As Integer = CType(oApp.DataKey, KalendarInfo).ID_INT
            Dim oStored As New CRM_KalendarEvent(iID)
            Assert.Equal(sTitle, oStored.NASLOV)
            ' The stored start must equal the picked time exactly, so the date and time pickers'
            ' values were joined into one.
            Assert.Equal(dStart, oStored.DATUM_START)
            Assert.Equal(oTip.ID, oStored.KALENDAR_TIP_ID)
            Assert.Empty(MessageBoxesOf(Sub()
                Answering(Of frm_CRM_KalendarEvent)(Function(f)
                                                        ' Detalji opens the current appointment's card, and
                                                        ' Edit unlocks it before the times are moved two
                                                        ' days on.
                                                        C(f, "btnEdit").PerformClick()
                                                        SetTimes(f, dStart.AddDays(2))
                                                        C(f, "btnSave").PerformClick()
                                                        Return True
                                                    End Function, Sub() C(frm, "btnDetail").PerformClick())
                                        End Sub))
            ' A fresh read: start and stop have both moved two days, the one-hour length is kept
            ' and the title is unchanged.
            oStored = New CRM_KalendarEvent(iID)
            Assert.Equal(dStart.AddDays(2), oStored.DATUM_START)
            Assert.Equal(dStart.AddDays(2).AddHours(1), oStored.DATUM_STOP)
            Assert.Equal(sTitle, oStored.NASLOV)
            ' The calendar shows the moved times at once, without a reload.
            Assert.Equal(dStart.AddDays(2), oApp.StartDateTime)
            ' oApp is the object read before the edit, so its end time must have moved on it too.
            Assert.Equal(dStart.AddDays(2).AddHours(1), oApp.EndDateTime)
        End Using
    End Sub

    ''' <summary>
    ''' The event IDs listed now: the grid's DataSource taken as a DataTable, with KAL_ID read from
    ''' each row.
    ''' </summary>
    Private Shared Function CalendarIDs(ByVal frm As frm_CRM_Kalendar) As Integer()
        Dim dt As DataTable = CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).DataSource
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("KAL_ID"))).ToArray()
    End Function

    ' The calendar's filters apply: a user picked reloads the list with that user's events, and
    ' Traži with the event date ticked keeps the events of that period. The print asks for its
    ' grouping and shows the listed events, by user and date when asked so, with the filter.
    <Fact>
    Public Sub CalendarFiltersReloadTheListAndItsPrintShowsThem()
        Dim DL As New DAL_DB_KALENDAR(G_ConString)
        ' The other user is the seeded user named neaktivan. All events are placed 30 days ahead.
        Dim iOther As Integer = CInt(Scalar("SELECT USR_ID FROM USERS WHERE USER_NAME = 'neaktivan'"))
        Dim dDay As Date = Now.Date.AddDays(30)
        ' Stores a one-hour event for the given user and returns its ID.
        Dim NewEvent = Function(sTitle As String, dStart As Date, iUser As Integer) DL.KALENDAR_Insert(New CRM_KalendarEvent With {.NASLOV = sTitle, .DATUM_START = dStart, .DATUM_STOP = dStart.AddHours(1), .KOR_ID_DODJELJEN = iUser})
        Dim iMine As Integer = NewEvent("Moj sastanak", dDay.AddHours(9), 1)
        Dim iOthers As Integer = NewEvent("Tuđi sastanak", dDay.AddHours(11), iOther)
        ' iLater is 20 days after the others, so the date filter below leaves it out while the
        ' user filter keeps it.
        Dim iLater As Integer = NewEvent("Kasniji sastanak", dDay.AddDays(20), 1)
        Using frm As New frm_CRM_Kalendar
            frm.Show()
            Application.DoEvents()
            ' At first all three must be listed, possibly among others, so only a subset is
            ' checked.
            Assert.Subset(CalendarIDs(frm).ToHashSet(), {iMine, iOthers, iLater}.ToHashSet())
            C(frm, "cbKorisnik").Checked = True
            ' Ticking cbKorisnik and picking user 1 in the user list reloads the list with that
            ' user's events only.
            Assert.Empty(MessageBoxesOf(Sub() Answering(Of frm_BASE_UserList_1)(Function(f)
                                                                                      If f.grdItems.Rows.Count = 0 Then Return False
                                                                                      GridRowSelect(f.grdItems, 1, "USR_ID")
                                                                                      C(f, "btnChose").PerformClick()
                                                                                      Return True
                                                                                  End Function, Sub() C(frm, "btnListUsers").PerformClick())))
            Assert.Contains(iLater, CalendarIDs(frm))
            Assert.DoesNotContain(iOthers, CalendarIDs(frm))
            ' With the event date ticked and the period set to that one day, Traži keeps only
            ' iMine: iOthers belongs to another user, and iLater lies outside the period.
            C(frm, "cbDate").Checked = True
            C(frm, "dtStart").Value = dDay
            C(frm, "dtEnd").Value = dDay
            C(frm, "btnFind").PerformClick()
            Assert.Equal({iMine}, CalendarIDs(frm))

            ' An earlier event of the other user on the same day, added after the last load.
            ' Unticking the user filter and pressing Traži bring it in while the date filter is
            ' still on.
            NewEvent("Raniji sastanak", dDay.AddHours(7), iOther)
            C(frm, "cbKorisnik").Checked = False
            C(frm, "btnFind").PerformClick()
            Dim lRows As New List(Of String)
            ' The print options are answered with the date-and-user grouping. The inner answer
            ' reads the report's first data source, lets the viewer render, collects its cells
            ' that start with Datum and closes the report.
            Assert.Empty(MessageBoxesOf(Sub() Answering(Of frm_CRM_KalendarPrintOptions)(Function(f)
                                                                                               C(f, "btnDateKorisnik").PerformClick()
                                                                                               Return True
                                                                                           End Function, Sub() Answering(Of frm_BASE_Report)(Function(r)
                                                                                                                                                  Dim dt As DataTable = CType(C(r, "rptViewer"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value
                                                                                                                                                  lRows.AddRange(dt.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("KAL_NASLOV"))))
                                                                                                                                                  Application.DoEvents()
                                                                                                                                                  ' Takes the formatted text of the last cell of each
                                                                                                                                                  ' viewer grid row and keeps only texts starting with
                                                                                                                                                  ' Datum, the filter line.
                                                                                                                                                  lRows.AddRange(AllControls(r).OfType(Of DataGridView).SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)).Select(Function(x) CStr(x.Cells(x.Cells.Count - 1).FormattedValue)).Where(Function(s) s.StartsWith("Datum")))
                                                                                                                                                  r.Close()
                                                                                                                                                  Return True
                                                                                                                                              End Function, Sub() C(frm, "btnPrint").PerformClick()))))
            ' the administrator's event first, then the other user's in the order of their times; the viewer shows the filter
            Assert.Equal({"Moj sastanak", "Raniji sastanak", "Tuđi sastanak", "Datum događaja: " & DateToString(dDay) & " - " & DateToString(dDay)}, lRows.ToArray())
        End Using
    End Sub

    ' A reminder set on an event's card is stored as a reminder: it comes back among the due
    ' reminders, and the calendar shows it when "Podsjetnici" is ticked.
    <Fact>
    Public Sub ReminderSetOnTheEventComesBack()
        ' An event of a new type, five days ahead and assigned to user 1, opened on its card in
        ' edit mode.
        Dim oTip As New CRM_KalendarTip With {.NAZIV = "Poziv " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        oTip.Insert()
        Dim dStart As Date = Now.Date.AddDays(5).AddHours(10)
        Dim iID As Integer = New DAL_DB_KALENDAR(G_ConString).KALENDAR_Insert(New CRM_KalendarEvent With {.NASLOV = "Nazvati kupca", .DATUM_START = dStart, .DATUM_STOP = dStart.AddHours(1), .KOR_ID_DODJELJEN = 1, .KALENDAR_TIP_ID = oTip.ID})
        ' The reminder time is five minutes in the past, so it is already due when reminders are
        ' read with Now below.
        Dim dReminder As Date = Now.AddMinutes(-5)
        Using frm As New frm_CRM_KalendarEvent(New CRM_KalendarEvent(iID), CRM_KalendarEvent.ACTION.EDIT)
            frm.Show()
            ' The date-time dialog opened by the creator's reminder button gets the date and time
            ' and is confirmed.
            Answering(Of frm_HELP_DateTime_ENTER)(Function(f)
                                                      C(f, "dtReminder").Value = dReminder.Date
                                                      C(f, "dtpHour").Value = dReminder
                                                      C(f, "btnChose").PerformClick()
                                                      Return True
                                                  End Function, Sub() Click(C(frm, "btnAddRemKreator")))
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()))
        End Using
        Assert.True(New CRM_KalendarEvent(iID).IS_REMINDER)
        ' Reads the due reminders of user 1 up to Now; the event's ID must be among the rows of
        ' reminder type.
        Dim dtDue As DataTable = New DAL_DB_ZADACI(G_ConString).REMINDERS_GetALL(1, Now, False, 0).Tables(0)
        Assert.Contains(iID, dtDue.Rows.Cast(Of DataRow).Where(Function(r) CInt(r("TIP")) = TIP_KALENDAR.REMINDER).Select(Function(r) CInt(r("ID"))))
        Using frm As New frm_CRM_Kalendar
            frm.Show()
            Dim oInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo = frm.GetType().GetField("_UltraCalendarInfo1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            ' An appointment counts only if its key is of reminder type and carries this event's
            ' ID.
            Dim IsReminder = Function(a As Infragistics.Win.UltraWinSchedule.Appointment) CType(a.DataKey, KalendarInfo).TIP_ID = TIP_KALENDAR.REMINDER AndAlso CType(a.DataKey, KalendarInfo).ID_INT = iID
            ' Before chk_LoadReminders is ticked, the calendar holds no such appointment; ticking
            ' it must load them without a box.
            Assert.DoesNotContain(oInfo.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment), Function(a) IsReminder(a))
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "chk_LoadReminders").Checked = True))
            Assert.Contains(oInfo.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment), Function(a) IsReminder(a))
        End Using
    End Sub

    ' The calculator computes what is typed on the keyboard (Enter gives the result), F10 copies the
    ' result; closing only hides it, so the result is still there when it is shown again.
    <Fact>
    Public Sub CalculatorComputesAndKeepsItsResultWhenClosed()
        Using frm As New frm_BASE_Calculator
            frm.Show()
            Dim oCalc As Control = C(frm, "UltraCalculator1")
            ' Calls a control's protected On... method by reflection, the way a real key stroke
            ' would reach it.
            Dim Raise = Sub(oTarget As Control, sMethod As String, e As EventArgs) oTarget.GetType().GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oTarget, {e})
            ' The keys are typed with a comma as the decimal mark. After Enter, the display shows
            ' the result with a point: 12.5 + 3 = 15.5.
            For Each ch As Char In "12,5+3"
                Raise(oCalc, "OnKeyPress", New KeyPressEventArgs(ch))
            Next
            Raise(oCalc, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("15.5", oCalc.Text)
            ' F10 goes to the form, not to the calculator, and must put the result on the
            ' clipboard with a comma.
            Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.F10))
            Assert.Equal("15,5", Clipboard.GetText())
            ' Close must only hide the form: it stays undisposed and invisible, and when shown
            ' again it still displays 15.5.
            frm.Close()
            Assert.False(frm.IsDisposed)
            Assert.False(frm.Visible)
            frm.Show()
            Assert.Equal("15.5", oCalc.Text)
        End Using
    End Sub

    ' The company "..." on a contact's card in edit mode picks a partner from the partner list: the
    ' card shows it with "X" in place of "...", and the contact is stored linked to it.
    <Fact>
    Public Sub ContactCardLinksAPartnerPickedFromTheList()
        ' A partner with a unique name, and a contact with no mobile number that is opened in edit
        ' mode.
        Dim sPartner As String = "Veza " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = sPartner})
        Dim gID As Guid = NewContact("")
        Using frm As New frm_BASE_Contact_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Contact(gID), G_enumFormMode.EDIT_DATA)
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' The company list waits for rows, then picks the row
                                            ' with the partner's exact name.
                                            Answering(Of frm_BASE_CompanyList)(Function(f)
                                                                                   Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(f, "grdItems")
                                                                                   If grd.Rows.Count = 0 Then Return False
                                                                                   grd.ActiveRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(GetValue(r, "CompanyName")) = sPartner)
                                                                                   C(f, "btnChose").PerformClick()
                                                                                   Return True
                                                                               End Function, Sub() C(frm, "btnListComp").PerformClick())
                                        End Sub))
            ' The card must show the partner's name, the X button to remove it, and no longer the
            ' list button.
            Assert.Equal(sPartner, C(frm, "lblCompany").Text)
            Assert.True(C(frm, "btnDeleteCompany").Visible)
            Assert.False(C(frm, "btnListComp").Visible)
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()))
        End Using
        Dim o As New BASE_Contact(gID)
        ' The stored contact points to the partner and is no longer marked private.
        Assert.Equal(iID, o.CompanyID)
        Assert.False(o.IS_PRIVATE)
    End Sub

    ' A contact's card with an OIB still checks its e-mail: a malformed address is refused and not
    ' stored, a right one is stored with the OIB.
    <Fact>
    Public Sub ContactCardWithAnOibStillChecksTheEmail()
        Dim gID As Guid = NewContact("")
        Using frm As New frm_BASE_Contact_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Contact(gID), G_enumFormMode.EDIT_DATA)
            ' An OIB is filled in along with a malformed e-mail. The save must still be refused
            ' with one Info box and leave the stored e-mail empty.
            C(frm, "txtOIB").Text = "12345678903"
            C(frm, "txtMail").Text = "nije-adresa"
            Assert.Equal({"Info"}, MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()).ToArray())
            Assert.Equal("", New BASE_Contact(gID).Email.Trim)
            ' With a well-formed address the save goes through without a box, and both values are
            ' stored.
            C(frm, "txtMail").Text = "ana@firma.example"
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()))
        End Using
        Dim o As New BASE_Contact(gID)
        Assert.Equal("12345678903", o.OIB)
        Assert.Equal("ana@firma.example", o.Email)
    End Sub

    ' A town and a birth place picked from the same list of towns on a contact's card keep their own
    ' values, and a country picked leaves the citizenship (the same list of countries) empty; all are
    ' stored so.
    <Fact>
    Public Sub ContactCardKeepsTownAndBirthPlaceApart()
        AutoCompleteCityZipCountry()
        Dim gID As Guid = NewContact("")
        Using frm As New frm_BASE_Contact_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Contact(gID), G_enumFormMode.EDIT_DATA)
            ' Birth place and town are set to different towns from the same list, and only the
            ' country is set. Each combo must keep its own value.
            C(frm, "cmbBirthdayPlace").Value = "Zagreb"
            C(frm, "cmbTown").Value = "Split"
            C(frm, "cmbState").Value = "Hrvatska"
            Assert.Equal("Zagreb", C(frm, "cmbBirthdayPlace").Text)
            Assert.Equal("", C(frm, "cmbCitizenship").Text)
            Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnSave").PerformClick()))
        End Using
        Dim o As New BASE_Contact(gID)
        Assert.Equal("Split", o.Town)
        Assert.Equal("Zagreb", o.BirthdayPlace)
        Assert.Equal("Hrvatska", o.Country)
        Assert.Equal("", o.Citizenship)
    End Sub

    ' Right after a login through the login page, with no partner or user card opened yet, a new
    ' contact's card lists the towns (also as birth places) and the countries (also as citizenships).
    <Fact>
    Public Sub ContactCardListsTownsAndCountriesRightAfterTheLogin()
        ' The cached town, ZIP and country lists are cleared, so the card can only show what the
        ' login itself loads.
        G_acscCity = Nothing : G_acscZIP = Nothing : G_acscCountry = Nothing : G_ZIP_view = Nothing : G_Country_view = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
                                        ' The login page is driven with the seeded admin
                                        ' credentials and must log in without a box.
                                        Using frm As New frm_Login(False)
                                            frm.Show()
                                            C(frm, "txtUserName").Text = "admin"
                                            C(frm, "txtPassword").Text = "admin"
                                            C(frm, "btnOK").PerformClick()
                                        End Using
                                    End Sub))
        Assert.True(G_IsLogged)
        Using frm As New frm_BASE_Contact_FOOL(False)
            frm.Show()
            frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
            ' Lists the display texts of an editor combo's items.
            Dim Shown = Function(sCombo As String) CType(C(frm, sCombo), Infragistics.Win.UltraWinEditors.UltraComboEditor).Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText).ToList()
            Assert.Contains("Split", Shown("cmbTown"))
            Assert.Contains("Split", Shown("cmbBirthdayPlace"))
            Assert.Contains("21000", Shown("cmbZIP"))
            Assert.Contains("Hrvatska", Shown("cmbState"))
            Assert.Contains("Hrvatska", Shown("cmbCitizenship"))
        End Using
    End Sub

    ' "Provjera OIB-a" on a partner's card, "Sudski registar": a malformed OIB is refused; a
    ' registered one is asked of the court register (its stand-in on 127.0.0.1, at the program's
    ' setting) and, on the user's OK, fills name, street, town and e-mail (left empty for a company
    ' the register knows no e-mail of). "CRM" hands the partner
    ' to the launcher's CRM options (G_BASE_EVENTS).
    <Fact>
    Public Sub PartnerCardChecksItsOibInTheCourtRegisterAndOpensCrm()
        ' As in the SMS test: a unique journal, a free loopback port, and a stub service that is
        ' built when missing and started with the port and journal.
        Dim sJournal As String = Path.Combine(Path.GetTempPath(), "sudreg_" & Guid.NewGuid().ToString("N") & ".log")
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        Dim iPort As Integer = CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()
        Dim sService As String = Path.Combine(StartDatabase.Root(), "stubs", "CompanyRegisters")
        If Not Directory.Exists(Path.Combine(sService, "bin")) Then Process.Start(New ProcessStartInfo("dotnet", "build """ & sService & """") With {.UseShellExecute = False}).WaitForExit()
        Dim sDll As String = Directory.GetFiles(Path.Combine(sService, "bin"), "CompanyRegisters.dll", SearchOption.AllDirectories).First()
        ' The register's URL setting is read through the program's settings by reflection and
        ' restored in the Finally.
        Dim oSettings = GetType(frm_BASE_Calculator).Assembly.GetType("DRATATO.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim sUrl As String = oSettings("DRATATO_SudskiRegistar_Url")
        ' A partner with a unique name, opened on its card in edit mode.
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Provjera " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Using pService As Process = Process.Start(New ProcessStartInfo("dotnet", """" & sDll & """ " & iPort & " """ & sJournal & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                pService.StandardOutput.ReadLine()
                oSettings("DRATATO_SudskiRegistar_Url") = "http://127.0.0.1:" & iPort & "/sudreg"
                Using frm As New frm_BASE_Company_FOOL(False)
                    frm.Show()
                    frm.LoadData(New BASE_Company(iID), G_enumFormMode.EDIT_DATA)
                    ' Check types the OIB, presses the check button and returns the boxes shown.
                    ' The chooser's row with ID 2 is started, and the text dialog it opens is
                    ' confirmed unchanged, which is the user's OK to take over the register's
                    ' data.
                    Dim Check = Function(sOIB As String) As List(Of String)
                                    C(frm, "txtOIB").Text = sOIB
                                    Return MessageBoxesOf(Sub()
                                                              Answering(Of frm_BASE_ChoseFORM)(Function(f)
                                                                                                   Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(f, "grdItems")
                                                                                                   If grd.Rows.Count = 0 Then Return False
                                                                                                   GridRowSelect(grd, 2, "ID")
                                                                                                   f.StartActiveRowOption()
                                                                                                   Return True
                                                                                               End Function,
                                                              Sub() Answering(Of frm_HELP_EditTxt_ORIG)(Function(f)
                                                                                                            C(f, "btnChose").PerformClick()
                                                                                                            Return True
                                                                                                        End Function, Sub() C(frm, "btnCheckCompany").PerformClick()))
                                                          End Sub)
                                End Function
                    ' A malformed OIB ends with one Info box; registered OIBs fill the card
                    ' without any box.
                    Assert.Equal({"Info"}, Check("1234567890").ToArray())
                    Assert.Empty(Check("12345678903"))
                    Assert.Equal("Kvarner servis d.o.o.", C(frm, "txtCompanyName").Text)
                    Assert.Equal("Riva 4 a", C(frm, "txtStreet").Text)
                    Assert.Equal("Rijeka", C(frm, "cmbTown").Text)
                    Assert.Equal("info@kvarner-servis.hr", C(frm, "txtMail").Text)
                    ' The journal shows the register was asked with the OIB as identifikator.
                    Assert.Contains("identifikator=12345678903", File.ReadAllText(sJournal))
                    ' The second registered OIB must replace the name and leave the e-mail empty
                    ' rather than keep the first company's address.
                    Assert.Empty(Check("94577403194"))
                    Assert.Equal("Brod obrt", C(frm, "txtCompanyName").Text)
                    Assert.Equal("", C(frm, "txtMail").Text)
                    Dim iCRM As Integer = 0
                    ' A fresh events object whose ShowCompany_CRM_Options handler notes the
                    ' company ID it receives; the CRM button must pass this partner's ID.
                    G_BASE_EVENTS = New cls_BaseEvents
                    AddHandler G_BASE_EVENTS.ShowCompany_CRM_Options, Sub(iCompany, sName, sOIB) iCRM = iCompany
                    Assert.Empty(MessageBoxesOf(Sub() C(frm, "btnCRM").PerformClick()))
                    Assert.Equal(iID, iCRM)
                End Using
            Finally
                oSettings("DRATATO_SudskiRegistar_Url") = sUrl
                G_BASE_EVENTS = Nothing
                pService.Kill()
                File.Delete(sJournal)
            End Try
        End Using
    End Sub

End Class

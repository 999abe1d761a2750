' Drives the campaign forms of the program end to end against the database of the StartDatabase
' fixture. The constructor points the global connection at that database and sets logged user 1
' and a licence that registers the campaigns module. Forms are shown, their controls reached
' through Find by name, and their buttons clicked with PerformClick. Modal dialogs that the code
' under test opens are answered by WhenShown, whose timer ticks run inside the dialog's message
' loop. Database actions go through RunAction and the program's DB dialog, and dialog failures
' gathered in m_DialogErrors are asserted empty after each driven flow.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The campaigns program behind the licence check (the test sets IS_Campaigns_Registered, as the
''' splash does after a good check): campaigns written through the campaign card, their items, status
''' history and user rights, and address labels for chosen partners.
''' </summary>
Public Class CampaignTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        G_ConString = oDB.ConnString
        ' m_DialogErrors is Shared, so it is cleared here; xUnit builds a new class instance for
        ' each test.
        m_DialogErrors.Clear()
        G_Postavke_LOCAL = New BASE_Postavke_Local
        ' User 1 is the logged user, which is why a campaign saved on the card is later expected
        ' to have UserAssignedID 1.
        G_Korisnik_Logged = New BASE_User(1)
        G_AllUsers = Nothing
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Campaigns_Registered = True}
    End Sub

    Private Shared Function RunAction(ByVal iAction As SOLROMEX.BW, ByVal oArg As Object) As SOLROMEX.frm_BASE_DB_Get
        Dim frm As New SOLROMEX.frm_BASE_DB_Get
        ' ShowDialog blocks until the DB dialog ends its action and closes itself; the form is
        ' returned so the caller can read isOK and m_bw_ErrMess.
        frm.SetAction(iAction, oArg)
        frm.ShowDialog()
        Return frm
    End Function

    Private Function NewCompany(ByVal sName As String, ByVal sCity As String) As Integer
        Dim o As New BASE_Company
        o.CompanyName = sName
        o.ADDRES_STREET = "Ilica 1"
        o.ADDRESS_CITY = sCity
        o.ADDRES_POSTALCODE = "10000"
        ' Returns the ID the DAL reports for the company. Street and postal code are the same for
        ' every company and only the city varies, which later asserts rely on.
        Return New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(o)
    End Function

    ''' <summary>
    ''' Runs act on the first open form of type T once it is shown as a modal dialog (the code under test opens it).
    ''' </summary>
    Private Shared Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        ' Ticks run on the UI thread inside the modal loop of the dialog opened after this call,
        ' so WhenShown must be called before the click that opens that dialog.
        Dim tmr As New Timer With {.Interval = 50}
        Dim iTries As Integer = 0
        AddHandler tmr.Tick, Sub()
                                 ' the dialog must be the top form (its own wait dialogs closed)
                                 If Application.OpenForms.Count = 0 Then Exit Sub
                                 ' Only the last form in OpenForms is examined; any other form on
                                 ' top makes the tick wait.
                                 Dim frm As T = TryCast(Application.OpenForms(Application.OpenForms.Count - 1), T)
                                 If frm Is Nothing OrElse Not frm.Visible OrElse Not frm.Modal OrElse frm.GetType.Name = "frm_BASE_DB_Get" Then Exit Sub
                                 ' Stopped before act runs, so ticks cannot re-enter it while it
                                 ' works.
                                 tmr.Stop()
                                 Try
                                     act(frm)
                                     tmr.Dispose()
                                 Catch ex As Exception
                                     ' a busy machine may show the dialog before its rows: try again for up to 5 s
                                     iTries += 1
                                     ' 100 tries at 50 ms each give the 5000 ms limit.
                                     If iTries < 100 Then
                                         tmr.Start()
                                     Else
                                         tmr.Dispose()
                                         m_DialogErrors.Add(GetType(T).Name & ": " & ex.Message)
                                         ' Cancelling the dialog lets the blocked ShowDialog in
                                         ' the code under test return, so the test goes on to fail
                                         ' on m_DialogErrors instead of hanging.
                                         frm.DialogResult = DialogResult.Cancel
                                     End If
                                 End Try
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Shared because the Shared helpers WhenShown and AddPartners write and check it.
    ''' </summary>
    Private Shared ReadOnly m_DialogErrors As New List(Of String)

    ' A campaign written on the card is inserted and read back; an item added to it gets a status, which goes to its history.
    <Fact>
    Public Sub CampaignCreatedOnTheCardIsReadBack()
        ' A random suffix keeps names unique when tests run many times against the same database.
        Dim sName As String = "Kampanja " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iID As Integer
        Using frm As New SOLROMEX.frm_CAMP_Campaign
            frm.LoadData(frm.m_Campaign)
            frm.Show()
            ' Values are typed into the card's named controls and saved through its own button,
            ' the same path a user takes.
            Find(Of TextBox)(frm, "txtNaziv").Text = sName
            Find(Of TextBox)(frm, "txtOpis").Text = "Proljetna akcija"
            Find(Of DateTimePicker)(frm, "dtpStart").Value = New Date(2026, 3, 1)
            Find(Of DateTimePicker)(frm, "dtpEnd").Value = New Date(2026, 5, 31)
            Find(Of Button)(frm, "btnSave").PerformClick()
            ' After a save the card holds the new ID, reports a change and enables the items
            ' panel.
            iID = frm.m_Campaign.Campaign_ID
            Assert.True(frm.IsChanged)
            Assert.True(Find(Of Panel)(frm, "pnlItems").Enabled)
        End Using
        Assert.True(iID > 0)

        ' A new object for the ID reads the campaign back from the database, not from the card.
        Dim oRead As New SOLROMEX.CAMP_Campaign(iID)
        Assert.Equal(sName, oRead.Campaign_Title)
        Assert.Equal("Proljetna akcija", oRead.Description)
        Assert.Equal(New Date(2026, 3, 1), oRead.Date_Start)
        Assert.Equal(New Date(2026, 5, 31), oRead.Date_End)
        Assert.Equal(1, oRead.UserAssignedID)
        Assert.True(oRead.Active)
        Assert.Equal(0, oRead.dtItems.Rows.Count)

        ' An item for a company, then a status set on the card: the item shows it and its history holds it.
        Dim iCompany As Integer = NewCompany("Partner " & Guid.NewGuid().ToString("N").Substring(0, 8), "Split")
        ' The item is written through the DB dialog's CAMP_INSERT_ITEMS action, as the program
        ' writes items.
        Dim frmAdd = RunAction(SOLROMEX.BW.CAMP_INSERT_ITEMS, New List(Of SOLROMEX.CAMP_CampaignItem) From {New SOLROMEX.CAMP_CampaignItem With {.Campaign_ID = iID, .Company_ID = iCompany}})
        Assert.True(frmAdd.isOK, frmAdd.m_bw_ErrMess)
        Dim oStatus As New SOLROMEX.CAMP_Status With {.NAZIV = "Nazvan " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        oStatus.Insert()
        SOLROMEX.mod_Global.G_CampaignStatuses = Nothing ' statuses are read again, as after the launcher's settings reload
        Using frm As New SOLROMEX.frm_CAMP_Campaign
            ' The card is loaded from a fresh read, so its grid already holds the inserted item.
            frm.LoadData(New SOLROMEX.CAMP_Campaign(iID))
            frm.Show()
            Dim grd As UltraGrid = Find(Of UltraGrid)(frm, "grdItems")
            Assert.Equal(1, grd.Rows.Count)
            ' The status applies to the active row, so a row is made active before the status is
            ' picked and set.
            grd.ActiveRow = grd.Rows(0)
            Find(Of ComboBox)(frm, "cmbStatus").SelectedValue = oStatus.ID
            Find(Of Button)(frm, "btnSetStatus").PerformClick()
        End Using
        Dim oAgain As New SOLROMEX.CAMP_Campaign(iID)
        ' STATUS_NAME and ADDRESS_CITY come back on the item row together with the campaign.
        Assert.Equal(oStatus.NAZIV, oAgain.dtItems.Rows(0)("STATUS_NAME"))
        Assert.Equal("Split", oAgain.dtItems.Rows(0)("ADDRESS_CITY"))
        Dim oItem As New SOLROMEX.CAMP_CampaignItem With {.CC_ID = CInt(oAgain.dtItems.Rows(0)("CC_ID"))}
        Dim dtHistory As DataTable = oItem.GetHistory()
        ' One status set gives exactly one history row.
        Assert.Equal(1, dtHistory.Rows.Count)
        Assert.Equal(oStatus.NAZIV, dtHistory.Rows(0)("STATUS_NAME"))
    End Sub

    ' A missing campaign is refused by the DB dialog; a user who is neither responsible nor listed cannot view a campaign until given the right.
    <Fact>
    Public Sub MissingCampaignAndUserRights()
        ' The ID is one the test database is expected not to have; the dialog fails and its
        ' message contains "ne postoji".
        Dim frmGet = RunAction(SOLROMEX.BW.CAMP_GET_by_ID, 987654)
        Assert.False(frmGet.isOK)
        Assert.Contains("ne postoji", frmGet.m_bw_ErrMess)

        Dim oCampaign As New SOLROMEX.CAMP_Campaign With {.Campaign_Title = "Tajna " & Guid.NewGuid().ToString("N").Substring(0, 8), .UserAssignedID = 1, .Active = True, .Date_Start = Today, .Date_End = Today}
        ' The insert fills oCampaign.Campaign_ID, which the right created below refers to.
        Dim frmIns = RunAction(SOLROMEX.BW.CAMP_INSERT, oCampaign)
        Assert.True(frmIns.isOK, frmIns.m_bw_ErrMess)

        Dim oUser As New BASE_User
        oUser.username = "k" & Guid.NewGuid().ToString("N").Substring(0, 10)
        oUser.password = "Tajna1"
        oUser.FIRST_NAME = "Iva"
        oUser.LAST_NAME = "Ivić"
        oUser.USR_IS_ACTIVE = True
        Dim iUser As Integer = New DAL_DB_BASE_MODUL(G_ConString).InsertOrUpdateUser(oUser)
        ' The new user neither is the responsible user (1) nor appears on the campaign.
        G_Korisnik_Logged = New BASE_User(iUser)
        Assert.False(oCampaign.CanUserLoggedView())
        Assert.False(oCampaign.CanUserLoggedAdministrate())

        ' A right with CanAdministrate False is expected to give viewing only.
        Dim oRight As New SOLROMEX.CAMP_UrerRight With {.CAMPAIGN_ID = oCampaign.Campaign_ID, .USER_ID = iUser, .CanAdministrate = False}
        Assert.True(RunAction(SOLROMEX.BW.CAMP_USER_INSERT, oRight).isOK)
        ' Read again so dtUsers holds the right just inserted.
        Dim oRead As New SOLROMEX.CAMP_Campaign(oCampaign.Campaign_ID)
        Assert.True(oRead.CanUserLoggedView())
        Assert.False(oRead.CanUserLoggedAdministrate())
        Assert.Equal("Iva Ivić", oRead.dtUsers.Rows(0)("USER_NAZIV"))
    End Sub

    ' The campaign list of a user shows only the campaigns he is responsible for or listed on.
    <Fact>
    Public Sub CampaignListIsFilteredByUser()
        Dim sName As String = "Lista " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim oCampaign As New SOLROMEX.CAMP_Campaign With {.Campaign_Title = sName, .UserAssignedID = 1, .Active = True, .Date_Start = Today, .Date_End = Today}
        oCampaign.Insert()
        Dim fAll As New BASE_FILTER With {.INDEX = 1}
        ' The first list uses INDEX 1 and no user; the second uses INDEX 0 with user 987, who is
        ' responsible for none of these campaigns, and opens in picker form.
        Dim fOther As New BASE_FILTER With {.INDEX = 0, .KorisnikID = 987}
        Using frm As New SOLROMEX.frm_CAMP_CampaignsList(fAll, False)
            frm.Show()
            Assert.Contains(sName, Find(Of UltraGrid)(frm, "grdStavke").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("CMP_NAME").Value)))
        End Using
        Using frm As New SOLROMEX.frm_CAMP_CampaignsList(fOther, True)
            frm.Show()
            Assert.DoesNotContain(sName, Find(Of UltraGrid)(frm, "grdStavke").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("CMP_NAME").Value)))
        End Using
    End Sub

    ''' <summary>
    ''' Adds the given partners to a label or envelope form of the program through its own add button:
    ''' the source dialog answers "Firme", the partner list chooses them.
    ''' </summary>
    Private Shared Sub AddPartners(ByVal frm As Form, ByVal ParamArray names() As String)
        ' Both handlers are queued before btnAdd in the order the dialogs appear; each timer waits
        ' for its own type, so one click drives both.
        WhenShown(Of SOLROMEX.frm_ALATI_ChoseOption)(Sub(f) Find(Of Button)(f, "btnFirme").PerformClick())
        WhenShown(Of frm_BASE_CompanyList)(Sub(f)
                                               Dim grd As UltraGrid = Find(Of UltraGrid)(f, "grdItems")
                                               ' Rows are matched by CompanyName. If a name is not
                                               ' listed yet, lRows(0) throws and WhenShown tries
                                               ' again.
                                               Dim lRows = grd.Rows.Cast(Of UltraGridRow).Where(Function(r) names.Contains(CStr(r.Cells("CompanyName").Value))).ToList()
                                               ' The first match becomes the active row and every
                                               ' match is selected before btnChose.
                                               grd.ActiveRow = lRows(0)
                                               lRows.ForEach(Sub(r) r.Selected = True)
                                               Find(Of Button)(f, "btnChose").PerformClick()
                                           End Sub)
        Find(Of Button)(frm, "btnAdd").PerformClick()
        ' Fails if a handler gave up after its retries.
        Assert.Empty(m_DialogErrors)
    End Sub

    Private Shared Function LabelNames(ByVal frm As Form) As List(Of String)
        ' Reads the NAZIV column of every row of the form's label grid.
        Return Find(Of UltraGrid)(frm, "grdItems").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NAZIV").Value)).ToList()
    End Function

    ' Address labels and envelopes for partners chosen through the program's own dialogs.
    <Fact>
    Public Sub LabelsAndEnvelopesForChosenPartners()
        Dim sA As String = "Adresat " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sB As String = "Primatelj " & Guid.NewGuid().ToString("N").Substring(0, 8)
        NewCompany(sA, "Osijek")
        NewCompany(sB, "Rijeka")
        Using frm As New SOLROMEX.frm_ALATI_Naljepnice_2_4
            frm.Show()
            ' Two chosen partners must give exactly two label rows.
            AddPartners(frm, sA, sB)
            Dim lNames As List(Of String) = LabelNames(frm)
            Assert.Equal(2, lNames.Count)
            Assert.Contains(sA, lNames)
            Assert.Contains(sB, lNames)
        End Using
        Using frm As New SOLROMEX.frm_ALATI_Omotnice
            frm.Show()
            AddPartners(frm, sB)
            ' The envelope form gets only the one partner added to it.
            Assert.Equal({sB}, LabelNames(frm))
        End Using
    End Sub

    ' Labels for the items of a campaign: the source dialog answers "Kampanje", the campaign list and the campaign's item list choose.
    <Fact>
    Public Sub LabelsForTheItemsOfACampaign()
        Dim sA As String = "Član " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sCampaign As String = "Naljepnice " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iCompany As Integer = NewCompany(sA, "Zadar")
        Dim oCampaign As New SOLROMEX.CAMP_Campaign With {.Campaign_Title = sCampaign, .UserAssignedID = 1, .Active = True, .Date_Start = Today, .Date_End = Today}
        oCampaign.Insert()
        ' A single item for the new company, written through the DB dialog.
        Assert.True(RunAction(SOLROMEX.BW.CAMP_INSERT_ITEMS, {New SOLROMEX.CAMP_CampaignItem With {.Campaign_ID = oCampaign.Campaign_ID, .Company_ID = iCompany}}.ToList()).isOK)

        Using frm As New SOLROMEX.frm_ALATI_Naljepnice_3_7
            frm.Show()
            ' Three handlers for the three dialogs that one btnAdd click opens in turn: source
            ' choice, campaign picker, item list.
            WhenShown(Of SOLROMEX.frm_ALATI_ChoseOption)(Sub(f) Find(Of Button)(f, "btnKampanje").PerformClick())
            WhenShown(Of SOLROMEX.frm_CAMP_CampaignsList)(Sub(f)
                                                              Dim grd As UltraGrid = Find(Of UltraGrid)(f, "grdStavke")
                                                              grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("CMP_NAME").Value) = sCampaign)
                                                              Find(Of Button)(f, "btnChose").PerformClick()
                                                          End Sub)
            WhenShown(Of SOLROMEX.frm_CAMP_CampaignItemList)(Sub(f)
                                                                 ' Select-all takes every item of the campaign, here
                                                                 ' only one.
                                                                 Find(Of CheckBox)(f, "cbSelectAll").Checked = True
                                                                 Find(Of Button)(f, "btnChose").PerformClick()
                                                             End Sub)
            Find(Of Button)(frm, "btnAdd").PerformClick()
            Assert.Empty(m_DialogErrors)
            Assert.Equal({sA}, LabelNames(frm))
            ' "Ilica 1" is the street NewCompany gives every company.
            Assert.Equal("Ilica 1", CStr(Find(Of UltraGrid)(frm, "grdItems").Rows(0).Cells("ADRESA").Value))
        End Using
    End Sub

    ' The campaign report (per item) renders through the report stand-in: the PDF names the campaign and its partners.
    <Fact>
    Public Sub CampaignReportNamesItsPartners()
        Dim sA As String = "Kupac " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sB As String = "Dobavljac " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sCampaign As String = "Izvjestaj " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' the own company of the installation (DB_SETTINGS.COMPANY_ID), loaded as the splash loads the settings
        Dim iOwn As Integer = NewCompany("Vlastita " & Guid.NewGuid().ToString("N").Substring(0, 8), "Zagreb")
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            ' The UPDATE has no WHERE, so every DB_SETTINGS row gets this company.
            Using oCmd As New SqlCommand("UPDATE DB_SETTINGS SET COMPANY_ID = @p0", oConn)
                oCmd.Parameters.AddWithValue("@p0", iOwn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
        ' A new settings object reads DB_SETTINGS again, so COMPANY reflects the update.
        G_Postavke_DB = New BASE_Postavke_System
        Assert.Equal(iOwn, G_Postavke_DB.COMPANY.Company_ID)
        Dim oCampaign As New SOLROMEX.CAMP_Campaign With {.Campaign_Title = sCampaign, .UserAssignedID = 1, .Active = True, .Date_Start = Today, .Date_End = Today}
        oCampaign.Insert()
        ' Two companies in different cities become two items of the campaign.
        Dim lItems = {NewCompany(sA, "Pula"), NewCompany(sB, "Karlovac")}.Select(Function(i) New SOLROMEX.CAMP_CampaignItem With {.Campaign_ID = oCampaign.Campaign_ID, .Company_ID = i}).ToList()
        Assert.True(RunAction(SOLROMEX.BW.CAMP_INSERT_ITEMS, lItems).isOK)
        ' Refresh reads the campaign again so its items include the two just inserted.
        oCampaign.Refresh()

        ' A unique file name in the temp folder keeps runs from overwriting each other.
        Dim sPdf As String = Path.Combine(Path.GetTempPath(), "kampanja_" & Guid.NewGuid().ToString("N") & ".pdf")
        Using frm As New SOLROMEX.frm_CAMP_Report
            Dim rv As Microsoft.Reporting.WinForms.ReportViewer = Find(Of Microsoft.Reporting.WinForms.ReportViewer)(frm, "rptViewer")
            frm.ISPIS_Kampanja_Group_Single(rv.LocalReport, oCampaign)
            Dim sMime As String = Nothing, sEnc As String = Nothing, sExt As String = Nothing
            Dim aStreams As String() = Nothing
            Dim aWarn As Microsoft.Reporting.WinForms.Warning() = Nothing
            ' Renders the report built by ISPIS_Kampanja_Group_Single to PDF bytes and writes them
            ' to the file.
            File.WriteAllBytes(sPdf, rv.LocalReport.Render("PDF", Nothing, sMime, sEnc, sExt, aStreams, aWarn))
        End Using
        ' The PDF's text is read from the standard output of pdftotext, which the "-" argument
        ' selects.
        Dim psi As New ProcessStartInfo("pdftotext", sPdf & " -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim sText As String
        Using p As Process = Process.Start(psi)
            sText = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
        Assert.Contains(sCampaign, sText)
        Assert.Contains(sA, sText)
        Assert.Contains(sB, sText)
        ' Karlovac, the city of the second partner, must appear in the report's text.
        Assert.Contains("Karlovac", sText)
    End Sub

    ' The campaign list as its main window docks it: Nova, Otvori and Izbriši stand beside the grid, not under it.
    <Fact>
    Public Sub CampaignListButtonsStandBesideItsGrid()
        Using frm As New SOLROMEX.frm_Main_Campaign
            frm.Show()
            ' With user 1 logged in, the list is docked to fill the window; each button must lie
            ' inside its client area and must not overlap the grid.
            frm.ShowPage("KAMPANJE")
            Dim fList As Form = frm.MdiChildren.First(Function(f) TypeOf f Is SOLROMEX.frm_CAMP_CampaignsList)
            Dim grd As UltraGrid = Find(Of UltraGrid)(fList, "grdStavke")
            For Each sButton As String In {"btnNew", "btnOpen", "btnDelete"}
                Dim btn As Button = Find(Of Button)(fList, sButton)
                Assert.False(btn.Bounds.IntersectsWith(grd.Bounds), sButton)
                Assert.True(fList.ClientRectangle.Contains(btn.Bounds), sButton)
            Next
            ' Lets Dispose close the window without the exit prompt.
            frm.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ' The main window of a logged user: the welcome page as MDI background; every menu page opens.
    <Fact>
    Public Sub MainWindowOpensEveryPage()
        Using frm As New SOLROMEX.frm_Main_Campaign
            frm.Show()
            ' The welcome page is already there because the constructor ran StartAplication for
            ' the logged user.
            Assert.Contains(frm.MdiChildren, Function(f) TypeOf f Is SOLROMEX.frm_CAMP_WELCOME)

            frm.ShowPage("KAMPANJE")
            Assert.Contains(frm.MdiChildren, Function(f) TypeOf f Is SOLROMEX.frm_CAMP_CampaignsList)
            Dim lOpened As New List(Of String)
            For Each sPage As String In {"NOVA_KAMPANJA", "POVIJEST", "IZVJESTAJ", "ALATI", "O_PROGRAMU"}
                ' One handler per page, queued before ShowPage, closes whatever modal form is
                ' topmost. For POVIJEST and IZVJESTAJ that is the campaign picker, and closing it
                ' cancels the page, so the list appears twice in lOpened.
                WhenShown(Of Form)(Sub(f)
                                       lOpened.Add(f.GetType().Name)
                                       f.Close()
                                   End Sub)
                frm.ShowPage(sPage)
            Next
            Assert.Empty(m_DialogErrors)
            Assert.Equal({"frm_CAMP_Campaign", "frm_CAMP_CampaignsList", "frm_CAMP_CampaignsList", "frm_ALATI_CHOSE", "frm_BASE_about"}, lOpened)
            frm.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ''' <summary>
    ''' Every page of the main window's side bar (keys read from the window, ODJAVA last, IZLAZ left to
    ''' the window's own exit) opens in turn, as a user goes through them: the new campaign's card is
    ''' saved under a name, so the campaign pickers of history and report have it to choose, and the item
    ''' list and report they open are closed; every other dialog is closed once on screen; docked pages
    ''' are disposed before the next. Any message box, unhandled exception or step over 30 s is a fault.
    ''' </summary>
    <Fact>
    Public Sub MainWindowOpensEveryPageOfItsMenuWithoutAFault()
        Dim lFaults As New List(Of String)
        Dim sCurrent As String = ""
        Dim dStart As Date = Now
        Dim sName As String = "Menu " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim lDialogs As New List(Of String)
        ' Records each unhandled UI-thread exception under the key being tried.
        Dim oUnhandled As Threading.ThreadExceptionEventHandler = Sub(o, e) lFaults.Add(sCurrent & ": unhandled " & e.Exception.GetType().Name & " " & e.Exception.Message)
        Dim All As Func(Of Control, IEnumerable(Of Control)) = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
        Dim tmr As New Timer With {.Interval = 150}
        ' A click in the handler can start a nested modal loop whose ticks would call the handler
        ' again; bBusy makes those ticks return at once.
        Dim bBusy As Boolean = False
        AddHandler tmr.Tick, Sub()
                                 If bBusy Then Exit Sub
                                 ' The last visible modal form in OpenForms is taken as the one on
                                 ' screen.
                                 Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                 If f Is Nothing OrElse f.GetType().Name = "frm_BASE_DB_Get" Then Exit Sub
                                 bBusy = True
                                 Try
                                     If f.GetType().Name.Contains("MessageBox") Then
                                         ' Message boxes are recognised by type name; their text
                                         ' is read from a private field named msgbox_text when it
                                         ' exists, and the box is closed so the page can go on.
                                         Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                         lFaults.Add(sCurrent & ": " & f.Text & If(fi Is Nothing, "", " """ & CStr(fi.GetValue(f)) & """"))
                                         f.Close()
                                     ElseIf Now.Subtract(dStart).TotalSeconds >= 30 Then
                                         lFaults.Add(sCurrent & ": " & f.GetType().Name & " still open after 30 s")
                                         f.Close()
                                     ElseIf TypeOf f Is SOLROMEX.frm_CAMP_Campaign AndAlso Not lDialogs.Contains(f.GetType().Name) Then
                                         lDialogs.Add(f.GetType().Name)
                                         Find(Of TextBox)(f, "txtNaziv").Text = sName
                                         Find(Of Button)(f, "btnSave").PerformClick()
                                         f.Close()
                                     ElseIf TypeOf f Is SOLROMEX.frm_CAMP_CampaignsList Then
                                         ' Until its list has loaded the saved campaign, the next tick looks again (the 30 s check ends the wait).
                                         Dim grd As UltraGrid = Find(Of UltraGrid)(f, "grdStavke")
                                         Dim oRow As UltraGridRow = grd.Rows.Cast(Of UltraGridRow).FirstOrDefault(Function(r) CStr(r.Cells("CMP_NAME").Value) = sName)
                                         ' Choosing the saved campaign lets POVIJEST and IZVJESTAJ
                                         ' go on to their item list and report, which the last
                                         ' branch then closes.
                                         If oRow IsNot Nothing Then
                                             lDialogs.Add(f.GetType().Name)
                                             grd.ActiveRow = oRow
                                             Find(Of Button)(f, "btnChose").PerformClick()
                                         End If
                                     Else
                                         lDialogs.Add(f.GetType().Name)
                                         f.Close()
                                     End If
                                 Finally
                                     bBusy = False
                                 End Try
                             End Sub
        AddHandler Application.ThreadException, oUnhandled
        Try
            Using frm As New SOLROMEX.frm_Main_Campaign
                frm.Show()
                tmr.Start()
                ' Keys come from every group of the bar, and IZLAZ is dropped. OrderBy on the
                ' Boolean moves ODJAVA (True) after all other keys and keeps their order, because
                ' OrderBy is stable.
                Dim lKeys As List(Of String) = Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(frm, "exBar").Groups.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup).
                    SelectMany(Function(g) g.Items.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem)).Select(Function(i) i.Key).
                    Where(Function(k) k <> "IZLAZ").OrderBy(Function(k) k = "ODJAVA").ToList()
                Assert.Contains("ODJAVA", lKeys)
                For Each sKey As String In lKeys
                    sCurrent = sKey
                    dStart = Now
                    ' A key counts as opened when a tick handled a dialog or a docked page other
                    ' than the welcome page is open; for WELLCOME the welcome page itself counts.
                    lDialogs.Clear()
                    frm.ShowPage(sKey)
                    Dim lPages As List(Of Form) = frm.MdiChildren.Where(Function(c) Not TypeOf c Is SOLROMEX.frm_CAMP_WELCOME).ToList()
                    If sKey = "WELLCOME" Then lPages = frm.MdiChildren.ToList()
                    If lDialogs.Count = 0 AndAlso lPages.Count = 0 Then lFaults.Add(sKey & ": nothing opened")
                    If Not frm.Enabled Then lFaults.Add(sKey & ": the main window is left disabled")
                    ' Docked pages are disposed so the next key opens fresh ones; after ODJAVA the
                    ' login page is kept for the check below.
                    If sKey <> "WELLCOME" AndAlso sKey <> "ODJAVA" Then lPages.ForEach(Sub(c) c.Dispose())
                    If sKey = "POVIJEST" Then Assert.Contains("frm_CAMP_CampaignItemList", lDialogs)
                    If sKey = "IZVJESTAJ" Then Assert.Contains("frm_CAMP_Report", lDialogs)
                Next
                ' Pending messages are processed so that last closes and ticks finish before the
                ' faults are checked.
                Application.DoEvents()
                Assert.True(lFaults.Count = 0, String.Join(" | ", lFaults))
                ' After ODJAVA, the login page must be an open child.
                Assert.NotNull(frm.GetIstance(GetType(frm_Login)))
                frm.var_IsFormCLOSE_OK = True
            End Using
        Finally
            tmr.Dispose()
            RemoveHandler Application.ThreadException, oUnhandled
        End Try
    End Sub
End Class

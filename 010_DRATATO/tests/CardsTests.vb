' Drives the partner card, CRM note, calendar type picker, calendar, work-hour entry, super-admin
' settings, bill print settings and touch number pad forms against the fixture's database, mostly
' by finding controls by name with C and clicking them. Each test seeds rows through the data
' layer or through raw SQL with Exec, runs the form inside MessageBoxesOf, and then rereads the
' database to see what the form wrote. The constructor sets the shared globals for the connection
' string, the logged user, and the local and database settings before any form is created. Most
' tests expect no message box at all; the super-admin check box test expects exactly one.
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' DRATATO's cards and settings screens against a fresh database (StartDatabase): the partner card,
''' CRM note, calendar event types, work hours, the super-admin settings view and the touch pad.
''' Each form is driven inside MessageBoxesOf (ShownBoxes), so a message box notes itself and closes.
''' </summary>
Public Class CardsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        ' The connection string goes first because the user built on the next line is read from
        ' that database, and an unknown id makes that constructor throw.
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        ' What the start leaves behind: local settings as LoadPostavkeLocal completes them, DB settings.
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        Dim bOK As Boolean
        ' LoadPostavkeDB must finish without a box and report success. The super-admin tests call
        ' it again after changing DB_SETTINGS, so that the loaded settings match the table.
        Assert.Empty(MessageBoxesOf(Sub() bOK = LoadPostavkeDB()))
        Assert.True(bOK)
    End Sub

    ''' <summary>
    ''' Searches the whole control tree of the form, nested containers included, and returns the
    ''' first match as Object. Callers then reach Text, Visible, Checked or PerformClick through
    ''' late binding. A name with no match throws on the (0) index.
    ''' </summary>
    Private Shared Function C(ByVal frm As Form, ByVal sName As String) As Object
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Function Exec(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To args.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' The partner card shows a company, saves an edited name and refuses an empty one.
    <Fact>
    Public Sub CompanyCardEditsAndRefusesAnEmptyName()
        Dim o As New BASE_Company With {.CompanyName = "Kartica d.o.o.", .OIB = "12345678903", .ADDRESS_CITY = "Split"}
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(o)
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_BASE_Company_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Company(iID))
            Assert.Equal("Kartica d.o.o.", C(frm, "txtCompanyName").Text)
            Assert.Equal("Split", C(frm, "cmbTown").Text)
            ' Right after LoadData the card is in view mode: Edit is offered, and Save appears
            ' only after the switch to EDIT_DATA.
            Assert.True(C(frm, "btnEdit").Visible)
            frm.SetMode(G_enumFormMode.EDIT_DATA)
            Assert.True(C(frm, "btnSave").Visible)
            C(frm, "txtCompanyName").Text = "  "
            ' A name of spaces only is refused, so SetData throws instead of copying it into the
            ' form's company.
            Assert.Throws(Of Exception)(Sub() frm.SetData())
            C(frm, "txtCompanyName").Text = "Kartica 2 d.o.o."
            frm.SetData()
            ' Save is never clicked. SetData has copied the fields into m_Company, and the test
            ' stores that object itself, so the final reread covers SetData plus the data layer.
            Call New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(frm.m_Company)
        End Using
                                    End Sub))
        Assert.Equal("Kartica 2 d.o.o.", New BASE_Company(iID).CompanyName)
    End Sub

    ' The partner card lists its groups and sites; a group is taken off the partner.
    <Fact>
    Public Sub CompanyCardListsGroupsAndSitesAndRemovesAGroup()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim iID As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Grupe d.o.o."})
        ' A second company points at the first through HEAD_COMPANY_ID, and the card lists it
        ' among the partner's sites.
        DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Grupe - podružnica Zadar", .HEAD_COMPANY_ID = iID})
        ' The group gets the partner id in its name, which keeps it distinct from groups made by
        ' other tests in the shared database. It is then linked to the partner.
        Dim iGroup As Integer = CInt(Exec("INSERT INTO BUSSINESS (NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Veleprodaja " & iID))
        DL.BASE_COMPANYBUSSINES_Insert(iID, iGroup)
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_BASE_Company_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Company(iID))
            ' Lets queued window messages run before the grids are read.
            Application.DoEvents()
            Dim grdSites As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdCompanys")
            Assert.Equal("Grupe - podružnica Zadar", GetValue(grdSites.Rows(0), "CompanyName"))
            Dim grdGroups As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdItems")
            Assert.Equal(1, grdGroups.Rows.Count)
            ' The delete button works on the active row, so a row is made active first. The grid
            ' empties at once, and the COMPANY_BUSSINES link is gone after the form closes.
            grdGroups.ActiveRow = grdGroups.Rows(0)
            C(frm, "btnGroupDelete").PerformClick()
            Assert.Equal(0, grdGroups.Rows.Count)
        End Using
                                    End Sub))
        Assert.Equal(0, CInt(Exec("SELECT COUNT(*) FROM COMPANY_BUSSINES WHERE COMPANY_ID = @p0", iID)))
    End Sub

    ' A note written on a partner's card is stored and found in the partner's notes.
    <Fact>
    Public Sub CrmNoteIsSavedUnderItsPartner()
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Bilješke d.o.o."})
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_CRM_Note
            frm.Show()
            ' The parent note carries the partner's id and name, and the saved note keeps both, as
            ' the checks at the end show.
            frm.SetParentNote(New CRM_Note With {.CompanyID = iID, .CompanyName = "Bilješke d.o.o."}, 1)
            C(frm, "txtSubject").Text = "Poziv kupcu"
            C(frm, "txtDescription").Text = "Dogovoren sastanak"
            C(frm, "btnSave").PerformClick()
            Assert.True(frm.IsChanged)
        End Using
                                    End Sub))
        ' The partner was created just above, so exactly one note is expected under its id.
        Dim dt As DataTable = New DAL_DB_CRM(G_ConString).CRM_GET_NOTES_BY_FILTER(New BASE_FILTER With {.CompanyID = iID, .INDEX = -1})
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Poziv kupcu", dt.Rows(0)("NOT_SUBJECT"))
        ' NOT_ID holds a Guid. Loading the note by that Guid checks the full stored record, not
        ' only the list row.
        Dim oNote As New CRM_Note(CType(GetValue(dt.Rows(0), "NOT_ID"), Guid))
        Assert.Equal("Dogovoren sastanak", oNote.Description)
        Assert.Equal("Bilješke d.o.o.", oNote.CompanyName)
    End Sub

    ' The event type picker hands back the chosen type.
    <Fact>
    Public Sub CalendarTypePickerReturnsTheChosenType()
        ' A random six-character suffix keeps the type name unique, so the row can be found by
        ' name among types left by other tests.
        Dim oTip As New CRM_KalendarTip With {.NAZIV = "Sastanak " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        oTip.Insert()
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_CRM_KalendarTipLista_ORIG(True)
            frm.Show()
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdItems")
            Dim oRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) CStr(GetValue(r, "KT_NAME")) = oTip.NAZIV)
            grd.ActiveRow = oRow
            C(frm, "btnOK").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(oTip.ID, frm.CHOSED_ID)
            Assert.Equal(oTip.NAZIV, frm.CHOSED_NAME)
        End Using
                                    End Sub))
    End Sub

    ' Clocking in opens an entry of the signed-in user; clocking out closes it with its hours.
    <Fact>
    Public Sub WorkHoursClockInAndOut()
        G_RS_USER_SIGNED = New BASE_User(1)
        Dim iID As Integer
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_RS_ITEM_T1
            frm.Show()
            frm.SetMode(3, True, Nothing)
            ' The public click handler is called directly with Nothing for both arguments. It
            ' fills the clock-in time, which the next line moves two hours back.
            frm.btnSetDateUlaz_Click(Nothing, Nothing)
            C(frm, "dtStart").Value = Now.AddHours(-2)
            C(frm, "btnSave").PerformClick()
            Assert.True(frm.ISChanged)
        End Using
                                    End Sub))
        ' The saved entry must be the only open entry of user 1 and type 1, and its id feeds the
        ' clock-out half of the test.
        Dim dtOpen As DataTable = New DAL_DB_BASE_MODUL(G_ConString).RADNI_SATI_GetOpened(New BASE_FILTER With {.KorisnikID = 1, .TYPE_ID = 1})
        Assert.Equal(1, dtOpen.Rows.Count)
        iID = CInt(dtOpen.Rows(0)("RS_ID"))
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_RS_ITEM_T1
            frm.Show()
            frm.LoadData(New RS_Item(iID), 2)
            Assert.False(C(frm, "btnSave").Visible)
            ' Loading with 2 hides Save, and PerformClick on a hidden button raises no Click.
            ' SetMode(1, False, Nothing) must therefore come before the clock-out save.
            frm.SetMode(1, False, Nothing)
            frm.btnSetDateIzlaz_Click(Nothing, Nothing)
            C(frm, "btnSave").PerformClick()
        End Using
                                    End Sub))
        Dim oItem As New RS_Item(iID)
        ' Start was set to now minus two hours and stop to the moment of clock-out. The hours
        ' therefore come out at 2.0 plus the seconds the test takes, and the 1.9 to 2.1 range
        ' allows six minutes either way.
        Assert.InRange(oItem.HOURS, 1.9, 2.1)
        Assert.Equal(0, New DAL_DB_BASE_MODUL(G_ConString).RADNI_SATI_GetOpened(New BASE_FILTER With {.KorisnikID = 1, .TYPE_ID = 1}).Rows.Count)
    End Sub

    ' A work-hour entry loads its creation date from the creation column, not the stop date.
    <Fact>
    Public Sub WorkHoursEntryLoadsItsCreationDate()
        ' Start, stop and creation get three different times, with creation the earliest. Reading
        ' any of these columns in place of another makes an assertion below fail.
        Dim iID As Integer = CInt(Exec("INSERT INTO RADNI_SATI (RS_DATE_START, RS_DATE_STOP, RS_DATE_CREATED, RS_HOURS, RS_USER_ID, RS_USER_ID_CREATED, RS_TYPE_ID) " &
                                       "VALUES ('2026-03-02 08:00', '2026-03-02 16:00', '2026-03-01 09:30', 8, 1, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim oItem As RS_Item = Nothing
        Assert.Empty(MessageBoxesOf(Sub() oItem = New RS_Item(iID)))
        Assert.Equal(New Date(2026, 3, 1, 9, 30, 0), oItem.DATE_CREATED)
        Assert.Equal(New Date(2026, 3, 2, 16, 0, 0), oItem.DATE_STOP)
    End Sub

    ' The super-admin screen shows what DB_SETTINGS holds.
    <Fact>
    Public Sub SuperAdminShowsTheDatabaseSettings()
        ' The UPDATE has no WHERE, so it sets these columns on every DB_SETTINGS row. The reload
        ' that follows brings G_Postavke_DB in line before the form opens.
        Exec("UPDATE DB_SETTINGS SET FIN_HAVE_CJENICI = 1, SET_FIN_KUPON_POS = 0, SYS_NEW_SETUP_PATH = @p0", "C:\setup")
        Assert.Empty(MessageBoxesOf(Sub() LoadPostavkeDB()))
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_ADMIN_SUPER_ADMIN
            frm.Show()
            Assert.True(C(frm, "cbFIN_HAVE_CJENICI").Checked)
            Assert.False(C(frm, "cbSET_FIN_KUPON_POS").Checked)
            Assert.Equal("C:\setup", C(frm, "lblSYS_NEW_SETUP_PATH").Text)
            Assert.False(C(frm, "panMain").Visible)
        End Using
                                    End Sub))
    End Sub

    ' The touch number pad returns the typed number and keeps whole numbers whole.
    <Fact>
    Public Sub TouchNumberPadReturnsTheTypedValue()
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_Insert_Touch_keyboard_number
            frm.Show()
            frm.SetData(5, "Količina", False, True)
            ' Each pad key is a Button found by its Tag text. First throws if no key carries that
            ' tag.
            Dim Press = Sub(s As String) frm.Controls.OfType(Of Button)().First(Function(b) CStr(b.Tag) = s).PerformClick()
            ' The pad starts at 5. C clears it, 1 and 2 give 12, and a decimal comma with no
            ' digits after it still ends as the whole number 12 on OK. Without the clear the
            ' result would not be 12.
            Press("C") : Press("1") : Press("2") : Press(",") : Press("OK")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(12D, frm.keyboard_Value)
        End Using
                                    End Sub))
    End Sub

    ' A settings check box of the super-admin screen writes its DB_SETTINGS column at once.
    <Fact>
    Public Sub SuperAdminCheckBoxSavesItsSetting()
        ' The column is forced off and the settings are reloaded, so the box starts unchecked
        ' whatever an earlier test left.
        Exec("UPDATE DB_SETTINGS SET FIN_HAVE_HZZO_RECEPTI = 0")
        Assert.Empty(MessageBoxesOf(Sub() LoadPostavkeDB()))
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Using frm As New frm_ADMIN_SUPER_ADMIN
            frm.Show()
            Assert.False(C(frm, "cbFIN_recepti").Checked)
            ' Ticking the box alone, with no save button, writes the column and shows one box
            ' captioned Info.
            C(frm, "cbFIN_recepti").Checked = True
        End Using
                                                       End Sub)
        Assert.Equal({"Info"}, lShown)
        Assert.True(CBool(Exec("SELECT FIN_HAVE_HZZO_RECEPTI FROM DB_SETTINGS")))
        ' The in-memory settings follow the change as well as the table.
        Assert.True(G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI)
    End Sub

    ' The bill print settings save the edited header to DB_SETTINGS; Cancel drops an edit.
    <Fact>
    Public Sub BillTemplatesSaveAndCancelRestores()
        ' A fresh temporary folder becomes the application path, so the config file this screen
        ' writes can be checked there. The trailing separator is needed because the file name is
        ' appended by plain concatenation.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "bill_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_Admin_BILL_A4_A5
            frm.Show()
            ' The screen opens read-only, and Save stays hidden until Edit is clicked.
            Assert.False(C(frm, "btnSave").Visible)
            C(frm, "btnEdit").PerformClick()
            C(frm, "txtCompanyHeader").Text = "Moja firma, Split"
            C(frm, "btnSave").PerformClick()
            Assert.True(C(frm, "btnEdit").Visible)
            C(frm, "btnEdit").PerformClick()
            C(frm, "txtCompanyHeader").Text = "Krivo"
            ' Cancel brings back the text last saved, not the text typed after the second Edit.
            C(frm, "btnCancel").PerformClick()
            Assert.Equal("Moja firma, Split", C(frm, "txtCompanyHeader").Text)
        End Using
                                    End Sub))
        Assert.Equal("Moja firma, Split", Exec("SELECT COMPANY_DATA_B1 FROM DB_SETTINGS"))
        Assert.True(File.Exists(G_ApplicationPath & G_ConfigFile))
    End Sub

    ' The CRM calendar shows an event read from the database; the toolbar's "Lista" tool shows the list.
    <Fact>
    Public Sub CalendarShowsStoredEventsAndTheToolbarSwitchesToTheList()
        ' The event runs from nine to ten today and is assigned to user 1, the logged user, so the
        ' calendar holds it on opening.
        Dim oEv As New CRM_KalendarEvent With {.NASLOV = "Sastanak s kupcem", .OPIS = "Ponuda", .LOKACIJA = "Split",
            .DATUM_START = Now.Date.AddHours(9), .DATUM_STOP = Now.Date.AddHours(10), .KOR_ID_DODJELJEN = 1}
        Dim iID As Integer = New DAL_DB_KALENDAR(G_ConString).KALENDAR_Insert(oEv)
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_CRM_Kalendar
            frm.Show()
            Application.DoEvents()
            ' The calendar data sits in a private field, so it is read through reflection. A
            ' renamed field makes GetField return Nothing and the call fail.
            Dim oInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo = frm.GetType().GetField("_UltraCalendarInfo1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            ' Each appointment's DataKey is a KalendarInfo. Single picks the one with the inserted
            ' id and fails if there is none or more than one.
            Dim oApp = oInfo.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment)().Single(Function(a) CType(a.DataKey, KalendarInfo).ID_INT = iID)
            Assert.StartsWith("Sastanak s kupcem - ", oApp.Subject)
            Assert.Equal(Now.Date.AddHours(9), oApp.StartDateTime)
            Assert.False(C(frm, "grdItems").Visible)
            ' Toolbar tools appear as ToolStrip items whose Tag is the tool. AllItems gathers them
            ' from the whole form, so the Lista tool can be clicked as a user would.
            Dim oTool As ToolStripItem = AllItems(frm).First(Function(t) TypeOf t.Tag Is Infragistics.Win.UltraWinToolbars.ToolBase AndAlso CType(t.Tag, Infragistics.Win.UltraWinToolbars.ToolBase).Key = "Lista")
            oTool.PerformClick()
            Assert.True(C(frm, "grdItems").Visible)
            Assert.False(C(frm, "UltraMonthViewSingle1").Visible)
        End Using
                                    End Sub))
    End Sub

    ''' <summary>
    ''' Collects ToolStripItems depth first. For each ToolStrip child it takes the strip's items
    ''' plus the direct drop-down items of each drop-down item; deeper sub-menus are not walked. It
    ''' then does the same for that child's own children, and each call builds a new list.
    ''' </summary>
    Private Shared Function AllItems(ByVal c As Control) As IEnumerable(Of ToolStripItem)
        Dim l As New List(Of ToolStripItem)
        For Each x As Control In c.Controls
            If TypeOf x Is ToolStrip Then
                For Each t As ToolStripItem In CType(x, ToolStrip).Items
                    l.Add(t)
                    If TypeOf t Is ToolStripDropDownItem Then l.AddRange(CType(t, ToolStripDropDownItem).DropDownItems.Cast(Of ToolStripItem))
                Next
            End If
            ' The recursion runs for every child, ToolStrips included, so strips nested in panels
            ' or other containers are found too.
            l.AddRange(AllItems(x))
        Next
        Return l
    End Function

End Class

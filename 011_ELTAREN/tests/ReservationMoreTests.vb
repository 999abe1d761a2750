Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' Reservations moved and cancelled in both reservation screens (frm_REZERVACIJE, frm_REZERVACIJE_NEW) and
''' the SMS reminder sent from a reservation's card, through ELTAREN's own code against the SQL stand-in
''' (ReservationTests covers the free-resource search and the guest card).
''' </summary>
Public Class ReservationMoreTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    Private Shared Function Member(ByVal frm As Form, ByVal sName As String) As Object
        Return frm.GetType().GetProperty(sName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>Two resources of a new type and a reservation of the first, 2 days from iDays ahead at 14:00.</summary>
    Private Shared Function NewReservation(ByVal iDays As Integer, ByRef iRes2 As Integer) As REZ_ResoutceRezervacija
        Dim oTip As New RES_Rerource_Type With {.NAZIV = "Sobe " & Guid.NewGuid().ToString("N").Substring(0, 6), .CLASS_ID = 2}
        oTip.Insert()
        For Each sNaziv As String In New String() {"S1", "S2"}
            Call New RES_Resource With {.NAZIV = sNaziv, .TIP_ID = oTip.ID, .IsActive = True}.Insert()
        Next
        Dim oRes As DataRow() = New DAL_DB_RESOURCE(G_ConString).BASE_RESOURCES_GetAll().Select("RES_TIP_ID = " & oTip.ID, "RES_NAZIV")
        iRes2 = CInt(oRes(1)("RES_ID"))
        Dim datStart As Date = Now.Date.AddDays(iDays).AddHours(14)
        Dim oRez As New REZ_ResoutceRezervacija With {.RESOURCE_ID = CInt(oRes(0)("RES_ID")), .DATUM_START = datStart, .DATUM_STOP = datStart.AddDays(2),
            .NASLOV = "Gost " & oTip.ID, .KOR_ID_KREIRAO = 1, .KOR_ID_DODJELJEN = 1}
        oRez.Insert()
        Return oRez
    End Function

    ''' <summary>The screen's appointment of a reservation (DataKey = RR_ID).</summary>
    Private Shared Function AppointmentOf(ByVal frm As Form, ByVal iID As Integer) As Appointment
        Dim oInfo As UltraCalendarInfo = CType(Member(frm, "UltraCalendarInfo1"), UltraCalendarInfo)
        Return oInfo.Appointments.Cast(Of Appointment).Single(Function(a) CInt(a.DataKey) = iID)
    End Function

    ''' <summary>Moves an appointment to another day and owner (resource) and raises the drop as the day view does.</summary>
    Private Shared Sub Drop(ByVal frm As Form, ByVal oAp As Appointment, ByVal datStart As Date, ByVal iOwner As Integer)
        Dim oView As Object = Member(frm, "UltraDayView1")
        Dim tsLen As TimeSpan = oAp.EndDateTime - oAp.StartDateTime
        oAp.StartDateTime = datStart
        oAp.EndDateTime = datStart + tsLen
        oAp.OwnerKey = iOwner.ToString()
        Dim fBind As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim oSubset As Object = Activator.CreateInstance(GetType(AppointmentsSubsetCollection), fBind, Nothing, New Object() {New List(Of Appointment) From {oAp}}, Nothing)
        Dim oArgs As Object = Activator.CreateInstance(GetType(AppointmentsDragDropEventArgs), fBind, Nothing, New Object() {oSubset}, Nothing)
        Dim oHandlers As [Delegate] = CType(GetType(AppointmentViewBase).GetField("AppointmentsDragDrop", fBind).GetValue(oView), [Delegate])
        Assert.NotNull(oHandlers)
        oHandlers.DynamicInvoke(oView, oArgs)
    End Sub

    ''' <summary>Runs a step; each message box it shows is noted and answered with the button sButton (else closed).</summary>
    Private Shared Function Answered(ByVal sButton As String, ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        WhileOpen(Of Form)(Sub(f)
                               If Not f.GetType().Name.Contains("MessageBox") Then Exit Sub
                               lShown.Add(f.Text)
                               Dim oButton As Button = AllButtons(f).FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
                               If oButton Is Nothing Then f.Close() Else oButton.PerformClick()
                           End Sub, oStep)
        Return lShown
    End Function

    Private Shared Function AllItems(ByVal c As Control) As IEnumerable(Of ToolStripItem)
        Dim l As New List(Of ToolStripItem)
        For Each x As Control In c.Controls
            If TypeOf x Is ToolStrip Then
                For Each t As ToolStripItem In CType(x, ToolStrip).Items
                    l.Add(t)
                    If TypeOf t Is ToolStripDropDownItem Then l.AddRange(CType(t, ToolStripDropDownItem).DropDownItems.Cast(Of ToolStripItem))
                Next
            End If
            l.AddRange(AllItems(x))
        Next
        Return l
    End Function

    Private Shared Function AllButtons(ByVal c As Control) As List(Of Button)
        Dim l As New List(Of Button)
        For Each x As Control In c.Controls
            If TypeOf x Is Button Then l.Add(CType(x, Button))
            l.AddRange(AllButtons(x))
        Next
        Return l
    End Function

    Private Shared Function Exists(ByVal iID As Integer) As Boolean
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand("SELECT COUNT(*) FROM RESOURCES_REZERVACIJE WHERE RR_ID = @p0", oConn)
                oCmd.Parameters.AddWithValue("@p0", iID)
                Return CInt(oCmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ' The reservation calendar (frm_REZERVACIJE): a reservation dropped on another day and room is stored so;
    ' its deletion answered "No" keeps it; in the list view ("Lista" tool, searched again) answered "Yes" removes it.
    <Fact>
    Public Sub CalendarScreen_MovesAndCancelsAReservation()
        Dim iRes2 As Integer
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(40, iRes2)
        Dim datNew As Date = oRez.DATUM_START.AddDays(3)
        Dim oFilter As New BASE_FILTER With {.DateFrom = oRez.DATUM_START.Date.AddDays(-5), .DateTo = oRez.DATUM_START.Date.AddDays(10)}
        Dim frm As frm_REZERVACIJE = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_REZERVACIJE(oFilter)
                                            frm.Show()
                                        End Sub))
            Assert.Empty(MessageBoxesOf(Sub() Drop(frm, AppointmentOf(frm, oRez.ID), datNew, iRes2)))
            Dim oMoved As New REZ_ResoutceRezervacija(oRez.ID)
            Assert.Equal(datNew, oMoved.DATUM_START)
            Assert.Equal(datNew.AddDays(2), oMoved.DATUM_STOP)
            Assert.Equal(iRes2, oMoved.RESOURCE_ID)

            AppointmentOf(frm, oRez.ID).Selected = True
            Assert.Single(Answered("No", Sub() Press(frm, "btnDelete")))
            Assert.True(Exists(oRez.ID))
            ' The toolbar's "Lista" tool shows the list; there the reservation's row is deleted after "Yes".
            Dim oTool As ToolStripItem = AllItems(frm).First(Function(t) TypeOf t.Tag Is Infragistics.Win.UltraWinToolbars.ToolBase AndAlso CType(t.Tag, Infragistics.Win.UltraWinToolbars.ToolBase).Key = "Lista")
            oTool.PerformClick()
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Assert.True(grd.Visible)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            DRATATO.mod_Functions.GridRowSelect(grd, oRez.ID, "RR_ID")
            Assert.Equal("S2", CStr(GetValue(grd.ActiveRow, "RES_NAZIV")))
            Assert.Single(Answered("Yes", Sub() Press(frm, "btnDelete")))
            Assert.False(Exists(oRez.ID))
            Dim oInfo As UltraCalendarInfo = CType(Member(frm, "UltraCalendarInfo1"), UltraCalendarInfo)
            Assert.DoesNotContain(oInfo.Appointments.Cast(Of Appointment), Function(a) CInt(a.DataKey) = oRez.ID)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' The second reservation screen (frm_REZERVACIJE_NEW, day view): the drop is stored the same way; delete
    ' is off with nothing marked and refused with two marked; the one marked is deleted after "Yes".
    <Fact>
    Public Sub NewScreen_MovesAndCancelsAReservation()
        Dim iRes2 As Integer
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(60, iRes2)
        Dim oOther As REZ_ResoutceRezervacija = NewReservation(61, Nothing)
        Dim datNew As Date = oRez.DATUM_START.AddDays(-1).AddHours(-2)
        Dim oFilter As New BASE_FILTER With {.DateFrom = oRez.DATUM_START.Date.AddDays(-5), .DateTo = oRez.DATUM_START.Date.AddDays(10)}
        Dim frm As frm_REZERVACIJE_NEW = Nothing
        Dim oFis As cls_settings_fiskalizacija = varConfig_FISKALIZACIJA
        ' As the program starts without a fiscal settings file: no user code asked on delete.
        varConfig_FISKALIZACIJA = Init_Config_Default_FISKALIZACIJA()
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_REZERVACIJE_NEW(0, False, 0, True, oFilter, True, 0)
                                            frm.Show()
                                        End Sub))
            Assert.Empty(MessageBoxesOf(Sub() Drop(frm, AppointmentOf(frm, oRez.ID), datNew, iRes2)))
            Dim oMoved As New REZ_ResoutceRezervacija(oRez.ID)
            Assert.Equal(datNew, oMoved.DATUM_START)
            Assert.Equal(iRes2, oMoved.RESOURCE_ID)

            ' Nothing marked: the delete button is off; two marked: refused with a message, both stay.
            Dim oInfo As UltraCalendarInfo = CType(Member(frm, "UltraCalendarInfo1"), UltraCalendarInfo)
            oInfo.SelectedAppointments.Clear()
            Assert.False(CType(frm.Controls.Find("btnDelete", True)(0), Button).Enabled)
            AppointmentOf(frm, oRez.ID).Selected = True
            AppointmentOf(frm, oOther.ID).Selected = True
            Assert.Single(Answered("Yes", Sub() Press(frm, "btnDelete")))
            Assert.True(Exists(oRez.ID) AndAlso Exists(oOther.ID))
            oInfo.SelectedAppointments.Clear()
            AppointmentOf(frm, oRez.ID).Selected = True
            Assert.Single(Answered("Yes", Sub() Press(frm, "btnDelete")))
            Assert.False(Exists(oRez.ID))
            Assert.True(Exists(oOther.ID))
        Finally
            varConfig_FISKALIZACIJA = oFis
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' The second screen's list view ("Lista" tool): "Yes" to the deletion removes the reservation of the grid's
    ' active row, not the one still marked in the calendar.
    <Fact>
    Public Sub NewScreen_ListDeletesTheActiveRowsReservation()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(65, Nothing)
        Dim oOther As REZ_ResoutceRezervacija = NewReservation(66, Nothing)
        Dim oFilter As New BASE_FILTER With {.DateFrom = oRez.DATUM_START.Date.AddDays(-5), .DateTo = oRez.DATUM_START.Date.AddDays(10)}
        Dim frm As frm_REZERVACIJE_NEW = Nothing
        Dim oFis As cls_settings_fiskalizacija = varConfig_FISKALIZACIJA
        varConfig_FISKALIZACIJA = Init_Config_Default_FISKALIZACIJA()
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_REZERVACIJE_NEW(0, False, 0, True, oFilter, True, 0)
                                            frm.Show()
                                        End Sub))
            AllItems(frm).First(Function(t) TypeOf t.Tag Is Infragistics.Win.UltraWinToolbars.ToolBase AndAlso CType(t.Tag, Infragistics.Win.UltraWinToolbars.ToolBase).Key = "Lista").PerformClick()
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
            Assert.True(grd.Visible)
            DRATATO.mod_Functions.GridRowSelect(grd, oOther.ID, "RR_ID")
            AppointmentOf(frm, oRez.ID).Selected = True
            Assert.Single(Answered("Yes", Sub() Press(frm, "btnDelete")))
            Assert.False(Exists(oOther.ID))
            Assert.True(Exists(oRez.ID))
        Finally
            varConfig_FISKALIZACIJA = oFis
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' The calendar shows a reservation with a description as "partner - assigned user - description", with no
    ' doubled separator.
    <Fact>
    Public Sub NewScreen_TitlesAReservationWithItsDescription()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(85, Nothing)
        oRez.OPIS = "Kasni dolazak"
        oRez.Update()
        Dim oFilter As New BASE_FILTER With {.DateFrom = oRez.DATUM_START.Date.AddDays(-5), .DateTo = oRez.DATUM_START.Date.AddDays(10)}
        Using frm As New frm_REZERVACIJE_NEW(0, False, 0, True, oFilter, True, 0)
            Assert.Empty(MessageBoxesOf(AddressOf frm.Show))
            Assert.EndsWith(" - " & New REZ_ResoutceRezervacija(oRez.ID).KORISNIK_DODJELJEN & " - Kasni dolazak", AppointmentOf(frm, oRez.ID).Subject)
        End Using
    End Sub

    ' A whole-day reservation without a reminder, read again and stored as the screens do when they change it
    ' (frm_REZERVACIJE's edit), keeps no reminder.
    <Fact>
    Public Sub WholeDayReservationWithoutReminderKeepsItWhenStoredAgain()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(80, Nothing)
        oRez.IS_ALL_DAY_EVENT = True
        oRez.IS_REMINDER = False
        oRez.Update()
        Dim oRead As New REZ_ResoutceRezervacija(oRez.ID)
        Assert.True(oRead.IS_ALL_DAY_EVENT)
        Assert.False(oRead.IS_REMINDER)
        oRead.DATUM_IZMJENJEN = Now
        oRead.Update()
        Assert.True(CBool(Scalar("SELECT RR_IS_ALL_DAY_EVENT FROM RESOURCES_REZERVACIJE WHERE RR_ID = " & oRez.ID)))
        Assert.False(CBool(Scalar("SELECT RR_IS_REMINDER FROM RESOURCES_REZERVACIJE WHERE RR_ID = " & oRez.ID)))
    End Sub

    ' The reservation list (frm_RezervacijeLista, as the hotel window opens it: this month up to today) tints a
    ' reservation's row in its status's colour: today's, marked "Potvrđeno", in that seeded status's light green.
    <Fact>
    Public Sub ReservationList_TintsARowInItsStatusColour()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(0, Nothing)
        oRez.STATUS_ID = CInt(Scalar("SELECT RRS_ID FROM RESOURCES_REZERVACIJE_STATUSI WHERE RRS_NAME = 'Potvrđeno'"))
        oRez.Update()
        Using frm As New frm_RezervacijeLista(New BASE_FILTER With {.DateFrom = Now.AddDays(-7), .DateTo = Now.AddMonths(3)}, False)
            Assert.Empty(MessageBoxesOf(AddressOf frm.Show))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
            DRATATO.mod_Functions.GridRowSelect(grd, oRez.ID, "RR_ID")
            Assert.Equal(CInt(Scalar("SELECT RRS_HEADER_COLOR FROM RESOURCES_REZERVACIJE_STATUSI WHERE RRS_NAME = 'Potvrđeno'")), grd.ActiveRow.Appearance.BackColor.ToArgb())
        End Using
    End Sub

    ' "Akcije" > "Slanje potvrde rezervacije na SMS" on a reservation's card (frm_REZ_RezervacijaItem2, read
    ' mode): refused while SMS is not activated; activated, the reminder made from the SMS_REZERVACIJA
    ' template goes to the SMS service (the SOAP stand-in on 127.0.0.1), which journals it.
    <Fact>
    Public Sub ReservationCard_SendsTheSmsReminder()
        Dim oContact As New BASE_Contact With {.FIRST_NAME = "Petra", .FamilyName = "Gost " & Guid.NewGuid().ToString("N").Substring(0, 6), .PhoneMobile = "091 234 5678"}
        oContact.Insert()
        Dim iRes2 As Integer
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(20, iRes2)
        oRez.CONTACT_ID = oContact.Contact_ID
        oRez.Update()
        oRez = New REZ_ResoutceRezervacija(oRez.ID)

        Dim sJournal As String = Path.Combine(Path.GetTempPath(), "rezsms_" & Guid.NewGuid().ToString("N") & ".jsonl")
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        Dim iPort As Integer = CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()
        Dim sService As String = Path.Combine(StartDatabase.Root(), "stubs", "LicenceService")
        If Not Directory.Exists(Path.Combine(sService, "bin")) Then Process.Start(New ProcessStartInfo("dotnet", "build """ & sService & """") With {.UseShellExecute = False}).WaitForExit()
        Dim sDll As String = Directory.GetFiles(Path.Combine(sService, "bin"), "LicenceService.dll", SearchOption.AllDirectories).First()
        Dim oSettings = GetType(frm_BASE_Calculator).Assembly.GetType("DRATATO.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim sUrl As String = oSettings("DRATATO_org_telravo_www_TelravoLic")
        Using pService As Process = Process.Start(New ProcessStartInfo("dotnet", """" & sDll & """ " & iPort & " """ & sJournal & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                pService.StandardOutput.ReadLine()
                oSettings("DRATATO_org_telravo_www_TelravoLic") = "http://127.0.0.1:" & iPort & "/TelravoLic.asmx"
                G_Postavke_DB.SMS_PASSWORD = "sms-lozinka"
                G_Postavke_DB.SMS_REZERVACIJA = "Poštovani [PARTNER], dolazak [DATUM_VRIJEME]."
                Dim Send = Function() As List(Of String)
                               Dim lShown As List(Of String) = Nothing
                               Using frm As New frm_REZ_RezervacijaItem2(oRez, 2)
                                   frm.Show()
                                   lShown = MessageBoxesOf(Sub() WhileOpen(Of frm_BASE_ChoseFORM)(Sub(f)
                                                                                                      DRATATO.mod_Functions.GridRowSelect(CType(f.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid), 2, "ID")
                                                                                                      f.StartActiveRowOption()
                                                                                                  End Sub, Sub() Press(frm, "btnAkcije")))
                               End Using
                               Return lShown
                           End Function
                G_Postavke_DB.SET_SMS_ACTIVATED = False
                Assert.Equal({"Info"}, Send().ToArray())
                Assert.False(File.Exists(sJournal) AndAlso File.ReadAllText(sJournal).Contains("Telravo_SMS_Insert"))
                G_Postavke_DB.SET_SMS_ACTIVATED = True
                Assert.Equal({"Info"}, Send().ToArray())
                Dim sLine As String = File.ReadAllLines(sJournal).Single(Function(l) l.Contains("Telravo_SMS_Insert"))
                Assert.Contains("Poštovani " & oRez.CONTACT & ", dolazak " & oRez.DATUM_START.ToString("dd.MM.yyyy. HH:mm") & ".", sLine)
                Assert.Contains("2345678", sLine)
            Finally
                oSettings("DRATATO_org_telravo_www_TelravoLic") = sUrl
                G_Postavke_DB.SET_SMS_ACTIVATED = False
                G_Postavke_DB.SMS_PASSWORD = ""
                G_Postavke_DB.SMS_REZERVACIJA = ""
                pService.Kill()
                File.Delete(sJournal)
            End Try
        End Using
    End Sub

    ''' <summary>Picks the first article the article list finds for sFind.</summary>
    Private Shared Sub PickArticle(ByVal f As Form, ByVal sFind As String)
        C(f, "txtFind").Text = sFind
        Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
        grd.ActiveRow = grd.Rows(0)
        Press(f, "btnChose")
    End Sub

    ' An item of a reservation's card (edit) changed through "Detalji" to an article of another VAT rate is stored with
    ' that article's rate (it kept the first article's).
    <Fact>
    Public Sub ReservationCard_ItemChangedToAnotherArticleIsStoredWithItsTax()
        Dim oContact As New BASE_Contact With {.FIRST_NAME = "Ana", .FamilyName = "Gost " & Tag()}
        oContact.Insert()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(40, Nothing)
        oRez.CONTACT_ID = oContact.Contact_ID
        oRez.STATUS_ID = CInt(Scalar("SELECT RRS_ID FROM RESOURCES_REZERVACIJE_STATUSI WHERE RRS_NAME = 'Potvrđeno'"))
        oRez.Update()
        Dim sRoom As String = "Noćenje " & Tag(), sMeal As String = "Polupansion " & Tag()
        Call New FIN_Artical With {.NAZIV = sRoom, .SIFRA = "R-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 80, .MPC = 100, .IS_USLUGA = True}.Insert()
        Call New FIN_Artical With {.NAZIV = sMeal, .SIFRA = "P-" & Tag(), .MJERA = "kom", .TAXES_ID = 2, .PRICE = 100, .MPC = 113, .IS_USLUGA = True}.Insert()
        G_Articles = Nothing
        MessagesOf(Sub()
                       Using frm As New frm_REZ_RezervacijaItem2(New REZ_ResoutceRezervacija(oRez.ID), 2)
                           frm.Show()
                           Press(frm, "btnEdit")
                           Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Sub(f) PickArticle(f, sRoom),
                               Sub() Assert.Equal(1, WhileOpen(Of frm_SER_NALOG_ITEM_MPC)(WhenReady(Of frm_SER_NALOG_ITEM_MPC)(Function(f) C(f, "txtArtikal").Text <> "",
                                   Sub(f) Press(f, "btnOK")), Sub() Press(frm, "btnAdd")))))
                           Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                           grd.ActiveRow = grd.Rows(0)
                           Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Sub(f) PickArticle(f, sMeal),
                               Sub() Assert.Equal(1, WhileOpen(Of frm_SER_NALOG_ITEM_MPC)(WhenReady(Of frm_SER_NALOG_ITEM_MPC)(Function(f) True,
                                   Sub(f)
                                       Press(f, "btnArtikal")
                                       Press(f, "btnOK")
                                   End Sub), Sub() Press(frm, "btnDetail")))))
                           Press(frm, "btnSave")
                       End Using
                   End Sub)
        Assert.Equal(sMeal & "=2", CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', x.RA_TAX_ID)) FROM REZERVACIJE_ARTICALS x JOIN ARTIKLI a ON a.ART_ID = x.RA_ART_ID WHERE x.RA_RR_ID = " & oRez.ID)))
    End Sub

    ' A stored reservation with an item opens in its card with that item (its items came back under the grid's names,
    ' so each item failed with "Column 'RA_ID' does not belong to table REZ1" and the card showed an empty line).
    <Fact>
    Public Sub ReservationCard_ShowsTheStoredItems()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(45, Nothing)
        Dim oArt As New FIN_Artical With {.NAZIV = "Noćenje " & Tag(), .SIFRA = "R-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 80, .MPC = 100, .IS_USLUGA = True}
        oArt.Insert()
        Call New REZ_ArticleItem With {.REZERVACIJA_ID = oRez.ID, .ArticleID = oArt.ArticleID, .ARTIKAL_OPIS = oArt.NAZIV, .COUNT = 2, .PRICE = 80,
            .TAXES_ID = 1, .MPC = 100, .MPC_WITH_DISCOUNT = 100, .ARTIKAL_MJERA = "kom"}.Insert()
        Dim lShown As List(Of String) = MessagesOf(Sub()
                       Using frm As New frm_REZ_RezervacijaItem2(New REZ_ResoutceRezervacija(oRez.ID), 2)
                           frm.Show()
                           Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                           Assert.Equal(1, grd.Rows.Count)
                           Assert.Equal(oArt.NAZIV, grd.Rows(0).Cells("NAZIV").Value.ToString())
                           Assert.Equal(2.0, CDbl(grd.Rows(0).Cells("QUANTITY").Value))
                       End Using
                   End Sub)
        Assert.Empty(lShown)
    End Sub

    ' A reservation copied on its card ("Dupliciraj", a line's quantity typed in the grid, "Spremi") stores an item assigned
    ' to another user with that user's ID beside the name (the copy took the logged-in user's ID) and with the typed
    ' quantity (the grid still showed the source's lines, so the edit was lost).
    <Fact>
    Public Sub ReservationCard_CopyKeepsTheItemsAssignedUserAndTheEdit()
        Dim oContact As New BASE_Contact With {.FIRST_NAME = "Ana", .FamilyName = "Gost " & Tag()}
        oContact.Insert()
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(50, Nothing)
        oRez.CONTACT_ID = oContact.Contact_ID
        oRez.Update()
        Dim iUser As Integer = CInt(Scalar("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN) VALUES ('rz" & Tag() & "', 'x', 'Iva', 'Ivić', 0); SELECT LAST_INSERT_ID()"))
        Dim oArt As New FIN_Artical With {.NAZIV = "Noćenje " & Tag(), .SIFRA = "R-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 80, .MPC = 100, .IS_USLUGA = True}
        oArt.Insert()
        Call New REZ_ArticleItem With {.REZERVACIJA_ID = oRez.ID, .ArticleID = oArt.ArticleID, .ARTIKAL_OPIS = oArt.NAZIV, .COUNT = 1, .PRICE = 80,
            .TAXES_ID = 1, .MPC = 100, .MPC_WITH_DISCOUNT = 100, .ARTIKAL_MJERA = "kom", .USER_ID = iUser}.Insert()
        G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID = CInt(Scalar("SELECT RRS_ID FROM RESOURCES_REZERVACIJE_STATUSI WHERE RRS_NAME = 'Potvrđeno'"))
        Assert.Empty(MessagesOf(Sub()
                                    Using frm As New frm_REZ_RezervacijaItem2(New REZ_ResoutceRezervacija(oRez.ID), 2)
                                        frm.Show()
                                        Press(frm, "btnCoppy")
                                        Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows(0).Cells("QUANTITY").Value = 3
                                        Press(frm, "btnSave")
                                    End Using
                                End Sub))
        Assert.Equal(iUser & "=3", CStr(Scalar("SELECT CONCAT(RA_USR_ID, '=', ROUND(RA_COUNT)) FROM REZERVACIJE_ARTICALS WHERE RA_ART_ID = " & oArt.ArticleID & " AND RA_RR_ID <> " & oRez.ID)))
    End Sub

    ' The reservation list's "Resurs" box picks a user: the search keeps the picked name on the panel and in the printed
    ' filter and lists that user's reservations; unticked, the next search drops the user (the pick was cleared and
    ' printed nowhere, yet searched for, and unticking never dropped it).
    <Fact>
    Public Sub ReservationList_ResourceBoxFiltersByThePickedUser()
        Dim sLast As String = "Rez" & Tag()
        Dim iUser As Integer = CInt(Scalar("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN, USER_ACTIVE, USR_IS_ACTIVE) VALUES ('" & sLast & "', 'x', 'Iva', '" & sLast & "', 0, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim oRez As REZ_ResoutceRezervacija = NewReservation(0, Nothing)
        oRez.KOR_ID_DODJELJEN = iUser
        oRez.Update()
        Dim oOther As REZ_ResoutceRezervacija = NewReservation(0, Nothing)
        Using frm As New frm_RezervacijeLista(New BASE_FILTER With {.DateFrom = Now.AddDays(-7), .DateTo = Now.AddMonths(3)}, False)
            Assert.Empty(MessageBoxesOf(AddressOf frm.Show))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
            Dim Listed = Function() grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CInt(r.Cells("RR_ID").Value)).ToList()
            Assert.Equal(1, WhileOpen(Of frm_BASE_UserList_1)(Sub(f)
                                                                  C(f, "txtFind").Text = sLast
                                                                  Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems").ActiveRow = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems").Rows(0)
                                                                  Press(f, "btnChose")
                                                              End Sub, Sub() Ctl(Of CheckBox)(frm, "cbResurs").Checked = True))
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Contains(sLast, C(frm, "lblResurs").Text)
            Assert.Contains("Resurs : " & C(frm, "lblResurs").Text, C(frm, "lblResult").Text)
            Assert.Equal({oRez.ID}, Listed().ToArray())
            Ctl(Of CheckBox)(frm, "cbResurs").Checked = False
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Contains(oOther.ID, Listed())
        End Using
    End Sub
End Class

Imports System.Data.SqlClient

''' <summary>
''' Membership charges through ELTAREN's own code against the SQL stand-in: the automatic charges
''' (frm_MEM_ZaduzenjaAutomatic) charge every active card for the month with the
''' card's or the type's amount; run again for the same month they charge nobody twice. The snack-bar access system's
''' side (its database: EXTERNAL_SN_SNACK_DB_PATH), on a module's thread as the launcher opens the module: the cards list's
''' synchronisation records the cards there, the visit list's takes its terminals' activity as visits.
''' </summary>
Public Class MembershipTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    <Fact>
    Public Sub AutomaticChargesChargeEachActiveCardOncePerMonth()
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Mjesečna " & Guid.NewGuid().ToString("N").Substring(0, 6), .IZNOS = 30}
        oTip.Insert()
        Dim lCards As New List(Of MEM_MembershipCard)
        For Each o In New Object() {New Object() {"Ana", 0.0, True}, New Object() {"Marko", 25.0, True}, New Object() {"Iva", 0.0, False}}
            Dim gContact As Guid = Guid.NewGuid()
            Using oConn As New SqlConnection(G_ConString)
                oConn.Open()
                Using oCmd As New SqlCommand("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, @p1, 'Član')", oConn)
                    oCmd.Parameters.AddWithValue("@p0", gContact)
                    oCmd.Parameters.AddWithValue("@p1", o(0))
                    oCmd.ExecuteNonQuery()
                End Using
            End Using
            Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = CStr(o(0)).ToUpper & oTip.ID,
                .IZNOS = CDbl(o(1)), .IS_ACTIVE = CBool(o(2)), .DATE_VALIDITY = Now.Date.AddYears(1), .DATE_STARTED = Now.Date}
            oCard.Insert()
            lCards.Add(oCard)
        Next
        Dim iCreated(1) As Integer
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                For iRun As Integer = 0 To 1
                    Using frm As New frm_MEM_ZaduzenjaAutomatic
                        frm.Show()
                        CType(C(frm, "dtMonth"), DateTimePicker).Value = New Date(2026, 3, 1)
                        CType(C(frm, "btnFind"), Button).PerformClick()
                        Assert.Equal(2, CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).Rows.Count)
                        CType(C(frm, "btnOK"), Button).PerformClick()
                        iCreated(iRun) = frm.CREATED_COUNT
                    End Using
                Next
            End Sub)
        Assert.Equal(New Integer() {2, 0}, iCreated)
        Assert.Equal(New String() {"Info", "Info"}, lShown.ToArray())
        Dim oDAL As New DAL_DB_CLANARINE(G_ConString)
        Dim dt As DataTable = oDAL.MEM_ZADUZENJA_GetFILTER(New BASE_FILTER With {.CLANARINA_TIP_ID = oTip.ID})
        Assert.Equal(2, dt.Rows.Count)
        Dim oAna As DataRow = dt.Select("ZAD_MEM_ID = " & lCards(0).ID)(0)
        Assert.Equal(30D, CDec(oAna("ZAD_IZNOS")))
        Assert.Equal(New Date(2026, 3, 1), CDate(oAna("ZAD_DATE_PERIOD_START")))
        Assert.Equal(New Date(2026, 3, 31), CDate(oAna("ZAD_DATE_PERIOD_STOP")))
        Assert.Equal(25D, CDec(dt.Select("ZAD_MEM_ID = " & lCards(1).ID)(0)("ZAD_IZNOS")))
    End Sub

    ' A new charge on a card's charges screen (frm_MEM_Zaduzenje as that screen opens it) runs from the day after the
    ' card's validity to the period's last day: a yearly type's 1 Jan to 31 Dec 2027 gets the yearly reference and purpose,
    ' a monthly type's 1 to 30 April 2026 the monthly purpose.
    <Fact>
    Public Sub CardChargeForAYearOrAMonthGetsTheirReferenceAndPurpose()
        Try
            For Each o In New Object() {New Object() {365, New Date(2026, 12, 31), "2027", "2027"}, New Object() {30, New Date(2026, 3, 31), "0426", "04/2026"}}
                Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Period " & Tag(), .IZNOS = 30, .TRAJANJE = CInt(o(0))}
                oTip.Insert()
                Dim gContact As Guid = Guid.NewGuid()
                Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES ('" & gContact.ToString() & "', 'Tea', 'Član')")
                Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = "P" & oTip.ID,
                    .IZNOS = 30, .IS_ACTIVE = False, .DATE_VALIDITY = CDate(o(1)), .DATE_STARTED = Now.Date}
                oCard.Insert()
                Using frm As New frm_MEM_Zaduzenje
                    frm.SetMode(3)
                    frm.SetType(1, "Članarina", 0)
                    G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System With {.ZATVARANJA_PERIOD_START_NOW = False}
                    frm.LoadClanskaIskaznica(oCard.ID)
                    Assert.Equal("P" & oTip.ID & "-" & oTip.ID & "-" & CStr(o(2)), C(frm, "txtPOZIV_NA_BROJ").Text)
                    Assert.EndsWith(CStr(o(3)), C(frm, "txtDescription").Text)
                End Using
            Next
        Finally
            G_POSTAVKE_MEMBERSHIP = Nothing
            G_MEMBERSHIPS_TYPES = Nothing
            G_MEMBERSHIPS_TITLES = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A card of a new type for a new member, valid a year, inactive (the automatic charges above charge every active card);
    ''' EXTERNAL_SN_SNACK_DB_PATH points at this database, which holds the snack system's side too.
    ''' </summary>
    Private Shared Function SnackCard() As MEM_MembershipCard
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Snack " & Tag(), .IZNOS = 30}
        oTip.Insert()
        Dim gContact As Guid = Guid.NewGuid()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES ('" & gContact.ToString() & "', 'Lana', 'Član')")
        Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = "SN" & oTip.ID, .IS_ACTIVE = False,
            .DATE_VALIDITY = Now.Date.AddYears(1), .DATE_STARTED = Now.Date}
        oCard.Insert()
        G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = G_ConString
        Return New MEM_MembershipCard(oCard.ID)
    End Function

    ''' <summary>Runs oStep on a module's thread, as the launcher opens the membership module; True when its progress window stayed open.</summary>
    Private Shared Function StuckOnModuleThread(ByVal oStep As Action) As Boolean
        Dim bStuck As Boolean
        StockServiceJobsTests.OnModuleThread(Sub() bStuck = StockServiceJobsTests.StuckProgress(oStep))
        Return bStuck
    End Function

    ' The cards list's "Sinkronizacija SNACK" with the snack-bar system's database set: the listed card is recorded there
    ' as a sale of its type valid to the card's date, the card notes that date as synchronised, and the progress window
    ' closes by itself.
    <Fact>
    Public Sub CardsSyncRecordsTheCardInTheSnackSystem()
        Dim oCard As MEM_MembershipCard = SnackCard()
        Dim bStuck As Boolean
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub() bStuck = StuckOnModuleThread(
                Sub()
                    Using frm As New frm_MEM_ClanskeIskazniceLista(New BASE_FILTER With {.CLANARINA_TIP_ID = oCard.TYPE_ID, .CLANARINA_TIP = oCard.TYPE})
                        frm.Show()
                        Press(frm, "btnAkcije")
                    End Using
                End Sub))
        Assert.Empty(lShown)
        Assert.False(bStuck)
        Assert.Equal("0 " & oCard.TYPE_ID & " " & oCard.TYPE & " " & oCard.DATE_VALIDITY.ToString("yyyy-MM-dd"),
                     Scalar("SELECT CONCAT_WS(' ', Is_Active, Product_id, ProductName, DATE(MediumValidTo)) FROM SNACK_SALES WHERE MediumNumber = '" & oCard.IDENTIFICATION & "'"))
        Assert.Equal(oCard.DATE_VALIDITY, New MEM_MembershipCard(oCard.ID).DATE_VALIDITY_SINC)
    End Sub

    ' The visit list's "Sinkronizacija SNACK" from a day typed in its date box: the snack terminals' activity of the card
    ' since that day becomes the card's visits, with the terminal's message; older activity is left out; the progress
    ' window closes by itself.
    <Fact>
    Public Sub VisitsSyncTakesTheSnackTerminalsActivity()
        Dim oCard As MEM_MembershipCard = SnackCard()
        For Each o In {New Object() {Now.Date.AddDays(-3), "Stara posjeta"}, New Object() {Now.Date.AddHours(9), "Ulaz bar"}}
            Using oConn As New SqlConnection(G_ConString)
                oConn.Open()
                Using oCmd As New SqlCommand("INSERT INTO SNACK_ACTIVITY_LOG (TerminalAddress, MediumNumber, ActivityDate, ActivityMessage) VALUES ('10.0.0.7', @p0, @p1, @p2)", oConn)
                    oCmd.Parameters.AddWithValue("@p0", oCard.IDENTIFICATION)
                    oCmd.Parameters.AddWithValue("@p1", o(0))
                    oCmd.Parameters.AddWithValue("@p2", o(1))
                    oCmd.ExecuteNonQuery()
                End Using
            End Using
        Next
        Dim bStuck As Boolean
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub() bStuck = StuckOnModuleThread(
                Sub()
                    Using frm As New frm_UI_ULAZI_IZLAZI_Lista
                        frm.Show()
                        WhileOpen(Of DRATATO.frm_HELP_Date_ENTER)(Sub(d)
                                                                      Ctl(Of DateTimePicker)(d, "dtDate").Value = Now.Date.AddDays(-1)
                                                                      Press(d, "btnChose")
                                                                  End Sub, Sub() Press(frm, "btnAkcije"))
                    End Using
                End Sub))
        Assert.Empty(lShown)
        Assert.False(bStuck)
        Assert.Equal("Ulaz bar 10.0.0.7", Scalar("SELECT GROUP_CONCAT(UI_DESCRIPTION) FROM MEM_ULAZI_IZLAZI WHERE UI_MEM_ID = " & oCard.ID))
    End Sub

    ' The visit list's "Sinkronizacija SNACK" while the snack-bar system's database cannot be reached: the error is shown
    ' in a box and the list goes on.
    <Fact>
    Public Sub VisitsSyncWithTheSnackDatabaseDownShowsTheError()
        G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = "Server=127.0.0.1,1;Database=SNACK;User Id=sa;Password=x;Connect Timeout=3"
        Dim bOpen As Boolean
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub() StuckOnModuleThread(
                Sub()
                    Using frm As New frm_UI_ULAZI_IZLAZI_Lista
                        frm.Show()
                        WhileOpen(Of DRATATO.frm_HELP_Date_ENTER)(Sub(d) Press(d, "btnChose"), Sub() Press(frm, "btnAkcije"))
                        bOpen = Not frm.IsDisposed
                    End Using
                End Sub))
        Assert.True(bOpen)
        Assert.Equal({"Greška"}, lShown)
    End Sub
End Class

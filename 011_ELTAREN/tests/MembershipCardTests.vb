' Drives the membership-card screens through their buttons and then checks the stored rows with
' direct SQL and the membership DAL. Each test builds its own type, contact and card, using
' GUID-derived names so that earlier runs on the same database do not interfere. The forms run
' inside MessageBoxesOf or WhileOpen, and the test asserts both the returned box titles and the
' database rows. The constructor points the program's globals at the fixture database and user 1
' before each test, and Dispose sets the membership globals back to Nothing afterwards.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A membership card through its screens against the SQL stand-in: created on the card (frm_MEM_ClanskaIskaznica,
''' which refuses a card without a member), charged twice on the card's charges screen
''' (frm_MEM_ClanskaIskaznicaZaduzenja, actions, frm_MEM_Zaduzenje) and paid in cash (group closing,
''' frm_BLG_Transaction_Gotovina, which refuses an amount of 0): the payment closes the charges in order.
''' </summary>
Public Class MembershipCardTests
    Implements IClassFixture(Of StartDatabase), IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for every test but shares the StartDatabase fixture across the
    ''' class, so these global settings are reset before each test; MEM_HAVE_ZADUZENJA is switched
    ''' on for the charges steps below.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8, .MEM_HAVE_ZADUZENJA = True}
    End Sub

    ''' <summary>The membership settings and lists this class loads are left for no other test.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        G_POSTAVKE_MEMBERSHIP = Nothing
        G_MEMBERSHIPS_TYPES = Nothing
        G_MEMBERSHIPS_TITLES = Nothing
        G_MEMBERSHIP_TERMINALS = Nothing
        G_ZADUZENJA_TIPOVI = Nothing
    End Sub

    Private Shared Function Scalar(ByVal sSql As String, ParamArray aValues() As Object) As Object
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To aValues.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, aValues(i))
                Next
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Picks option iOption of an open choice form.</summary>
    Friend Shared Sub Choose(ByVal frm As frm_BASE_ChoseFORM, ByVal iOption As Integer)
        ' The grid is read by reflection, public or not. GetProperty returns Nothing for a wrong
        ' name, so a renamed grid fails here with a NullReferenceException.
        Dim grd As UltraGrid = CType(frm.GetType().GetProperty("grdItems", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), UltraGrid)
        ' The option is matched on the row's ID cell, not on its position; First throws if no row
        ' has that ID, so the test fails instead of running another option.
        grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = iOption)
        frm.StartActiveRowOption()
    End Sub

    <Fact>
    Public Sub CardCreatedChargedTwiceAndPaid()
        ' Six hex characters of a fresh GUID keep the type name unique on a shared database; IZNOS
        ' 40 equals the amount each charge is entered with below.
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Teretana " & Guid.NewGuid().ToString("N").Substring(0, 6), .IZNOS = 40, .TRAJANJE = 30}
        oTip.Insert()
        Dim gContact As Guid = Guid.NewGuid()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Nina', 'Kovač')", gContact)
        ' The cashbox just inserted has the highest BLG_ID, so MAX picks it up as the local
        ' cashbox for the cash payment later in this test.
        Scalar("INSERT INTO BLAGAJNE (BLG_NAME) VALUES ('Recepcija')")
        G_Postavke_LOCAL.BLAGAJNA_ID = CInt(Scalar("SELECT MAX(BLG_ID) FROM BLAGAJNE"))
        ' The membership settings are created after the type and cashbox rows exist, and the
        ' charge-type list is set back to Nothing before any screen opens.
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System
        G_ZADUZENJA_TIPOVI = Nothing
        ' A "T" followed by seven upper-case hex characters gives an eight-character card number
        ' that is unique per run.
        Dim sIdent As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 7).ToUpper

        Dim oCard As MEM_MembershipCard = Nothing
        ' It starts as True so that the assert below fails if the form code never reaches the
        ' assignment.
        Dim bSavedWithoutMember As Boolean = True
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_MEM_ClanskaIskaznica
                    frm.Show()
                    frm.SetMode(3)
                    C(frm, "txtBrojClanskeIskaznice").Text = sIdent
                    ' The first save has no member or type. It is refused with an Info box, the
                    ' only title expected in lShown, and IsChanged stays False; IsChanged is how
                    ' the test tells a refused save from a successful one, here and in the cash
                    ' form.
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    bSavedWithoutMember = frm.IsChanged
                    ' The member and type are set on the form's bound object, not through
                    ' controls; the second save must then succeed and give the card an ID.
                    frm.m_ClanskaIskaznica.CONTACT_ID = gContact
                    frm.m_ClanskaIskaznica.TYPE_ID = oTip.ID
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.True(frm.IsChanged)
                    oCard = frm.m_ClanskaIskaznica
                    frm.Close()
                End Using
            End Sub)
        Assert.False(bSavedWithoutMember)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.True(oCard.ID > 0)
        Assert.Equal(sIdent, oCard.IDENTIFICATION)
        ' The card read back from the form reports the inserted contact's first and last name
        ' joined by a space.
        Assert.Equal("Nina Kovač", oCard.ContactName)

        Dim iCharges As Integer = 0
        Dim iPaid As Integer = 0
        lShown = MessageBoxesOf(
            Sub()
                Using frm As New frm_MEM_ClanskaIskaznicaZaduzenja
                    ' The charges screen is loaded with a card re-read by its ID, so it starts
                    ' from the stored row rather than from the card form's object.
                    frm.LoadClanskaIskaznica(New MEM_MembershipCard(oCard.ID))
                    frm.Show()
                    ' Each pass runs the inner WhileOpen, whose step presses Akcije. That opens
                    ' the choice form, the outer handler picks option 1, and the charge form it
                    ' opens is given 40 and saved. iCharges adds up the inner results and must be
                    ' 2 after both passes.
                    For i As Integer = 1 To 2
                        WhileOpen(Of frm_BASE_ChoseFORM)(
                            Sub(f) Choose(f, 1),
                            Sub()
                                iCharges += WhileOpen(Of frm_MEM_Zaduzenje)(
                                    Sub(f)
                                        CType(C(f, "neIznos"), Infragistics.Win.UltraWinEditors.UltraNumericEditor).Value = 40
                                        CType(C(f, "btnSave"), Button).PerformClick()
                                        Assert.True(f.IsChanged)
                                        f.Close()
                                    End Sub,
                                    Sub() Press(frm, "btnAkcije"))
                            End Sub)
                    Next
                    ' Option 2 of the same actions menu opens the cash form, which must start at
                    ' 80, the two open charges of 40 added together.
                    WhileOpen(Of frm_BASE_ChoseFORM)(
                        Sub(f) Choose(f, 2),
                        Sub()
                            iPaid = WhileOpen(Of frm_BLG_Transaction_Gotovina)(
                                Sub(f)
                                    Dim ne As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(C(f, "neIznos"), Infragistics.Win.UltraWinEditors.UltraNumericEditor)
                                    Assert.Equal(80.0, CDbl(ne.Value))
                                    ' An amount of 0 brings one Info box and leaves IsChanged
                                    ' False. Then 60 is saved, which is less than the 80 owed, so
                                    ' the payment covers the charges only in part.
                                    ne.Value = 0
                                    CType(C(f, "btnSave"), Button).PerformClick()
                                    Assert.False(f.IsChanged)
                                    ne.Value = 60
                                    CType(C(f, "btnSave"), Button).PerformClick()
                                End Sub,
                                Sub() Press(frm, "btnAkcije"))
                        End Sub)
                End Using
            End Sub)
        Assert.Equal(2, iCharges)
        Assert.Equal(1, iPaid)
        ' Two "set the validity date?" questions (not answered yes) and the refused zero amount.
        Assert.Equal(New String() {"Upit", "Upit", "Info"}, lShown.ToArray())

        Dim oDAL As New DAL_DB_CLANARINE(G_ConString)
        Dim dt As DataTable = oDAL.MEM_ZADUZENJA_GetFILTER(New BASE_FILTER With {.CLANSKA_ISKAZNICA_ID = oCard.ID})
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(New Decimal() {40D, 40D}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("ZAD_IZNOS"))).ToArray())
        ' Paid in order: the first charge whole, 20 of the second; the open ones are only the second.
        Assert.Equal(New Decimal() {40D, 20D}, dt.Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("ZAD_ID"))).Select(Function(r) CDec(r("PLACENO"))).ToArray())
        ' IS_OZ with OZ_INDEX 0 narrows the same query to charges that still have a balance. Only
        ' the second charge is left, with 40 - 20 = 20 open.
        Dim dtOpen As DataTable = oDAL.MEM_ZADUZENJA_GetFILTER(New BASE_FILTER With {.CLANSKA_ISKAZNICA_ID = oCard.ID, .IS_OZ = True, .OZ_INDEX = 0})
        Assert.Equal(1, dtOpen.Rows.Count)
        Assert.Equal(20D, CDec(dtOpen.Rows(0)("OTVORENO")))
        ' The transactions booked for the contact total exactly the 60 paid; the contact ID is
        ' passed in its string form.
        Assert.Equal(60D, CDec(Scalar("SELECT SUM(TR_IZNOS) FROM TRANSACTIONS WHERE TR_CONTACT_ID = @p0", gContact.ToString())))
    End Sub

    ' A member's charge edited and then cancelled (confirmed): the card shows the stored amount and description again.
    <Fact>
    Public Sub ChargeCancelledEditShowsTheStoredValuesAgain()
        ' The value from Tag() serves as the contact's last name and inside both descriptions, so
        ' the values checked belong to this run.
        Dim sTag As String = Tag()
        Dim gContact As Guid = Guid.NewGuid()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Ivo', @p1)", gContact, sTag)
        ' This is the cancel question's text; it is passed to MessagesOf below and must be the
        ' only message raised.
        Const sQuestion As String = "Izlaz iz izmjene radnje bez snimanja promjena?"
        Using frm As New frm_MEM_Zaduzenje
            frm.Show()
            ' SetMode(3) comes before filling a record that is then saved as new (ID > 0 below),
            ' as on the card form in the first test.
            frm.SetMode(3)
            frm.m_Zaduzenje.CONTACT_ID = gContact
            Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "datDatumStart").Value = Today
            Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "datDatumStop").Value = Today.AddDays(30)
            Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neIznos").Value = 40
            C(frm, "txtDescription").Text = "Članarina " & sTag
            ' The first save raises no message at all and gives the charge a database ID.
            Assert.Empty(MessagesOf(Sub() Press(frm, "btnSave")))
            Assert.True(frm.m_Zaduzenje.ID > 0)
            ' After Edit, the amount changes to 55 and the description changes on screen only.
            ' Cancel raises the exit question, which is answered through MessagesOf's second
            ' argument, and the form must then show the stored 40 and the original description
            ' again.
            Press(frm, "btnEdit")
            Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neIznos").Value = 55
            C(frm, "txtDescription").Text = "Izmijenjeno " & sTag
            Assert.Equal({sQuestion}, MessagesOf(Sub() Press(frm, "btnCancel"), sQuestion).ToArray())
            Assert.Equal(40D, CDec(Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neIznos").Value))
            Assert.Equal("Članarina " & sTag, C(frm, "txtDescription").Text)
            frm.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Loyalty points: the bills of a card earn points (amount x earned ratio) and spend them (the loyalty article, its
    ''' negative value / spent ratio) when saved, once however often a bill is saved; a bill without a card earns nothing;
    ''' the card screen shows the balance (frm_MEM_LOYALTY_INFO).
    ''' </summary>
    <Fact>
    Public Sub BillsOfACardEarnAndSpendLoyaltyPoints()
        ' The type's amount is 0; it only owns the card, and all the points come from the bills
        ' below.
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Loyalty " & Guid.NewGuid().ToString("N").Substring(0, 6), .IZNOS = 0}
        oTip.Insert()
        Dim gContact As Guid = Guid.NewGuid()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Tena', 'Babić')", gContact)
        Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = "L" & Guid.NewGuid().ToString("N").Substring(0, 7), .IS_ACTIVE = True}
        oCard.Insert()
        ' Loyalty is switched on in DB_SETTINGS, and the loyalty ratios and article are stored
        ' next; both settings objects below are rebuilt after these updates.
        Scalar("UPDATE DB_SETTINGS SET MEM_HAVE_LOYALTY = 1")
        ' Adding the card's ID gives an article ID that differs for each card, so this test's
        ' loyalty line is never confused with one from another run.
        Dim iLoyaltyArt As Integer = 900000 + oCard.ID
        ' The ratios drive every expected figure: 100 × 0.1 = 10 points, 30 × 0.1 = 3 points, and
        ' a loyalty line of -0.25 / 0.05 = -5 points.
        Call New DAL_DB_CLANARINE(G_ConString).LOYALTY_SETTINGS_UPDATE(New MEM_LOYALALTY_SETTINGS With {.MEM_LOYALTY_EARNED_POINT_RATIO = 0.1, .MEM_LOYALTY_POINT_SPENT_RATIO = 0.05, .MEM_LOYALTY_ART_ID = iLoyaltyArt})
        G_Postavke_DB = New BASE_Postavke_System
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System

        ' Bills: 2 x 50 on the card; 30 and 5 points spent (-0.25) on the card; 80 without a card.
        Dim NewBill = Function(oMemID As Object, aLines As Object()()) As Integer
                          ' NewBill inserts a bill header for a card (or DBNull for none) and the
                          ' contact, then one line per entry of article ID, count and price, using
                          ' the price for all three price columns. It returns the new bill's ID.
                          Dim iBill As Integer = CInt(Scalar("INSERT INTO BILLS (BL_MEM_ID, BL_DATE_DOCUMENT, BL_CONTACT_ID) VALUES (@p0, NOW(3), @p1); SELECT LAST_INSERT_ID()", oMemID, gContact.ToString()))
                          For Each a As Object() In aLines
                              Scalar("INSERT INTO BILLS_ARTIKLI (BA_BL_ID, BA_ART_ID, BA_COUNT, BA_PRICE, BA_MPC, BA_MPC_WITH_DISCOUNT) VALUES (@p0, @p1, @p2, @p3, @p3, @p3)", iBill, a(0), a(1), a(2))
                          Next
                          Return iBill
                      End Function
        Dim aBills As Integer() = {NewBill(oCard.ID, {New Object() {DBNull.Value, 2, 50}}),
                                   NewBill(oCard.ID, {New Object() {DBNull.Value, 1, 30}, New Object() {iLoyaltyArt, 1, -0.25}}),
                                   NewBill(DBNull.Value, {New Object() {DBNull.Value, 1, 80}})}
        ' The second bill is transferred twice, yet the detail still has one row for each card
        ' bill, so a repeated save adds no points.
        For Each iBill As Integer In aBills.Concat({aBills(1)})
            Call New FIN_Bill(iBill).Loyaltytransfer()
        Next

        Dim dtDetail As DataTable = New DAL_DB_CLANARINE(G_ConString).LOYALTY_LIST_POINTS_DETAIL_FILTER(New BASE_FILTER With {.CLANSKA_ISKAZNICA_ID = oCard.ID})
        ' Earned points per bill come out as 10 and 3. The 3 shows that the -0.25 loyalty line
        ' adds nothing to bill 2's earnings, since (30 - 0.25) × 0.1 would not give 3.
        Assert.Equal(New Decimal() {10D, 3D}, dtDetail.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("POINTS_EARNED"))).ToArray())
        Assert.Equal(New Decimal() {0D, -5D}, dtDetail.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("POINTS_SPEND"))).ToArray())
        ' The bill without a card leaves no MEM_LOYALTY_POINTS row at all.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM MEM_LOYALTY_POINTS WHERE LP_BL_ID = @p0", aBills(2))))

        Dim sBalance As String = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_MEM_ClanskaIskaznica
                    frm.Show()
                    frm.LoadClanskaIskaznica(New MEM_MembershipCard(oCard.ID))
                    Assert.Equal(1, WhileOpen(Of frm_MEM_LOYALTY_INFO)(
                        Sub(f)
                            sBalance = C(f, "lblFind").Text
                            f.Close()
                        End Sub,
                        Sub() Press(frm, "btnLoyalty")))
                End Using
            End Sub)
        Assert.Empty(lShown)
        ' The balance is 10 + 3 - 5 = 8. The prefix check and the separate "40" check accept
        ' either 0.40 or 0,40, which is what 8 points at the spent ratio of 0.05 come to.
        Assert.StartsWith("Stanje bodova: 8  (0", sBalance)
        Assert.Contains("40", sBalance)
    End Sub
End Class

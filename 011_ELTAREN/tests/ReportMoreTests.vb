' Seeds bills, bill lines, orders, offers, statements and other rows through plain SQL, each test
' in a year or under a Tag() suffix of its own, then opens ELTAREN's report forms and checks their
' result tables, grids and printed PDFs against sums worked out by hand from those rows. Exec runs
' the SQL on the fixture's database, InsertLines lays down the set of bill lines whose totals
' (base 148, tax 34.84, gross 182.84) recur in many tests, and Report opens a form, lets it load
' with no message box and disposes it. RunAction and Total serve the tests that read a grid or
' call a data action directly.
Imports System.Data.SqlClient

''' <summary>
''' More report forms (frm_IZV_*) through ELTAREN's own code against the SQL stand-in: each test inserts its
''' bills in a year of its own and checks the report's rows and totals against them (ReportTests covers the
''' payment-type recapitulation and the IOS).
''' </summary>
Public Class ReportMoreTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' Connection string of the fixture's database, kept so Exec can open its own connections
    ''' without going through the globals the forms read.
    ''' </summary>
    Private ReadOnly m_ConnString As String

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so these globals are set again
    ''' before every test; the forms read the connection, logged user 1 and both settings objects
    ''' from them.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        m_ConnString = oDB.ConnString
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    ''' <summary>
    ''' Opens a new connection on every call and returns ExecuteScalar's value: the first column of
    ''' the first row of the first result set, or Nothing when no statement returns rows. In a batch
    ''' such as "INSERT ...; SELECT LAST_INSERT_ID()" the insert returns no rows, so the id from the
    ''' SELECT is what comes back.
    ''' </summary>
    Private Function Exec(ByVal sSql As String) As Object
        Using oConn As New SqlConnection(m_ConnString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                ' Returning from inside both Using blocks still disposes the command and closes
                ' the connection before the value reaches the caller.
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Opens a report for the year's filter (it runs at once) and hands it to oCheck; disposed after.</summary>
    Private Shared Sub Report(Of T As frm_IZV_BASE_REPORT)(ByVal oNew As Func(Of T), ByVal oCheck As Action(Of T))
        ' Starts as Nothing so the Finally block can tell whether the factory failed before a form
        ' existed.
        Dim frm As T = Nothing
        Try
            ' Construction and Show run inside MessageBoxesOf, so any message box raised while the
            ' report loads its data fails the test here instead of waiting for an answer.
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = oNew()
                                            frm.Show()
                                        End Sub))
            ' A null ResultTable means the load never produced a table; asserting it first turns
            ' that into a clear failure rather than a null reference inside oCheck.
            Assert.NotNull(frm.ResultTable)
            oCheck(frm)
        Finally
            ' Runs even when an assertion in oCheck throws, so a failing check still disposes its
            ' form.
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Covers one calendar year, from midnight of 1 January to midnight of 31 December; for example
    ''' Year(2041) takes in every bill below and leaves 4-R-42, dated 2042, out.
    ''' </summary>
    Private Shared Function Year(ByVal iYear As Integer) As BASE_FILTER
        Return New BASE_FILTER With {.DateFrom = New Date(iYear, 1, 1), .DateTo = New Date(iYear, 12, 31)}
    End Function

    ' Bills of 2041: two to a customer on 3 Feb (125 and 45.20), one without a customer on 10 Mar (25, no user);
    ' one in 2042 stays out. Per user, per customer, per day and per month the sums are those of the bills.
    <Fact>
    Public Sub BillRecaps_PerUserCustomerDayAndMonth()
        ' Gross amounts are price plus tax: 1-R-41 is 100 + 25 = 125, 2-R-41 is 40 + 5.2 = 45.2,
        ' both for the customer and user 1; 3-R-41 is 20 + 5 = 25 with neither. The customer is
        ' found by its OIB in each subquery, so these inserts rely on that OIB being unique in
        ' COMPANY.
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Rang Kupac d.o.o.', '41000000001');" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_COMPANY_ID, BL_USR_ID_CREATED, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT) VALUES" &
             " ('1-R-41', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '41000000001'), 1, 100, 25, '2041-02-03 10:00')," &
             " ('2-R-41', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '41000000001'), 1, 40, 5.2, '2041-02-03 15:00')," &
             " ('3-R-41', NULL, NULL, 20, 5, '2041-03-10 09:00')," &
             " ('4-R-42', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '41000000001'), 1, 80, 20, '2042-01-02 09:00')")
        ' Used by the first report only; the others each get a new filter from Year(2041), so no
        ' two forms share one filter object.
        Dim oFilter As BASE_FILTER = Year(2041)

        Report(Function() New frm_IZV_ZBIRNO_KORISNICI(oFilter, False),
               Sub(frm)
                   ' Two user rows, user 1 and the bill without a user; 3 bills and 125 + 45.2 +
                   ' 25 = 195.2 in all, of which user 1 holds 125 + 45.2 = 170.2.
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   Assert.Equal(3.0, frm.GetTotal("BROJ_RACUNA"))
                   ' Compared to 2 decimal places because sums such as 125 + 45.2 in Double can
                   ' carry binary rounding.
                   Assert.Equal(195.2, frm.GetTotal("IZNOS"), 2)
                   Assert.Equal(170.2, CDbl(frm.ResultTable.Select("USR_ID = 1").Single()("IZNOS")), 2)
               End Sub)
        ' Only bills with a customer rank, so 3-R-41 gives no row and the single row holds both
        ' bills: base 100 + 40 = 140, gross 170.2.
        Report(Function() New frm_IZV_FIN_RANG_LISTA_KUPACA(Year(2041), False),
               Sub(frm)
                   Dim r As DataRow = frm.ResultTable.Rows.Cast(Of DataRow).Single()
                   Assert.Equal("Rang Kupac d.o.o.", CStr(r("CompanyName")))
                   Assert.Equal(2, CInt(r("BROJ_RACUNA")))
                   Assert.Equal(140.0, frm.GetTotal("OSNOVICA"), 2)
                   Assert.Equal(170.2, frm.GetTotal("IZNOS"), 2)
               End Sub)
        Report(Function() New frm_IZV_PRODAJA_PERIODICNA_DANI(Year(2041), False),
               Sub(frm)
                   ' Two days, 3 Feb and 10 Mar; Rows(0) holding 170.2 relies on the rows coming
                   ' in date order, 3 Feb first.
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   Assert.Equal(170.2, CDbl(frm.ResultTable.Rows(0)("IZNOS")), 2)
                   Assert.Equal(195.2, frm.GetTotal("IZNOS"), 2)
                   Assert.Equal(3.0, frm.GetTotal("BROJ_RACUNA"))
               End Sub)
        Report(Function() New frm_IZV_PRODAJA_PERIODICNA_MJESECI(Year(2041), False),
               Sub(frm)
                   ' Month numbers in row order: February (bills 1 and 2) before March (bill 3).
                   Assert.Equal(New Integer() {2, 3}, frm.ResultTable.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("MJESEC"))).ToArray())
                   Assert.Equal(195.2, frm.GetTotal("IZNOS"), 2)
                   ' Printed through frm_Report into the report stand-in.
                   Dim oRep As frm_Report = Nothing
                   ' PrepareReport must build its frm_Report without showing any message box; the
                   ' report is disposed right after the check.
                   Assert.Empty(MessageBoxesOf(Sub() oRep = frm.PrepareReport()))
                   Assert.NotNull(oRep)
                   oRep.Dispose()
               End Sub)
    End Sub

    ' Bill lines of a year (2043, 2045): on 2 May 2 x 50 at 25 % (article A, group 1) and 1 x 20 at 13 % less 10 % (article B,
    ' group 2); on 3 May 3 x 10 at 25 % (article C, group 1). Purchase prices A 30, B 12, C 6.
    Private Sub InsertLines(ByVal iYear As Integer)
        ' Every "YY" is replaced, including the one in '20YY-05-02', so the dates stay four-digit
        ' only for years whose Mod 100 has two digits, as 2043 gives '2043-05-02'. The names carry
        ' the suffix so each lookup subquery finds one row; a second call with the same year would
        ' make them return several rows and the insert would fail. Worked lines: A 2 x 50 = 100,
        ' tax 25; B 20 less 10 % = 18, tax 13 % = 2.34 (bill 118 + 27.34); C 3 x 10 = 30, tax 7.5.
        ' Totals: base 148, tax 34.84, gross 182.84, purchase 60 + 12 + 18 = 90.
        Exec(("INSERT INTO TAXES (TAX_NAME, TAX_VALUE) VALUES ('R25-YY', 25), ('R13-YY', 13);" & vbCrLf &
             "INSERT INTO ARTIKAL_GRUPE (AG_NAME) VALUES ('Grupa1-YY'), ('Grupa2-YY');" & vbCrLf &
             "INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV, ART_GROUP_ID, ART_PRICE_NABAVA) VALUES" &
             " ('AYY', 'Artikl AYY', (SELECT AG_ID FROM ARTIKAL_GRUPE WHERE AG_NAME = 'Grupa1-YY'), 30)," &
             " ('BYY', 'Artikl BYY', (SELECT AG_ID FROM ARTIKAL_GRUPE WHERE AG_NAME = 'Grupa2-YY'), 12)," &
             " ('CYY', 'Artikl CYY', (SELECT AG_ID FROM ARTIKAL_GRUPE WHERE AG_NAME = 'Grupa1-YY'), 6);" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT) VALUES ('1-L-YY', 118, 27.34, '20YY-05-02 10:00'), ('2-L-YY', 30, 7.5, '20YY-05-03 10:00');" & vbCrLf &
             "INSERT INTO BILLS_ARTIKLI (BA_BL_ID, BA_ART_ID, BA_COUNT, BA_PRICE, BA_DISCOUNT, BA_TAX_ID) VALUES" &
             " ((SELECT BL_ID FROM BILLS WHERE BL_LABEL = '1-L-YY'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'AYY'), 2, 50, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'R25-YY'))," &
             " ((SELECT BL_ID FROM BILLS WHERE BL_LABEL = '1-L-YY'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'BYY'), 1, 20, 10, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'R13-YY'))," &
             " ((SELECT BL_ID FROM BILLS WHERE BL_LABEL = '2-L-YY'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'CYY'), 3, 10, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'R25-YY'))").Replace("YY", (iYear Mod 100).ToString()))
    End Sub

    ' Per tax rate (book of outgoing bills) and per day and rate: base 130 + 18, tax 32.50 + 2.34.
    <Fact>
    Public Sub TaxRecaps_PerRateAndPerDay()
        ' The year 2043 is used by no other test, so only these two bills fall into the reports'
        ' filter.
        InsertLines(2043)
        Report(Function() New frm_IZV_IRA_GROUP(Year(2043), False),
               Sub(frm)
                   ' One row per tax rate used, 25 % and 13 %.
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   ' The rate's name carries the year suffix that InsertLines wrote, 'R25-43'.
                   Dim r25 As DataRow = frm.ResultTable.Select("TAX_NAME = 'R25-43'").Single()
                   ' Both bills have a 25 % line: base 100 + 30 = 130, tax 25 + 7.5 = 32.5.
                   Assert.Equal(2, CInt(r25("BROJ_RACUNA")))
                   Assert.Equal(130.0, CDbl(r25("OSNOVICA")), 2)
                   Assert.Equal(32.5, CDbl(r25("PDV")), 2)
                   ' Adding the 13 % row (base 18, tax 2.34) gives 148 base, 34.84 tax and 182.84
                   ' gross.
                   Assert.Equal(148.0, frm.GetTotal("OSNOVICA"), 2)
                   Assert.Equal(34.84, frm.GetTotal("PDV"), 2)
                   Assert.Equal(182.84, frm.GetTotal("IZNOS"), 2)
               End Sub)
        Report(Function() New frm_IZV_ZBIRNO_TAX_DANI(Year(2043), False),
               Sub(frm)
                   ' Rows per day and rate: 2 May at 25 %, 2 May at 13 % and 3 May at 25 %.
                   Assert.Equal(3, frm.ResultTable.Rows.Count)
                   Assert.Equal(148.0, frm.GetTotal("OSNOVICA"), 2)
                   Assert.Equal(182.84, frm.GetTotal("IZNOS"), 2)
               End Sub)
    End Sub

    ' Per article group, margin per bill (sale less purchase value) and the discounts given.
    <Fact>
    Public Sub GroupMarginAndDiscountRecaps()
        ' Year 2045 gives its own articles and groups, named with the suffix 45.
        InsertLines(2045)
        Report(Function() New frm_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPAMA_ARTIKALA(Year(2045), False),
               Sub(frm)
                   ' Grupa1 holds A and C: quantity 2 + 3 = 5, base 100 + 30 = 130; Grupa2 holds B
                   ' alone with its discounted base of 18.
                   Dim r1 As DataRow = frm.ResultTable.Select("AG_NAME = 'Grupa1-45'").Single()
                   Assert.Equal(5.0, CDbl(r1("KOLICINA")), 2)
                   Assert.Equal(130.0, CDbl(r1("OSNOVICA")), 2)
                   Assert.Equal(18.0, CDbl(frm.ResultTable.Select("AG_NAME = 'Grupa2-45'").Single()("OSNOVICA")), 2)
                   Assert.Equal(182.84, frm.GetTotal("IZNOS"), 2)
               End Sub)
        ' Purchase value is purchase price times quantity, not reduced by the discount: bill 1 is
        ' 2 x 30 + 1 x 12 = 72 against a sale of 118, margin 46; bill 2 is 3 x 6 = 18 against 30,
        ' margin 12. Totals: 148 sale, 90 purchase, 58 margin.
        Report(Function() New frm_IZV_FIN_RUC_BILL(Year(2045), False),
               Sub(frm)
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   Dim r1 As DataRow = frm.ResultTable.Select("BL_LABEL = '1-L-45'").Single()
                   Assert.Equal(72.0, CDbl(r1("NABAVNA_VRIJEDNOST")), 2)
                   Assert.Equal(46.0, CDbl(r1("RUC")), 2)
                   Assert.Equal(148.0, frm.GetTotal("PRODAJNA_VRIJEDNOST"), 2)
                   Assert.Equal(90.0, frm.GetTotal("NABAVNA_VRIJEDNOST"), 2)
                   Assert.Equal(58.0, frm.GetTotal("RUC"), 2)
               End Sub)
        ' Only B's line has a discount, so the report has a single row; without the discount 20
        ' plus 13 % is 22.6, the 10 % discount is 2.26 and 20.34 remains.
        Report(Function() New frm_IZV_MP_RekapPopusta(Year(2045), False),
               Sub(frm)
                   Dim r As DataRow = frm.ResultTable.Rows.Cast(Of DataRow).Single()
                   Assert.Equal("B45", CStr(r("ART_SIFRA")))
                   Assert.Equal(22.6, frm.GetTotal("IZNOS_BEZ_POPUSTA"), 2)
                   Assert.Equal(2.26, frm.GetTotal("POPUST"), 2)
                   Assert.Equal(20.34, frm.GetTotal("IZNOS"), 2)
               End Sub)
    End Sub

    ' A customer's bills of 2044 (125 and 45.20) with 50 paid on the first: the debtors list and the
    ' customer's card; advance bills: one of 125 used by a final bill, one of 62.50 still open.
    <Fact>
    Public Sub DebtorsCustomerCardAndAdvances()
        ' The customer's bills are 125 and 45.2 gross; the closing of 50 on 5 Apr is tied to the
        ' first through ZAT_BL_ID.
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Duznik 44 d.o.o.', '44000000001');" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_COMPANY_ID, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT) VALUES" &
             " ('1-D-44', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '44000000001'), 100, 25, '2044-04-01 10:00')," &
             " ('2-D-44', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '44000000001'), 40, 5.2, '2044-04-02 10:00');" & vbCrLf &
             "INSERT INTO ZATVARANJA (ZAT_DATUM, ZAT_IZNOS, ZAT_BL_ID) SELECT '2044-04-05', 50, BL_ID FROM BILLS WHERE BL_LABEL = '1-D-44'")
        ' The customer's id, looked up by OIB, goes into the customer card's filter below.
        Dim iCompany As Integer = CInt(Exec("SELECT COMPANY_ID FROM COMPANY WHERE OIB = '44000000001'"))

        ' FindString narrows the debtors to this customer: 2 bills, 170.2 owed, 50 paid, 120.2
        ' open.
        Report(Function() New frm_IZV_FIN_LISTA_DUZNIKA(New BASE_FILTER With {.DateFrom = New Date(2044, 1, 1), .DateTo = New Date(2044, 12, 31), .FindString = "Duznik 44"}, False),
               Sub(frm)
                   Dim r As DataRow = frm.ResultTable.Rows.Cast(Of DataRow).Single()
                   Assert.Equal(2, CInt(r("BROJ_RACUNA")))
                   Assert.Equal(170.2, frm.GetTotal("IZNOS"), 2)
                   Assert.Equal(50.0, frm.GetTotal("PLACENO"), 2)
                   Assert.Equal(120.2, frm.GetTotal("OTVORENO"), 2)
               End Sub)
        ' The card needs the customer's id and name in its filter.
        Report(Function() New frm_IZV_KARTICA_KUPCA(New BASE_FILTER With {.DateFrom = New Date(2044, 1, 1), .DateTo = New Date(2044, 12, 31), .CompanyID = iCompany, .CompanyName = "Duznik 44 d.o.o."}, False),
               Sub(frm)
                   ' Three rows in date order: 1 Apr debit 125 (balance 125), 2 Apr debit 45.2
                   ' (170.2), 5 Apr credit 50 (120.2); Rows(2) relies on that order for the final
                   ' balance.
                   Assert.Equal(3, frm.ResultTable.Rows.Count)
                   Assert.Equal(170.2, frm.GetTotal("DUGUJE"), 2)
                   Assert.Equal(50.0, frm.GetTotal("POTRAZUJE"), 2)
                   Assert.Equal(120.2, CDbl(frm.ResultTable.Rows(2)("SALDO")), 2)
               End Sub)

        ' Advance bills as the advance card saves them (type 2, the gross amount in BL_AVANS); the first taken into a final bill.
        Exec("INSERT INTO BILLS (BL_LABEL, BL_BT_ID, BL_AVANS, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT) VALUES ('1-A-44', 2, 125, 100, 25, '2044-06-01 10:00'), ('2-A-44', 2, 62.5, 50, 12.5, '2044-06-02 10:00');" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT) VALUES ('3-Z-44', 200, 50, '2044-06-10 10:00');" & vbCrLf &
             "INSERT INTO BILLS_AVANSI (BAV_AVANS_ID, BAV_BL_ID, BAV_PRICE, BAV_PDV) SELECT a.BL_ID, z.BL_ID, 125, 25 FROM BILLS a, BILLS z WHERE a.BL_LABEL = '1-A-44' AND z.BL_LABEL = '3-Z-44'")
        ' Rows are the two type-2 bills only; 3-Z-44 is a final bill, not an advance, so it is not
        ' listed.
        Report(Function() New frm_IZV_REKAPITULACIJA_AVANSA(Year(2044), False),
               Sub(frm)
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   ' The advance row names the bill that used it, taken from the BILLS_AVANSI
                   ' link.
                   Assert.Equal("3-Z-44", CStr(frm.ResultTable.Select("BL_LABEL = '1-A-44'").Single()("RACUN_ISKORISTEN")))
                   ' 125 + 62.5 = 187.5 gross, of which 125 is used and 62.5 is still open.
                   Assert.Equal(187.5, frm.GetTotal("IZNOS"), 2)
                   Assert.Equal(125.0, frm.GetTotal("ISKORISTENO"), 2)
                   Assert.Equal(62.5, frm.GetTotal("OTVORENO"), 2)
               End Sub)
    End Sub

    ' Sales by article line (frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI): every line of the year with its amount
    ' without and with tax; a shorter period on the screen keeps only its lines.
    <Fact>
    Public Sub SalesByArticleLine()
        ' Year 2047, used by no other test.
        InsertLines(2047)
        Dim frm As frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' Unlike the other reports, this one gets True as its
                                            ' second argument.
                                            frm = New frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI(Year(2047), True)
                                            frm.Show()
                                        End Sub))
            ' Controls.Find with searchAll True looks through nested containers; indexing (0)
            ' throws when no control of that name exists.
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Dim dt As DataTable = CType(grd.DataSource, DataTable)
            ' One grid row per bill line: A, B and C.
            Assert.Equal(3, grd.Rows.Count)
            ' The lambda reads the local dt each time it runs, and VB closures capture the
            ' variable itself, so after dt is reassigned below Sum reads the new table.
            Dim Sum = Function(sCol As String) dt.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r(sCol)))
            ' Quantities 2 + 1 + 3 = 6, base 148, gross 182.84.
            Assert.Equal(6.0, Sum("BA_COUNT"), 2)
            Assert.Equal(148.0, Sum("TOTAL"), 2)
            Assert.Equal(182.84, Sum("TOTAL_BRUTO"), 2)
            ' B's line keeps its bill, its group and its gross 18 + 2.34 = 20.34.
            Dim rB As DataRow = dt.Select("ART_SIFRA = 'B47'").Single()
            Assert.Equal("1-L-47", CStr(rB("BL_LABEL")))
            Assert.Equal("Grupa2-47", CStr(rB("AG_NAME")))
            Assert.Equal(20.34, CDbl(rB("TOTAL_BRUTO")), 2)

            ' Narrowed to the 3rd of May by the period on the screen: only article C's line.
            CType(frm.Controls.Find("dtStart", True)(0), DateTimePicker).Value = New Date(2047, 5, 3)
            ' With the start moved to 3 May, only C's line is left, 30 plus 25 % = 37.5.
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' The search binds a new table to the grid, so the table is read again from
            ' DataSource.
            dt = CType(grd.DataSource, DataTable)
            Assert.Equal("C47", CStr(dt.Rows.Cast(Of DataRow).Single()("ART_SIFRA")))
            Assert.Equal(37.5, Sum("TOTAL_BRUTO"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Incoming bills of 2048 from a supplier (200 + 50 tax, 80 + 20 tax) with 100 paid on the first: the
    ' list of debts to suppliers; outgoing bills of 2049 open at the end of June (one paid in full stays out).
    <Fact>
    Public Sub SupplierDebtsAndOpenBills()
        ' Bill 4801 is 1 x 200 with tax 50 (250 gross); bill 4802 is 2 x 40, stored base 80 with
        ' tax 20 (100 gross); 100 paid on 4801 through ZAT_UR_ID.
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Dobavljac 48 d.o.o.', '48000000001');" & vbCrLf &
             "INSERT INTO ULAZNI_RACUNI (UR_BROJ, UR_COMPANY_ID, UR_DATE_DOCUMENT) VALUES" &
             " (4801, (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '48000000001'), '2048-02-01')," &
             " (4802, (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '48000000001'), '2048-02-15');" & vbCrLf &
             "INSERT INTO ULAZNI_RACUNI_ARTIKLI (URA_UR_ID, URA_COUNT, URA_PRICE, URA_STAVKA_VPC, URA_STAVKA_TAX)" &
             " SELECT UR_ID, 1, 200, 200, 50 FROM ULAZNI_RACUNI WHERE UR_BROJ = 4801 UNION ALL SELECT UR_ID, 2, 40, 80, 20 FROM ULAZNI_RACUNI WHERE UR_BROJ = 4802;" & vbCrLf &
             "INSERT INTO ZATVARANJA (ZAT_DATUM, ZAT_IZNOS, ZAT_UR_ID) SELECT '2048-03-01', 100, UR_ID FROM ULAZNI_RACUNI WHERE UR_BROJ = 4801")
        ' FindString narrows to this supplier: 2 bills, 250 + 100 = 350 owed, 100 paid, 250 open.
        Report(Function() New frm_IZV_FIN_LISTA_DUGA_DOBAVLJACIMA(New BASE_FILTER With {.DateFrom = New Date(2048, 1, 1), .DateTo = New Date(2048, 12, 31), .FindString = "Dobavljac 48"}, False),
               Sub(frm)
                   Dim r As DataRow = frm.ResultTable.Rows.Cast(Of DataRow).Single()
                   Assert.Equal(2, CInt(r("BROJ_RACUNA")))
                   Assert.Equal(350.0, frm.GetTotal("IZNOS"), 2)
                   Assert.Equal(100.0, frm.GetTotal("PLACENO"), 2)
                   Assert.Equal(250.0, frm.GetTotal("OTVORENO"), 2)
               End Sub)

        ' Gross amounts: 1-O 125 (25 paid on 20 Jun), 2-O 50 (unpaid), 3-O 25 (25 paid on 10 Jun,
        ' nothing open), 4-O dated in July, after the period.
        Exec("INSERT INTO BILLS (BL_LABEL, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT, BL_DATE_VALUTA) VALUES" &
             " ('1-O-49', 100, 25, '2049-06-01 10:00', '2049-06-15'), ('2-O-49', 40, 10, '2049-06-02 10:00', '2049-06-16')," &
             " ('3-O-49', 20, 5, '2049-06-03 10:00', '2049-06-17'), ('4-O-49', 60, 15, '2049-07-05 10:00', '2049-07-20');" & vbCrLf &
             "INSERT INTO ZATVARANJA (ZAT_DATUM, ZAT_IZNOS, ZAT_BL_ID) SELECT '2049-06-10', 25, BL_ID FROM BILLS WHERE BL_LABEL = '3-O-49'" &
             " UNION ALL SELECT '2049-06-20', 25, BL_ID FROM BILLS WHERE BL_LABEL = '1-O-49'")
        ' The period is June 2049 only, so 4-O-49 is outside it.
        Report(Function() New frm_IZV_FIN_OtvoreniRacuniZaduzenja(New BASE_FILTER With {.DateFrom = New Date(2049, 6, 1), .DateTo = New Date(2049, 6, 30)}, False),
               Sub(frm)
                   ' Only this test's labels are kept, so any other row in the result does not
                   ' change the comparison; the expected order is 1-O before 2-O.
                   Dim lOpen As String() = frm.ResultTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("BL_LABEL"))).Where(Function(l) l.EndsWith("-O-49")).ToArray()
                   Assert.Equal(New String() {"1-O-49", "2-O-49"}, lOpen)
                   Dim r1 As DataRow = frm.ResultTable.Select("BL_LABEL = '1-O-49'").Single()
                   ' Of 125 gross, 25 is paid and 100 is open.
                   Assert.Equal(25.0, CDbl(r1("PLACENO")), 2)
                   Assert.Equal(100.0, CDbl(r1("OTVORENO")), 2)
                   ' 15 days: from the due date of 15 June to the period's end of 30 June.
                   Assert.Equal(15, CInt(r1("DANA_KASNJENJA")))
               End Sub)
    End Sub

    ' Retail bill recapitulation (frm_IZV_MP_RekapRac) over the lines of 2046, article C a service: per bill the
    ' sale without and with tax, purchase value and margin of goods and services, the discount; the bill type
    ' "with a discount" keeps only the first bill.
    <Fact>
    Public Sub RetailBillRecapitulation()
        ' Year 2046 for this test alone.
        InsertLines(2046)
        ' Marks C as a service, so its line is counted on the services side of each split column.
        Exec("UPDATE ARTIKLI SET ART_IS_USLUGA = 1 WHERE ART_SIFRA = 'C46'")
        Dim frm As frm_IZV_MP_RekapRac = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_MP_RekapRac(Year(2046), False)
                                            frm.Show()
                                        End Sub))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            ' This grid is bound to a DataView, so Sum goes through DataRowView; it reads
            ' DataSource at every call.
            Dim Sum = Function(sCol As String) CType(grd.DataSource, DataView).Cast(Of DataRowView).Sum(Function(r) CDbl(r(sCol)))
            ' One row per bill, 1-L-46 and 2-L-46.
            Assert.Equal(2, grd.Rows.Count)
            ' Base on the goods side is A 100 + B 18 = 118; the service C adds 30 on the services
            ' side.
            Assert.Equal(118.0, Sum("VPC_PRICE_ARTIKLI_ROBA"), 2)
            Assert.Equal(30.0, Sum("VPC_PRICE_ARTIKLI_USLUGE"), 2)
            ' Gross on the goods side is 125 + 20.34 = 145.34, the service 37.5.
            Assert.Equal(145.34, Sum("MPC_PRICE_ARTIKLI_ROBA"), 2)
            Assert.Equal(37.5, Sum("MPC_PRICE_ARTIKLI_USLUGE"), 2)
            ' Purchase value: goods 2 x 30 + 1 x 12 = 72, service 3 x 6 = 18.
            Assert.Equal(72.0, Sum("VPC_NABAVA_ARTIKLI_ROBA"), 2)
            Assert.Equal(18.0, Sum("VPC_NABAVA_ARTIKLI_USLUGE"), 2)
            ' Margin 148 - 90 = 58 over both sides.
            Assert.Equal(58.0, Sum("RUC_TOTAL"), 2)
            ' The only discount is B's, 2.26.
            Assert.Equal(2.26, Sum("POPUST"), 2)
            Assert.Equal(182.84, Sum("BL_FIS_TOTAL"), 2)

            ' The sixth entry of the bill-type box picks the bills with a discount; only 1-L-46
            ' has a discounted line.
            CType(frm.Controls.Find("cmbTip", True)(0), ComboBox).SelectedIndex = 5
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' After the search the grid is still bound to a DataView, whose first row is the
            ' discounted bill.
            Assert.Equal("1-L-46", CStr(CType(grd.DataSource, DataView)(0)("BL_LABEL")))
            Assert.Equal(1, grd.Rows.Count)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Offers by article line (frm_IZV_FIN_PONUDE_ARTIKLI_POJED): two offers of 2050 with the articles of that
    ' year, the first reserving its goods; the period on the screen gives all three lines, "reserved" the first two.
    <Fact>
    Public Sub OffersByArticleLine()
        ' InsertLines supplies the year-2050 taxes and articles the offers refer to; its bills are
        ' not read by this report.
        InsertLines(2050)
        ' Offer 1 is reserved with A's and B's lines, offer 2 is not and has C's line; the
        ' quantities, prices and discounts match the bill lines, so the totals come out the same.
        Exec("INSERT INTO OFFERS (OFF_LABEL, OFF_DATE_DOCUMENT, OFF_IS_RESERVED) VALUES ('1-P-50', '2050-03-01 10:00', 1), ('2-P-50', '2050-03-02 10:00', 0);" & vbCrLf &
             "INSERT INTO OFFERS_ARTIKLI (OA_OFF_ID, OA_ART_ID, OA_COUNT, OA_PRICE, OA_DISCOUNT, OA_TAX_ID) VALUES" &
             " ((SELECT OFF_ID FROM OFFERS WHERE OFF_LABEL = '1-P-50'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'A50'), 2, 50, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'R25-50'))," &
             " ((SELECT OFF_ID FROM OFFERS WHERE OFF_LABEL = '1-P-50'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'B50'), 1, 20, 10, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'R13-50'))," &
             " ((SELECT OFF_ID FROM OFFERS WHERE OFF_LABEL = '2-P-50'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'C50'), 3, 10, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'R25-50'))")
        Dim frm As frm_IZV_FIN_PONUDE_ARTIKLI_POJED = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' This form gets no filter, so the period is set on
                                            ' its controls.
                                            frm = New frm_IZV_FIN_PONUDE_ARTIKLI_POJED()
                                            frm.Show()
                                        End Sub))
            ' The year box is switched off and the date box on, so the search uses dtStart to
            ' dtEnd.
            CType(frm.Controls.Find("cbGodina", True)(0), CheckBox).Checked = False
            CType(frm.Controls.Find("cbDate", True)(0), CheckBox).Checked = True
            CType(frm.Controls.Find("dtStart", True)(0), DateTimePicker).Value = New Date(2050, 1, 1)
            CType(frm.Controls.Find("dtEnd", True)(0), DateTimePicker).Value = New Date(2050, 12, 31)
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            ' Reads grd.DataSource on every call, so it follows whichever table the last search
            ' bound.
            Dim Sum = Function(sCol As String) CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r(sCol)))
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' All three lines: quantity 6, base 148, tax 34.84, gross 182.84.
            Assert.Equal(3, grd.Rows.Count)
            Assert.Equal(6.0, Sum("OA_COUNT"), 2)
            Assert.Equal(148.0, Sum("TOTAL"), 2)
            Assert.Equal(34.84, Sum("PDV"), 2)
            Assert.Equal(182.84, Sum("TOTAL_BRUTO"), 2)

            ' Reserved offers only: offer 1's lines, A 125 + B 20.34 = 145.34.
            CType(frm.Controls.Find("cbReserved", True)(0), CheckBox).Checked = True
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Equal(2, grd.Rows.Count)
            Assert.Equal(145.34, Sum("TOTAL_BRUTO"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Offers by article line by the year box: with the year ten years back picked (the list's last), an offer of that
    ' year is listed and one of the year after is not.
    <Fact>
    Public Sub OffersByArticleLine_OfTheYearPicked()
        ' Tag() makes the labels unique; the year is ten years before the current one, and the
        ' offer of the year after it must not be listed.
        Dim s As String = Tag(), iYear As Integer = Now.Year - 10
        ' Both offers get one line of 1 x 10 without an article or tax.
        Exec("INSERT INTO OFFERS (OFF_LABEL, OFF_DATE_DOCUMENT) VALUES ('Y1-" & s & "', '" & iYear & "-06-01 10:00'), ('Y2-" & s & "', '" & (iYear + 1) & "-06-01 10:00');" & vbCrLf &
             "INSERT INTO OFFERS_ARTIKLI (OA_OFF_ID, OA_COUNT, OA_PRICE) SELECT OFF_ID, 1, 10 FROM OFFERS WHERE OFF_LABEL IN ('Y1-" & s & "', 'Y2-" & s & "')")
        Dim frm As frm_IZV_FIN_PONUDE_ARTIKLI_POJED = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_FIN_PONUDE_ARTIKLI_POJED()
                                            frm.Show()
                                            ' Index 10 is the last entry of the year box, the year
                                            ' ten back; picking it and searching inside
                                            ' MessageBoxesOf fails the test if either shows a box.
                                            Ctl(Of ComboBox)(frm, "cmbYear").SelectedIndex = 10
                                            Press(frm, "btnFind")
                                        End Sub))
            ' Contains and DoesNotContain are used because other offers of that year may already
            ' be in the database.
            Dim lLabels As List(Of String) = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems").DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("OFF_LABEL"))).ToList()
            Assert.Contains("Y1-" & s, lLabels)
            Assert.DoesNotContain("Y2-" & s, lLabels)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Incoming bills by line (frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED): a supplier's bills of 2051, one line with its
    ' amounts stored, two worked out from quantity, price, discount and rate; a later start keeps the second bill.
    <Fact>
    Public Sub IncomingBillsByLine()
        ' Line 'Roba 1' has its amounts stored (200, tax 50); 'Roba 2' and 'Usluga' store 0 and
        ' must be worked out from quantity, price, discount and rate.
        Exec("INSERT INTO TAXES (TAX_NAME, TAX_VALUE) VALUES ('U25-51', 25), ('U13-51', 13);" & vbCrLf &
             "INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Dobavljac 51 d.o.o.', '51000000001');" & vbCrLf &
             "INSERT INTO ULAZNI_RACUNI (UR_BROJ, UR_LABEL, UR_COMPANY_ID, UR_DATE_DOCUMENT) VALUES" &
             " (5101, '5101-U', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '51000000001'), '2051-02-01')," &
             " (5102, '5102-U', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '51000000001'), '2051-02-15');" & vbCrLf &
             "INSERT INTO ULAZNI_RACUNI_ARTIKLI (URA_UR_ID, URA_STAVKA_OPIS, URA_COUNT, URA_PRICE, URA_DISCOUNT, URA_TAX_ID, URA_STAVKA_VPC, URA_STAVKA_TAX)" &
             " SELECT UR_ID, 'Roba 1', 1, 200, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'U25-51'), 200, 50 FROM ULAZNI_RACUNI WHERE UR_BROJ = 5101" &
             " UNION ALL SELECT UR_ID, 'Roba 2', 2, 40, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'U25-51'), 0, 0 FROM ULAZNI_RACUNI WHERE UR_BROJ = 5101" &
             " UNION ALL SELECT UR_ID, 'Usluga', 3, 10, 10, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'U13-51'), 0, 0 FROM ULAZNI_RACUNI WHERE UR_BROJ = 5102")
        Dim frm As frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED()
                                            frm.Show()
                                        End Sub))
            ' Switching on the date box makes the search use the period below.
            CType(frm.Controls.Find("cbDate", True)(0), CheckBox).Checked = True
            CType(frm.Controls.Find("dtStart", True)(0), DateTimePicker).Value = New Date(2051, 1, 1)
            CType(frm.Controls.Find("dtEnd", True)(0), DateTimePicker).Value = New Date(2051, 12, 31)
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Dim Sum = Function(sCol As String) CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r(sCol)))
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' Worked lines: stored 200 + 50; 2 x 40 = 80 at 25 % gives 20; 3 x 10 = 30 less 10 % =
            ' 27 at 13 % gives 3.51. Totals: base 307, tax 73.51, gross 380.51.
            Assert.Equal(3, grd.Rows.Count)
            Assert.Equal(307.0, Sum("TOTAL"), 2)
            Assert.Equal(73.51, Sum("PDV"), 2)
            Assert.Equal(380.51, Sum("TOTAL_BRUTO"), 2)

            ' A start of 10 Feb drops 5101 (1 Feb) and keeps 5102 (15 Feb): 27 + 3.51 = 30.51.
            CType(frm.Controls.Find("dtStart", True)(0), DateTimePicker).Value = New Date(2051, 2, 10)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Equal("5102-U", CStr(CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Single()("UR_LABEL")))
            Assert.Equal(30.51, Sum("TOTAL_BRUTO"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Goods shipped against goods billed (frm_IZV_REKAPITULACIJA_OTPREMLJENE_FAKT_ROBE): two delivery notes of 2052,
    ' the first billed (A 5, B 2), the second not (A 3): per article shipped, billed and the difference.
    <Fact>
    Public Sub ShippedAgainstBilledGoods()
        ' Year 2052's articles and its bill 1-L-52, which the first delivery note points to.
        InsertLines(2052)
        ' Both headers are of document kind 3; the first is linked to 1-L-52 through SDZ_BILL_ID,
        ' the second to no bill. Each line's header is found by its date.
        Exec("INSERT INTO SKLADISTA (SKL_NAME) VALUES ('Skladiste 52');" & vbCrLf &
             "INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_DATE_DOCUMENT, SDZ_BILL_ID) VALUES" &
             " ((SELECT SKL_ID FROM SKLADISTA WHERE SKL_NAME = 'Skladiste 52'), 3, '2052-04-01', (SELECT BL_ID FROM BILLS WHERE BL_LABEL = '1-L-52'))," &
             " ((SELECT SKL_ID FROM SKLADISTA WHERE SKL_NAME = 'Skladiste 52'), 3, '2052-04-02', NULL);" & vbCrLf &
             "INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT)" &
             " SELECT z.SDZ_ID, a.ART_ID, 5 FROM SKL_DOK_ZAGLAVLJE z, ARTIKLI a WHERE z.SDZ_DATE_DOCUMENT = '2052-04-01' AND a.ART_SIFRA = 'A52'" &
             " UNION ALL SELECT z.SDZ_ID, a.ART_ID, 2 FROM SKL_DOK_ZAGLAVLJE z, ARTIKLI a WHERE z.SDZ_DATE_DOCUMENT = '2052-04-01' AND a.ART_SIFRA = 'B52'" &
             " UNION ALL SELECT z.SDZ_ID, a.ART_ID, 3 FROM SKL_DOK_ZAGLAVLJE z, ARTIKLI a WHERE z.SDZ_DATE_DOCUMENT = '2052-04-02' AND a.ART_SIFRA = 'A52'")
        ' Billed quantities come from the note that is linked to a bill, not from the bill's own
        ' lines: A's bill line is 2, but 5 counts as billed.
        Report(Function() New frm_IZV_REKAPITULACIJA_OTPREMLJENE_FAKT_ROBE(Year(2052), False),
               Sub(frm)
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   ' A: shipped 5 + 3 = 8, billed 5, difference 3; B: shipped 2, billed 2,
                   ' difference 0. Totals 10, 7 and 3.
                   Dim rA As DataRow = frm.ResultTable.Select("ART_SIFRA = 'A52'").Single()
                   Assert.Equal(8.0, CDbl(rA("OTPREMLJENO")), 2)
                   Assert.Equal(5.0, CDbl(rA("FAKTURIRANO")), 2)
                   Assert.Equal(3.0, CDbl(rA("RAZLIKA")), 2)
                   Assert.Equal(10.0, frm.GetTotal("OTPREMLJENO"), 2)
                   Assert.Equal(7.0, frm.GetTotal("FAKTURIRANO"), 2)
                   Assert.Equal(3.0, frm.GetTotal("RAZLIKA"), 2)
               End Sub)
    End Sub

    ' Material by the normatives of goods sold and shipped in 2066 (the two REPROMATERIJALA reports): article A's normative
    ' takes 0.5 of M1 and 2 of M2 a piece, C's 1 of M1; B has none. Bills (InsertLines): A 2, C 3; a bill of 2067 (A 10)
    ' stays out. Delivery notes: A 4; a receipt (A 5) stays out. Rows per material and normative, totals in ART_COUNT.
    <Fact>
    Public Sub MaterialsByNormativesOfBillsAndDeliveryNotes()
        ' Year 2066: bill 1-L-66 sells A 2, bill 2-L-66 sells C 3.
        InsertLines(2066)
        ' Only A and C get a normative, named 'Norma ' plus the article code; bill 9-L-67 of 2067
        ' sells A 10 and must stay out. The IF puts 4 of A on the header of kind 3 and 5 on the
        ' header of kind 1.
        Exec("INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV) VALUES ('M1-66', 'Materijal M1-66'), ('M2-66', 'Materijal M2-66');" & vbCrLf &
             "INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID) SELECT CONCAT('Norma ', ART_SIFRA), ART_ID FROM ARTIKLI WHERE ART_SIFRA IN ('A66', 'C66');" & vbCrLf &
             "INSERT INTO NORMATIV_ARTIKALS (NA_NORM_ID, NA_ARTIKAL_ID, NA_AMOUNT)" &
             " SELECT n.NORM_ID, m.ART_ID, 0.5 FROM NORMATIVS n, ARTIKLI m WHERE n.NORM_NAME = 'Norma A66' AND m.ART_SIFRA = 'M1-66'" &
             " UNION ALL SELECT n.NORM_ID, m.ART_ID, 2 FROM NORMATIVS n, ARTIKLI m WHERE n.NORM_NAME = 'Norma A66' AND m.ART_SIFRA = 'M2-66'" &
             " UNION ALL SELECT n.NORM_ID, m.ART_ID, 1 FROM NORMATIVS n, ARTIKLI m WHERE n.NORM_NAME = 'Norma C66' AND m.ART_SIFRA = 'M1-66';" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT) VALUES ('9-L-67', 500, 125, '2067-01-02 10:00');" & vbCrLf &
             "INSERT INTO BILLS_ARTIKLI (BA_BL_ID, BA_ART_ID, BA_COUNT, BA_PRICE, BA_DISCOUNT) SELECT (SELECT BL_ID FROM BILLS WHERE BL_LABEL = '9-L-67'), ART_ID, 10, 50, 0 FROM ARTIKLI WHERE ART_SIFRA = 'A66';" & vbCrLf &
             "INSERT INTO SKLADISTA (SKL_NAME) VALUES ('Skladiste 66');" & vbCrLf &
             "INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_DATE_DOCUMENT) VALUES" &
             " ((SELECT SKL_ID FROM SKLADISTA WHERE SKL_NAME = 'Skladiste 66'), 3, '2066-06-01'), ((SELECT SKL_ID FROM SKLADISTA WHERE SKL_NAME = 'Skladiste 66'), 1, '2066-06-02');" & vbCrLf &
             "INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT)" &
             " SELECT z.SDZ_ID, a.ART_ID, IF(z.SDZ_DOCUMENT_ID = 3, 4, 5) FROM SKL_DOK_ZAGLAVLJE z, ARTIKLI a WHERE z.SDZ_DATE_DOCUMENT IN ('2066-06-01', '2066-06-02') AND a.ART_SIFRA = 'A66'")
        ' Picks a material's row under one normative; Single throws when the pair has no row or
        ' more than one.
        Dim Count = Function(dt As DataTable, sMat As String, sNorm As String) CDbl(dt.Select("ART_SIFRA = '" & sMat & "' AND NORM_NAME = '" & sNorm & "'").Single()("ART_COUNT"))
        Report(Function() New frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_RACUNA(Year(2066), False),
               Sub(frm)
                   ' Rows per material and normative: M1 and M2 under A, M1 under C; B has no
                   ' normative and gives none.
                   Assert.Equal(3, frm.ResultTable.Rows.Count)
                   ' A's 2 pieces times 0.5 give 1 of M1 and times 2 give 4 of M2; C's 3 times 1
                   ' give 3 of M1; 8 in all. Four decimals leave room for the 0.5 factor.
                   Assert.Equal(1.0, Count(frm.ResultTable, "M1-66", "Norma A66"), 4)
                   Assert.Equal(4.0, Count(frm.ResultTable, "M2-66", "Norma A66"), 4)
                   Assert.Equal(3.0, Count(frm.ResultTable, "M1-66", "Norma C66"), 4)
                   Assert.Equal(8.0, frm.GetTotal("ART_COUNT"), 4)
               End Sub)
        Report(Function() New frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_OTPREMNICA(Year(2066), False),
               Sub(frm)
                   ' Only the 4 pieces of A on the document of kind 3 count: M1 4 x 0.5 = 2, M2 4
                   ' x 2 = 8, 10 in all; the 5 on the other document stay out.
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   Assert.Equal(2.0, Count(frm.ResultTable, "M1-66", "Norma A66"), 4)
                   Assert.Equal(8.0, Count(frm.ResultTable, "M2-66", "Norma A66"), 4)
                   Assert.Equal(10.0, frm.GetTotal("ART_COUNT"), 4)
               End Sub)
    End Sub

    ' The recapitulation of orders opened from the report screen (frm_IZV_CHOSE_0, RekapSO) lists the closed orders of
    ' this month: of two orders of today, the one with a final status (2 x 15) and not the open one (1 x 99). A period
    ' that ends before it starts is refused.
    <Fact>
    Public Sub ClosedOrdersRecapFromTheReportScreen()
        ' Today's date, so both orders fall into the current month that the recap opens on.
        Dim sDay As String = Today.ToString("yyyy-MM-dd")
        ' 1-RK has the final status and one line of 2 x 15; 2-RK is open with 1 x 99. Supplier
        ' orders are excluded by SO_IS_NARUDZBA_DOBAVLJACA = 0 on both.
        Exec("INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV, SOS_IS_FINAL) VALUES ('Otvoren RK', 0), ('Zatvoren RK', 1);" & vbCrLf &
             "INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV) VALUES ('RK1', 'Artikl RK1');" & vbCrLf &
             "INSERT INTO SELLERORDERS (SO_LABEL, SO_DATE_DOCUMENT, SO_IS_NARUDZBA_DOBAVLJACA, SO_SOS_ID) VALUES" &
             " ('1-RK', '" & sDay & "', 0, (SELECT SOS_ID FROM SELLERORDER_STATUSES WHERE SOS_NAZIV = 'Zatvoren RK'))," &
             " ('2-RK', '" & sDay & "', 0, (SELECT SOS_ID FROM SELLERORDER_STATUSES WHERE SOS_NAZIV = 'Otvoren RK'));" & vbCrLf &
             "INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_COUNT, SOA_PRICE, SOA_DISCOUNT)" &
             " SELECT so.SO_ID, a.ART_ID, IF(so.SO_LABEL = '1-RK', 2, 1), IF(so.SO_LABEL = '1-RK', 15, 99), 0 FROM SELLERORDERS so, ARTIKLI a" &
             " WHERE so.SO_LABEL IN ('1-RK', '2-RK') AND a.ART_SIFRA = 'RK1'")
        ' The global premises is replaced by one with ID "0" for this test and put back in
        ' Finally, even when an assertion fails, so the next test finds the original value.
        Dim oOldPP As FIS_PoslovniProstor = G_POSLOVNI_PROSTOR_VP
        G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor With {.ID = "0"}
        Dim dt As DataTable = Nothing, lShown As List(Of String) = Nothing
        Try
            Using frm As New frm_IZV_CHOSE_0
                frm.Show()
                ' MessagesOf gathers the texts of the messages shown while the recap is open.
                lShown = MessagesOf(
                    Sub()
                        ' The recap opens from btnRekapSO on the report screen; exactly one must
                        ' open.
                        Assert.Equal(1, WhileOpen(Of frm_FIN_IZV_REKAPITULACIJA_SO)(
                            Sub(r)
                                ' The first search uses the dates the form opened with; its table
                                ' is kept before the period is changed.
                                Press(r, "btnFind")
                                dt = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(r, "grdItems").DataSource, DataTable)
                                ' Start set one day after the end, which the next search refuses
                                ' with the message checked below.
                                Ctl(Of DateTimePicker)(r, "dtFrom").Value = Ctl(Of DateTimePicker)(r, "dtTo").Value.AddDays(1)
                                Press(r, "btnFind")
                                ' Closed from inside the callback so the Using of the report
                                ' screen can dispose it after.
                                r.Close()
                            End Sub, Sub() Press(frm, "btnRekapSO")))
                    End Sub)
            End Using
        Finally
            G_POSLOVNI_PROSTOR_VP = oOldPP
        End Try
        ' One closed order: 1-RK, 2 x 15 = 30; the open 2-RK (99) is absent.
        Dim rClosed As DataRow = dt.Rows.Cast(Of DataRow).Single()
        Assert.Equal("1-RK", CStr(rClosed("SO_LABEL")))
        Assert.Equal(30.0, CDbl(rClosed("SOA_TOTAL")), 2)
        ' The only box: the refused period.
        Assert.Equal(New String() {"Datum od ne može biti veći od datuma do!"}, lShown.ToArray())
    End Sub

    ' From the report screen: the price list (frm_IZV_ARTIKLI) narrowed by a text to two of three articles, printed through
    ' frm_Report (the PDF holds the two, not the third). The list of blocked partners holds the blocked one with the user
    ' who blocked it, not the other.
    <Fact>
    Public Sub PriceListFromTheReportScreenAndBlockedPartners()
        ' Tag() keeps these names apart from rows that other runs left in the database.
        Dim s As String = Tag()
        ' Two articles have 'Cjenik' in their names, the third ('Ostali') does not; one company is
        ' blocked by user 1, the other is free.
        Exec("INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV, ART_PRICE) VALUES ('C1" & s & "', 'Cjenik prvi " & s & "', 10), ('C2" & s & "', 'Cjenik drugi " & s & "', 20), ('X3', 'Ostali " & s & "', 30);" & vbCrLf &
             "INSERT INTO COMPANY (CompanyName, COMP_IS_BLOCKED, COMP_USR_ID_BLOCKED) VALUES ('Blokiran " & s & "', 1, 1), ('Slobodan " & s & "', 0, NULL)")
        Dim dtFound As DataTable = Nothing, sPdf As String = Nothing
        Using frm As New frm_IZV_CHOSE_0
            frm.Show()
            ' Empty means no message at all appeared while the price list was searched and
            ' printed.
            Assert.Empty(MessagesOf(
                Sub()
                    ' The button on the report screen opens frm_IZV_ARTIKLI; exactly one must
                    ' open.
                    Assert.Equal(1, WhileOpen(Of frm_IZV_ARTIKLI)(
                        Sub(r)
                            ' The search text matches the names of the first two articles only.
                            Ctl(Of Control)(r, "txtFind").Text = "Cjenik"
                            Press(r, "btnFind")
                            ' The result is captured before printing, from the form's own table.
                            dtFound = r.ResultTable
                            ' Printing opens frm_Report; its PDF text is read and the report
                            ' closed before the price list is closed.
                            WhileOpen(Of frm_Report)(Sub(rep)
                                                         sPdf = PdfText(rep)
                                                         rep.Close()
                                                     End Sub, Sub() Press(r, "btnPrint"))
                            r.Close()
                        End Sub, Sub() Press(frm, "btnArtikliCjenik")))
                End Sub))
        End Using
        ' Codes are sorted before comparison, so the result's order does not matter.
        Assert.Equal(New String() {"C1" & s, "C2" & s}, dtFound.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ART_SIFRA"))).OrderBy(Function(x) x).ToArray())
        Assert.Contains("Cjenik prvi " & s, sPdf)
        Assert.Contains("Cjenik drugi " & s, sPdf)
        Assert.DoesNotContain("Ostali " & s, sPdf)
        ' Opened as the screen opens it, but not modal: its list loads through frm_BASE_DB_Get while the form loads.
        Report(Function() New frm_IZV_LISTA_BLOKIRANIH_FIRMI(False),
               Sub(frm)
                   ' The name ends with this test's tag; Single proves the free company is absent.
                   Dim rBlocked As DataRow = frm.ResultTable.Select("CompanyName LIKE '%" & s & "'").Single()
                   Assert.Equal("Blokiran " & s, CStr(rBlocked("CompanyName")))
                   ' The expected name is user 1's first and last name joined by a space, read
                   ' from USERS with CONCAT_WS.
                   Assert.Equal(CStr(Exec("SELECT CONCAT_WS(' ', FIRST_NAME, LAST_NAME) FROM USERS WHERE USR_ID = 1")), CStr(rBlocked("USER_BLOCKED")))
               End Sub)
    End Sub

    ' Customer price lists (frm_IZV_Cjenici, price lists switched on in the settings): a customer's special price of an
    ' article and discount on a group. From the report screen a user without the right to administer articles is refused.
    <Fact>
    Public Sub CustomerPriceLists()
        ' Tag() keeps this customer and group apart from others.
        Dim s As String = Tag()
        ' The customer's special price for the article is 8.5 against the list price of 10; the
        ' group row has no article, price 0 and a 10 % discount.
        Exec("INSERT INTO ARTIKAL_GRUPE (AG_NAME) VALUES ('Grupa " & s & "');" & vbCrLf &
             "INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV, ART_PRICE) VALUES ('P" & s & "', 'Posebni " & s & "', 10);" & vbCrLf &
             "INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & s & "');" & vbCrLf &
             "INSERT INTO CJENICI (CJ_COMPANY_ID, CJ_ART_ID, CJ_ART_GROUP_ID, CJ_PRICE, CJ_DISCOUNT) VALUES" &
             " ((SELECT COMPANY_ID FROM COMPANY WHERE CompanyName = 'Kupac " & s & "'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'P" & s & "'), NULL, 8.5, 0)," &
             " ((SELECT COMPANY_ID FROM COMPANY WHERE CompanyName = 'Kupac " & s & "'), NULL, (SELECT AG_ID FROM ARTIKAL_GRUPE WHERE AG_NAME = 'Grupa " & s & "'), 0, 10)")
        ' An empty filter; the rows of this customer are picked out by name.
        Report(Function() New frm_IZV_Cjenici(New BASE_FILTER, False),
               Sub(frm)
                   ' Two rows, one per CJENICI row of the customer.
                   Dim rows As DataRow() = frm.ResultTable.Select("CompanyName = 'Kupac " & s & "'")
                   Assert.Equal(2, rows.Length)
                   ' The article row is the one with an article code; the group row is the one
                   ' with a group name.
                   Dim rArt As DataRow = rows.Single(Function(r) Not IsDBNull(r("ART_SIFRA")))
                   Assert.Equal("Posebni " & s, CStr(rArt("ART_NAZIV")))
                   Assert.Equal(8.5, CDbl(rArt("CJ_PRICE")), 2)
                   Assert.Equal(10.0, CDbl(rows.Single(Function(r) Not IsDBNull(r("AG_NAME")))("CJ_DISCOUNT")), 2)
               End Sub)
        ' Saved so Finally can put the setting back as it was.
        Dim bOld As Boolean = G_Postavke_DB.FIN_HAVE_CJENICI
        G_Postavke_DB.FIN_HAVE_CJENICI = True
        ' The logged user loses the right to administer articles for this check.
        G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False
        Try
            Using frm As New frm_IZV_CHOSE_0
                frm.Show()
                ' Only this message is shown, and no price-list form is left open.
                Assert.Equal(New String() {"Korisnik nema ovlasti administracije artikala." & vbNewLine & "Obratite se administratoru!"},
                             MessagesOf(Sub() Press(frm, "btnCjenikKupaca")).ToArray())
                Assert.Empty(Application.OpenForms.OfType(Of frm_IZV_Cjenici)())
            End Using
        Finally
            ' The setting returns to its saved value; the right is set to True rather than to a
            ' saved value.
            G_Postavke_DB.FIN_HAVE_CJENICI = bOld
            G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = True
        End Try
    End Sub

    ' The book of norms (frm_IZV_NORMATIVS) narrowed by a text: of a wardrobe's and a table's norm only the wardrobe's,
    ' with its article; a print of the list holds it.
    <Fact>
    Public Sub BookOfNormsNarrowedByText()
        Dim s As String = Tag()
        ' The IF names the normative 'Ormar ' or 'Stol ' by the article code's first letter, with
        ' the tag after it.
        Exec("INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV) VALUES ('O" & s & "', 'Ormar artikl " & s & "'), ('S" & s & "', 'Stol artikl " & s & "');" & vbCrLf &
             "INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID) SELECT CONCAT(IF(ART_SIFRA LIKE 'O%', 'Ormar ', 'Stol '), '" & s & "'), ART_ID FROM ARTIKLI WHERE ART_SIFRA IN ('O" & s & "', 'S" & s & "')")
        ' FindString 'Ormar' narrows the book to the wardrobe's normative.
        Report(Function() New frm_IZV_NORMATIVS(New BASE_FILTER With {.FindString = "Ormar"}, False),
               Sub(frm)
                   ' Single on the tag proves the table's normative did not match 'Ormar'.
                   Dim r As DataRow = frm.ResultTable.Select("NORM_NAME LIKE '%" & s & "'").Single()
                   Assert.Equal("Ormar " & s, CStr(r("NORM_NAME")))
                   Assert.Equal("Ormar artikl " & s, CStr(r("ART_NAZIV")))
                   Dim oRep As frm_Report = Nothing
                   ' The print is built without any message box; Finally disposes it even when the
                   ' PDF check fails.
                   Assert.Empty(MessageBoxesOf(Sub() oRep = frm.PrepareReport()))
                   Try
                       Assert.Contains("Ormar " & s, PdfText(oRep))
                   Finally
                       oRep.Dispose()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Runs one action of frm_BASE_DB_Get (the report forms' data loader) as the forms do and returns its table.</summary>
    Private Shared Function RunAction(ByVal iAction As Integer, ByVal oFilter As BASE_FILTER) As DataTable
        ' SetAction passes the action number and filter before ShowDialog, during which the dialog
        ' loads the data; isOK reports success and m_bw_ErrMess becomes the assertion's message on
        ' failure. Using disposes the dialog after ResObj is read.
        Using frm As New frm_BASE_DB_Get
            frm.SetAction(iAction, oFilter)
            frm.ShowDialog()
            Assert.True(frm.isOK, frm.m_bw_ErrMess)
            Return CType(frm.ResObj, DataTable)
        End Using
    End Function

    ''' <summary>
    ''' CDbl throws on DBNull, so a column holding a null fails here instead of adding zero.
    ''' </summary>
    Private Shared Function Total(ByVal dt As DataTable, ByVal sCol As String) As Double
        Return dt.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r(sCol)))
    End Function

    ' Sales recapitulation of the business premises (frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP): opened on 2053 it lists the
    ' year's lines per article (action 768) with purchase value and margin; "group articles" gives one row per group (769).
    <Fact>
    Public Sub PremisesRecapPerArticleAndGroup()
        ' Year 2053, for this test alone.
        InsertLines(2053)
        Dim frm As frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(Year(2053), False)
                                            frm.Show()
                                        End Sub))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            ' DataView.Table is the table under the view, so the totals count every row whatever
            ' filter the view applies.
            Dim dtArt As DataTable = CType(grd.DataSource, DataView).Table
            ' Per article: quantity 6, base 148, tax 34.84, gross 182.84, purchase 90, margin 58;
            ' B's discount 2.26.
            Assert.Equal(3, dtArt.Rows.Count)
            Assert.Equal(6.0, Total(dtArt, "KOLICINA"), 2)
            Assert.Equal(148.0, Total(dtArt, "PRODAJNI_VPC"), 2)
            Assert.Equal(34.84, Total(dtArt, "PRODAJNI_PDV"), 2)
            Assert.Equal(182.84, Total(dtArt, "PRODAJNI_IZNOS"), 2)
            Assert.Equal(90.0, Total(dtArt, "NABAVNI_IZNOS"), 2)
            Assert.Equal(58.0, Total(dtArt, "MARZA_IZNOS"), 2)
            Assert.Equal(2.26, CDbl(dtArt.Select("ART_SIFRA = 'B53'").Single()("PRODAJNI_POPUST")), 2)

            ' With grouping on, the search returns one row per article group.
            CType(frm.Controls.Find("cbGroupArtikli", True)(0), CheckBox).Checked = True
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim dtGrp As DataTable = CType(grd.DataSource, DataView).Table
            Assert.Equal(2, dtGrp.Rows.Count)
            ' Grupa1 holds A and C: quantity 5, gross 125 + 37.5 = 162.5; with Grupa2's 20.34 the
            ' total stays 182.84.
            Dim r1 As DataRow = dtGrp.Select("AG_NAME = 'Grupa1-53'").Single()
            Assert.Equal(5.0, CDbl(r1("KOLICINA")), 2)
            Assert.Equal(162.5, CDbl(r1("PRODAJNI_IZNOS")), 2)
            Assert.Equal(182.84, Total(dtGrp, "PRODAJNI_IZNOS"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Margin by article line (frm_IZV_FIN_RUC_ARTICAL): lines of 2054, article C a service. The form fetches the lines (action
    ' 1207), its worker prices each at the article's purchase price behind a progress dialog; goods and services apart. With
    ' "R1 bills" (to a company) no line is left.
    <Fact>
    Public Sub MarginByArticleLine()
        ' Year 2054, whose bills have no company.
        InsertLines(2054)
        ' C becomes a service, so its line goes to the services columns.
        Exec("UPDATE ARTIKLI SET ART_IS_USLUGA = 1 WHERE ART_SIFRA = 'C54'")
        Dim frm As frm_IZV_FIN_RUC_ARTICAL = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_FIN_RUC_ARTICAL(Year(2054), False)
                                            frm.Show()
                                        End Sub))
            ' The date box and period set the search to all of 2054.
            CType(frm.Controls.Find("cbDate", True)(0), CheckBox).Checked = True
            CType(frm.Controls.Find("dtStart", True)(0), DateTimePicker).Value = New Date(2054, 1, 1)
            CType(frm.Controls.Find("dtEnd", True)(0), DateTimePicker).Value = New Date(2054, 12, 31)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Dim dt As DataTable = CType(grd.DataSource, DataView).Table
            ' One row per line, quantity 2 + 1 + 3 = 6.
            Assert.Equal(3, grd.Rows.Count)
            Assert.Equal(6.0, Total(dt, "BA_COUNT"), 2)
            ' Goods: base A 100 + B 18 = 118, purchase 60 + 12 = 72, margin 46. Service C: base
            ' 30, purchase 18, margin 12. Total margin 58; A alone 100 - 60 = 40.
            Assert.Equal(118.0, Total(dt, "VPC_PRICE_ARTIKLI_ROBA"), 2)
            Assert.Equal(30.0, Total(dt, "VPC_PRICE_ARTIKLI_USLUGE"), 2)
            Assert.Equal(72.0, Total(dt, "VPC_NABAVA_ARTIKLI_ROBA"), 2)
            Assert.Equal(18.0, Total(dt, "VPC_NABAVA_ARTIKLI_USLUGE"), 2)
            Assert.Equal(46.0, Total(dt, "RUC_ARTIKLI_ROBA"), 2)
            Assert.Equal(12.0, Total(dt, "RUC_ARTIKLI_USLUGE"), 2)
            Assert.Equal(58.0, Total(dt, "RUC_TOTAL"), 2)
            Assert.Equal(40.0, CDbl(dt.Select("ART_SIFRA = 'A54'").Single()("RUC_TOTAL")), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
        ' A new filter object for 2054 with RACUNI_R1 set, run straight through the data action.
        Dim oR1 As BASE_FILTER = Year(2054)
        oR1.RACUNI_R1 = True
        ' None of the 2054 bills has a company, so the action returns no line.
        Assert.Equal(0, RunAction(1207, oR1).Rows.Count)
    End Sub

    ' Margin by article line for one customer: frm_IZV_FIN_RUC_ARTICAL opened with the customer of the first bill of 2072 in
    ' its filter (the supplier box unchecked) lists only that bill's two lines.
    <Fact>
    Public Sub MarginByArticleLine_OneCustomer()
        InsertLines(2072)
        ' Only bill 1-L-72 gets the customer; 2-L-72 stays without one.
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('RUC Kupac 72 d.o.o.', '72000000001');" & vbCrLf &
             "UPDATE BILLS SET BL_COMPANY_ID = (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '72000000001') WHERE BL_LABEL = '1-L-72'")
        Dim oFilter As BASE_FILTER = Year(2072)
        ' The filter carries the customer's id and name before the form opens.
        oFilter.CompanyID = CInt(Exec("SELECT COMPANY_ID FROM COMPANY WHERE OIB = '72000000001'"))
        oFilter.CompanyName = "RUC Kupac 72 d.o.o."
        Dim frm As frm_IZV_FIN_RUC_ARTICAL = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_FIN_RUC_ARTICAL(oFilter, False)
                                            frm.Show()
                                        End Sub))
            ' The search runs with the filter the form opened with.
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Dim dt As DataTable = CType(grd.DataSource, DataView).Table
            ' Bill 1's two lines, A and B: base 100 + 18 = 118.
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal(118.0, Total(dt, "PRODAJNI_VPC"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Summary by article opened with a filter as its own search leaves it with the commission and production boxes
    ' unchecked (both -1): the boxes stay unchecked and all three articles of 2073 are listed.
    <Fact>
    Public Sub SummaryByArticle_FilterOfUncheckedBoxes()
        InsertLines(2073)
        Dim oFilter As BASE_FILTER = Year(2073)
        ' Both boxes are set to -1, their unchecked value.
        oFilter.ARTIKL_IS_KOMISIJA = -1
        oFilter.ARTIKL_WITH_NORMATIV = -1
        Dim frm As frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP(oFilter, False)
                                            frm.Show()
                                        End Sub))
            ' The per-article option, as in the test that follows.
            CType(frm.Controls.Find("rbNaruciteljProjekta", True)(0), RadioButton).Checked = True
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Dim dt As DataTable = CType(grd.DataSource, DataView).Table
            ' No box narrows the lines: all three articles of 2073, gross 182.84.
            Assert.Equal(3, dt.Rows.Count)
            Assert.Equal(182.84, Total(dt, "PRODAJNI_IZNOS"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Summary by article (frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP, action 7693): opened on 2055, per article (the
    ' first option) or per month and article; the search text keeps the articles whose code or name holds it.
    <Fact>
    Public Sub SummaryByArticleAndMonth()
        InsertLines(2055)
        Dim frm As frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP(Year(2055), False)
                                            frm.Show()
                                        End Sub))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            ' The first option lists the sales per article.
            CType(frm.Controls.Find("rbNaruciteljProjekta", True)(0), RadioButton).Checked = True
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim dt As DataTable = CType(grd.DataSource, DataView).Table
            ' Three articles: base 148, gross 182.84, C's quantity 3.
            Assert.Equal(3, dt.Rows.Count)
            Assert.Equal(148.0, Total(dt, "PRODAJNI_VPC"), 2)
            Assert.Equal(182.84, Total(dt, "PRODAJNI_IZNOS"), 2)
            Assert.Equal(3.0, CDbl(dt.Select("ART_SIFRA = 'C55'").Single()("KOLICINA")), 2)

            ' With the option off the rows are per month and article; the text 'B55' keeps B's
            ' code only.
            CType(frm.Controls.Find("rbNaruciteljProjekta", True)(0), RadioButton).Checked = False
            frm.Controls.Find("txtFind", True)(0).Text = "B55"
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' Single proves only B's row matched.
            Dim rB As DataRow = CType(grd.DataSource, DataView).Table.Rows.Cast(Of DataRow).Single()
            ' May 2055 as year and month, gross 20.34, discount 2.26.
            Assert.Equal("2055-05", CStr(rB("GODINA_MJESEC_ZAPISA")))
            Assert.Equal(20.34, CDbl(rB("PRODAJNI_IZNOS")), 2)
            Assert.Equal(2.26, CDbl(rB("PRODAJNI_POPUST")), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Sales by importer (frm_IZV_FIN_PRODAJA_UVOZNIK): articles A and B of 2056 come from one importer, C from none; the
    ' period on the screen gives one row per importer with its quantity and amounts.
    <Fact>
    Public Sub SalesByImporter()
        InsertLines(2056)
        ' A and B get the importer; C keeps none.
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Uvoznik 56 d.o.o.', '56000000001');" & vbCrLf &
             "UPDATE ARTIKLI SET ART_UVOZNIK_ID = (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '56000000001') WHERE ART_SIFRA IN ('A56', 'B56')")
        Dim frm As frm_IZV_FIN_PRODAJA_UVOZNIK = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            ' This form's constructor takes the filter alone.
                                            frm = New frm_IZV_FIN_PRODAJA_UVOZNIK(Year(2056))
                                            frm.Show()
                                        End Sub))
            ' The date box and period set the search to all of 2056.
            CType(frm.Controls.Find("cbDate", True)(0), CheckBox).Checked = True
            CType(frm.Controls.Find("dtStart", True)(0), DateTimePicker).Value = New Date(2056, 1, 1)
            CType(frm.Controls.Find("dtEnd", True)(0), DateTimePicker).Value = New Date(2056, 12, 31)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Dim dt As DataTable = CType(grd.DataSource, DataTable)
            ' Two rows: the importer and the articles with none.
            Assert.Equal(2, grd.Rows.Count)
            ' The importer's A and B: quantity 2 + 1 = 3, base 118, gross 125 + 20.34 = 145.34.
            Dim rU As DataRow = dt.Select("UVOZNIK = 'Uvoznik 56 d.o.o.'").Single()
            Assert.Equal(3.0, CDbl(rU("ART_COUNT")), 2)
            Assert.Equal(118.0, CDbl(rU("PRODAJNI_VPC")), 2)
            Assert.Equal(145.34, CDbl(rU("PRODAJNI_IZNOS")), 2)
            ' C's row has an empty importer name, not a null, since the Select matches ''; gross
            ' 37.5. The two rows add up to 182.84.
            Assert.Equal(37.5, CDbl(dt.Select("UVOZNIK = ''").Single()("PRODAJNI_IZNOS")), 2)
            Assert.Equal(182.84, Total(dt, "PRODAJNI_IZNOS"), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' Retail recap printed (frm_IZV_MP_RekapRac, Print with preview): the bills of 2057, the first paid by card; frm_Report
    ' is handed the bills (dtData) and the payment breakdown (dtPayType) and its report stand-in renders them into the PDF;
    ' an empty result is refused.
    <Fact>
    Public Sub RetailRecapPrinted()
        InsertLines(2057)
        ' Bill 1 is marked as paid by the card for its full gross of 145.34.
        Exec("INSERT INTO PAYMENT_TYPES (PAY_NAME) VALUES ('Kartica 57');" & vbCrLf &
             "UPDATE BILLS SET BL_NP1_ID = (SELECT PAY_ID FROM PAYMENT_TYPES WHERE PAY_NAME = 'Kartica 57'), BL_TOTAL1 = 145.34 WHERE BL_LABEL = '1-L-57'")
        Dim frm As frm_IZV_MP_RekapRac = Nothing
        Dim sPdf As String = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_MP_RekapRac(Year(2057), False)
                                            frm.Show()
                                        End Sub))
            ' Collects each data source as its name and row count.
            Dim lData As New List(Of String)
            Assert.Empty(MessageBoxesOf(
                Sub()
                    ' Printing from the recap opens exactly one frm_Report.
                    Assert.Equal(1, WhileOpen(Of frm_Report)(
                        Sub(oRep)
                            ' The LocalReport behind the report viewer holds the data sources and
                            ' renders the PDF.
                            Dim oLocal As Microsoft.Reporting.WinForms.LocalReport = oRep.rptViewer.LocalReport
                            lData.AddRange(oLocal.DataSources.Select(Function(d) d.Name & "=" & CType(d.Value, DataTable).Rows.Count))
                            Dim sMime As String = "", sEnc As String = "", sExt As String = ""
                            Dim aStreams As String() = Nothing
                            Dim aWarn As Microsoft.Reporting.WinForms.Warning() = Nothing
                            ' Code page 28591 (ISO-8859-1) turns each byte into one character, so
                            ' the PDF markers and the text in it survive decoding.
                            sPdf = Text.Encoding.GetEncoding(28591).GetString(oLocal.Render("PDF", Nothing, sMime, sEnc, sExt, aStreams, aWarn))
                            oRep.Close()
                        End Sub, Sub() Press(frm, "btnPrint")))
                End Sub))
            ' dtData holds the two bills; dtPayType holds one row, the card.
            Assert.Equal(New String() {"dtData=2", "dtPayType=1"}, lData.ToArray())
            Assert.StartsWith("%PDF", sPdf)
            Assert.Contains("1-L-57", sPdf)
            Assert.Contains("2-L-57", sPdf)
            Assert.Contains("Kartica 57", sPdf)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
        ' A year without bills is not printed: "Prazna tabela!" and no report window.
        Dim frmEmpty As frm_IZV_MP_RekapRac = Nothing
        Try
            ' 2058 has no bills; opening still shows no box.
            Assert.Empty(MessageBoxesOf(Sub()
                                            frmEmpty = New frm_IZV_MP_RekapRac(Year(2058), False)
                                            frmEmpty.Show()
                                        End Sub))
            ' The print shows one box and opens no report window.
            Assert.Equal(New String() {"Info"}, MessageBoxesOf(Sub() Press(frmEmpty, "btnPrint")).ToArray())
            Assert.Empty(Application.OpenForms.OfType(Of frm_Report)())
        Finally
            If frmEmpty IsNot Nothing Then frmEmpty.Dispose()
        End Try
    End Sub
    ' Bank statements of 2061 from TRANSACTIONS: account A statement 1 with two items, statement 2 with one,
    ' account B statement 1 with one; an item of 2062 stays out. The grid groups the statements by account.
    <Fact>
    Public Sub Statements_FromTransactions_GroupedByAccount()
        ' 2061 holds account A's statement 1 (items 100 and 50, value dates 3 and 4 Feb),
        ' statement 2 (20) and account B's statement 1 (7); account A's statement 3 is dated 2062.
        Exec("INSERT INTO TRANSACTIONS (TR_IZVOD_RACUN, TR_BROJ, TR_DATUM, TR_DATUM_VALUTE, TR_IZNOS) VALUES" &
             " ('HR61A', '1', '2061-02-03', '2061-02-03', 100), ('HR61A', '1', '2061-02-03', '2061-02-04', 50)," &
             " ('HR61A', '2', '2061-03-01', '2061-03-01', 20), ('HR61B', '1', '2061-04-01', '2061-04-01', 7)," &
             " ('HR61A', '3', '2062-01-05', '2062-01-05', 9)")
        Dim frm As frm_IZV_FIN_IZVODI = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm = New frm_IZV_FIN_IZVODI()
                                            frm.Show()
                                            ' The year box is switched off and the date box on, so
                                            ' the search uses the period below.
                                            Ctl(Of CheckBox)(frm, "cbGodina").Checked = False
                                            Ctl(Of CheckBox)(frm, "cbDate").Checked = True
                                            Ctl(Of DateTimePicker)(frm, "dtStart").Value = New Date(2061, 1, 1)
                                            Ctl(Of DateTimePicker)(frm, "dtEnd").Value = New Date(2061, 12, 31)
                                            Press(frm, "btnFind")
                                        End Sub))
            Dim oGrid As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
            Dim dt As DataTable = CType(oGrid.DataSource, DataTable)
            ' Three statements of 2061, whose item counts add up to 4.
            Assert.Equal(3, dt.Rows.Count)
            Assert.Equal(4, dt.Rows.Cast(Of DataRow).Sum(Function(r) CInt(r("BR_STAVKI"))))
            ' Statement 1 of account A counts its two items.
            Assert.Equal(2, CInt(dt.Select("TR_IZVOD_RACUN = 'HR61A' AND TR_BROJ = '1'").Single()("BR_STAVKI")))
            ' Its value date is the later one of its items, 4 Feb.
            Assert.Equal(New Date(2061, 2, 4), CDate(dt.Select("TR_IZVOD_RACUN = 'HR61A' AND TR_BROJ = '1'").Single()("TR_DATUM_VALUTE")))
            ' Grouping by account puts the data rows under group rows; all three statements are
            ' still found among them.
            Assert.Equal(3, oGrid.Rows.GetFilteredInNonGroupByRows.Length)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub
    ' An advance of 250.00 gross at 25 % entered on the advance card for a customer (payment type from its list) and
    ' saved; the card's Print Preview hands it to frm_Report (FIN_ISPIS_Avans) and the report stand-in's PDF holds the
    ' advance's number, amount and customer. The card's file-save worker that follows the preview is waited for; a
    ' second preview asks before overwriting the saved file.
    <Fact>
    Public Sub AdvancePrintedFromItsCard()
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Prodaja_Registered = True}
        ' Virman is inserted only if missing, so a second run against the same database finds one
        ' row; the payment list below picks it by name.
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE) SELECT 'Virman', 0, 3, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM PAYMENT_TYPES WHERE PAY_NAME = 'Virman')")
        G_PAYMENT_TYPES = Nothing
        ' Premises and payment device the bill is numbered under (the own company's OIB), the user's OIB.
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        ' Tag() makes the premises label unique.
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "AV" & Tag(),
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        ' Inserted first, so the ID it gets can be used for the payment device and the globals.
        oPP.Insert()
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "1", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        ' The globals are read back from the database by the new IDs; the same premises and device
        ' serve both the VP and MP globals.
        G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor(CInt(oPP.ID))
        G_NAPLATNI_UREDJAJ_VP = New FIS_NaplatniUredjaj(oNU.ID)
        G_POSLOVNI_PROSTOR_MP = G_POSLOVNI_PROSTOR_VP
        G_NAPLATNI_UREDJAJ_MP = G_NAPLATNI_UREDJAJ_VP
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.ID_PoslovnogProstora_VP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_VP = oNU.ID,
            .ID_PoslovnogProstora_MP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_MP = oNU.ID}
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
        ' Default tax of 25 with id 1 for the advance.
        G_Postavke_DB.DEFAULT_TAX_ID = 1
        G_Postavke_DB.DEFAULT_TAX = 25
        Dim sCustomer As String = "Predujam Kupac " & Tag()
        ' The customer's id comes from LAST_INSERT_ID in the same batch.
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('" & sCustomer & "'); SELECT LAST_INSERT_ID()"))

        Dim sPdf As String = Nothing, iBill As Integer = 0, iPreviews As Integer = 0, sKept As String = Nothing, sSavedPdf As String = Nothing
        ' A folder for bills is set: after the preview the card's worker saves the advance's PDF there.
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "avans-" & Tag())
        ' A new folder per run, so the only file in it is the advance's.
        IO.Directory.CreateDirectory(sDir)
        G_Postavke_DB.FIN_BILL_PATH = sDir
        ' MessagesOf gathers every message shown while the card is open; only the overwrite
        ' question is expected.
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using f As New frm_FIN_Avans
                    f.Show()
                    ' Loads the customer onto the card.
                    f.LoadOfferData(New FIN_Offer With {.COMPANY_ID = iComp, .COMPANY_NAME = sCustomer, .OFFER_LABEL = ""})
                    ' The payment list opens from btnListPaymentType; Virman is made the active
                    ' row and confirmed.
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(
                        Sub(p)
                            Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(p, "grdItems")
                            ' First throws when no Virman row is listed.
                            grd.ActiveRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("PAY_NAME").Value) = "Virman")
                            Press(p, "btnOK")
                        End Sub, Sub() Press(f, "btnListPaymentType"))
                    ' 250 gross at 25 % splits into 250 / 1.25 = 200 net and 50 tax, which the
                    ' saved bill shows below.
                    Ctl(Of Control)(f, "txtTOTAL").Text = "250"
                    f.CalculateAvans(False)
                    Press(f, "btnSave")
                    ' If the save did not go through, iBill stays 0 and the assertion on it fails
                    ' after the Using.
                    If Not f.ISChanged Then Exit Sub
                    iBill = f.m_Bill.ID
                    ' Counts the report windows the first preview opens; one is expected.
                    iPreviews = WhileOpen(Of frm_Report)(Sub(r)
                                                             sPdf = PdfText(r)
                                                             r.Close()
                                                         End Sub, Sub() Press(f, "btnPrintPreview"))
                    ' Reads the card's private worker by reflection and waits up to 30 seconds.
                    ' BackgroundWorker delivers its completion through the UI thread's
                    ' SynchronizationContext and stays busy until that posted call runs, so
                    ' DoEvents must pump messages; Sleep keeps the loop from spinning.
                    Dim WaitSaved = Sub()
                                        Dim bw As ComponentModel.BackgroundWorker = CType(f.GetType().GetField("_bwFileSave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), ComponentModel.BackgroundWorker)
                                        Dim tEnd As Date = Now.AddSeconds(30)
                                        While bw.IsBusy AndAlso Now < tEnd
                                            Application.DoEvents()
                                            Threading.Thread.Sleep(20)
                                        End While
                                        Assert.False(bw.IsBusy)
                                    End Sub
                    WaitSaved()
                    ' A second preview finds the advance's file: the question whether to overwrite it is shown on the
                    ' form's thread (not the worker's) and, answered by closing, leaves the file as it is.
                    sKept = IO.Directory.GetFiles(sDir).Single()
                    sSavedPdf = IO.File.ReadAllText(sKept)
                    ' Overwritten with "kept", so a later read shows whether the second save
                    ' replaced it.
                    IO.File.WriteAllText(sKept, "kept")
                    ' The second preview's save finds the file and asks before overwriting;
                    ' MessagesOf answers by closing, which leaves the file as it is.
                    WhileOpen(Of frm_Report)(Sub(r) r.Close(), Sub() Press(f, "btnPrintPreview"))
                    WaitSaved()
                End Using
            End Sub)
        ' The bill folder is cleared before the assertions, so a failing one does not leave it
        ' set.
        G_Postavke_DB.FIN_BILL_PATH = ""
        Assert.Equal(New String() {"Već postoji dokument pod istim imenom. Želite li prebrisati staru datoteku?"}, lShown.ToArray())
        Assert.Equal("kept", IO.File.ReadAllText(sKept))
        Assert.True(iBill > 0)
        Assert.Equal(1, iPreviews)
        ' Read back from the database: type 2, net 200, tax 50.
        Dim oAdvance As New FIN_Bill(iBill)
        Assert.Equal(2, oAdvance.BILL_TYPE_ID)
        Assert.Equal(200.0, oAdvance.PRICE)
        Assert.Equal(50.0, oAdvance.PDV)
        Assert.StartsWith("%PDF", sPdf)
        ' The stand-in writes each report parameter as its name followed by its value.
        Dim Param = Function(sName As String) Text.RegularExpressions.Regex.Match(sPdf, "\(" & sName & "\) Tj ET\s*BT [^(]*\(([^)]*)\)").Groups(1).Value
        Assert.Equal(oAdvance.BROJRACUNA, Param("R_number"))
        Assert.Equal(sCustomer, Param("BUYER"))
        ' The amounts appear without decimals: 250, 200 and 50.
        Assert.Equal("250", Param("AvansTOTAL"))
        Assert.Equal("200", Param("Avans_netto"))
        Assert.Equal("50", Param("AvansPDV"))
        ' The file name is RN_, the advance's number, an underscore and the customer's name with
        ' spaces as underscores, ending in .PDF.
        Assert.EndsWith("RN_" & oAdvance.BROJRACUNA & "_" & sCustomer.Replace(" ", "_") & ".PDF", sKept)
        Assert.StartsWith("%PDF", sSavedPdf)
        ' Reached only when every assertion has passed.
        IO.Directory.Delete(sDir, True)
    End Sub
    ' Orders by article (frm_IZV_FIN_SO_ARTIKLI_POJED, action 725): two seller orders of January 2063 (2 x 50 at 25 % and
    ' 1 x 20 at 13 % less 10 % on the 10th, 3 x 10 at 25 % on the 20th), one of 2064 and a supplier's order stay out. The
    ' period on the screen gives each line with its amount without and with tax; a shorter period keeps the 20th's line.
    ' The first order's status is not final (open); a third order of the 25th (4 x 10) has a final status: it shows only
    ' under "Zatvoreni", and "Svi" gives all four lines.
    <Fact>
    Public Sub OrdersByArticle()
        ' January 2063: 1-N-63 (customer, open status: A 2 x 50, B 1 x 20 less 10 %), 2-N-63 (no
        ' status: C 3 x 10) and 5-N-63 (final status: A 4 x 10). 3-N-64 is of 2064 and 4-D-63 is a
        ' supplier's order.
        Exec("INSERT INTO TAXES (TAX_NAME, TAX_VALUE) VALUES ('S25-63', 25), ('S13-63', 13);" & vbCrLf &
             "INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV, SOS_IS_FINAL) VALUES ('U izradi 63', 0), ('Isporuceno 63', 1);" & vbCrLf &
             "INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV) VALUES ('SA63', 'Artikl SA63'), ('SB63', 'Artikl SB63'), ('SC63', 'Artikl SC63');" & vbCrLf &
             "INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Narucitelj 63 d.o.o.', '63000000001');" & vbCrLf &
             "INSERT INTO SELLERORDERS (SO_LABEL, SO_COMPANY_ID, SO_DATE_DOCUMENT, SO_IS_NARUDZBA_DOBAVLJACA) VALUES" &
             " ('1-N-63', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '63000000001'), '2063-01-10 10:00', 0), ('2-N-63', NULL, '2063-01-20 10:00', 0)," &
             " ('3-N-64', NULL, '2064-01-20 10:00', 0), ('4-D-63', NULL, '2063-01-20 11:00', 1), ('5-N-63', NULL, '2063-01-25 10:00', 0);" & vbCrLf &
             "UPDATE SELLERORDERS SET SO_SOS_ID = (SELECT SOS_ID FROM SELLERORDER_STATUSES WHERE SOS_NAZIV = 'U izradi 63') WHERE SO_LABEL = '1-N-63';" & vbCrLf &
             "UPDATE SELLERORDERS SET SO_SOS_ID = (SELECT SOS_ID FROM SELLERORDER_STATUSES WHERE SOS_NAZIV = 'Isporuceno 63') WHERE SO_LABEL = '5-N-63';" & vbCrLf &
             "INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_COUNT, SOA_PRICE, SOA_DISCOUNT, SOA_TAX_ID) VALUES" &
             " ((SELECT SO_ID FROM SELLERORDERS WHERE SO_LABEL = '1-N-63'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'SA63'), 2, 50, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'S25-63'))," &
             " ((SELECT SO_ID FROM SELLERORDERS WHERE SO_LABEL = '1-N-63'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'SB63'), 1, 20, 10, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'S13-63'))," &
             " ((SELECT SO_ID FROM SELLERORDERS WHERE SO_LABEL = '2-N-63'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'SC63'), 3, 10, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'S25-63'))," &
             " ((SELECT SO_ID FROM SELLERORDERS WHERE SO_LABEL = '3-N-64'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'SC63'), 7, 10, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'S25-63'))," &
             " ((SELECT SO_ID FROM SELLERORDERS WHERE SO_LABEL = '4-D-63'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'SC63'), 5, 10, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'S25-63'))," &
             " ((SELECT SO_ID FROM SELLERORDERS WHERE SO_LABEL = '5-N-63'), (SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = 'SA63'), 4, 10, 0, (SELECT TAX_ID FROM TAXES WHERE TAX_NAME = 'S25-63'))")
        Dim frm As frm_IZV_FIN_SO_ARTIKLI_POJED = Nothing
        Try
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Nothing
            ' The lambda reads frm when it runs, so it must run after frm is assigned. This form's
            ' date controls are Infragistics calendar combos rather than DateTimePicker.
            Dim Find = Sub(dFrom As Date, dTo As Date)
                           Ctl(Of CheckBox)(frm, "cbDate").Checked = True
                           Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtStart").Value = dFrom
                           Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtEnd").Value = dTo
                           Press(frm, "btnFind")
                       End Sub
            Assert.Empty(MessagesOf(Sub()
                                        ' An empty filter; the period comes from the screen
                                        ' through Find.
                                        frm = New frm_IZV_FIN_SO_ARTIKLI_POJED(New BASE_FILTER, False)
                                        frm.Show()
                                        Find(New Date(2063, 1, 1), New Date(2063, 12, 31))
                                    End Sub))
            grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
            Dim dt As DataTable = CType(grd.DataSource, DataTable)
            ' The default box entry lists orders without a final status: the lines of 1-N-63 and
            ' 2-N-63, quantity 6, base 148, gross 182.84.
            Assert.Equal(3, grd.Rows.Count)
            ' The grid's caption reports the row count.
            Assert.Equal("Broj stavki u listi: 3", grd.Text)
            Assert.Equal(6.0, Total(dt, "SOA_COUNT"), 2)
            Assert.Equal(148.0, Total(dt, "TOTAL"), 2)
            Assert.Equal(182.84, Total(dt, "TOTAL_BRUTO"), 2)
            Dim rB As DataRow = dt.Select("ART_SIFRA = 'SB63'").Single()
            Assert.Equal("1-N-63", CStr(rB("SO_LABEL")))
            ' B's line carries its order, the customer's name, the gross 18 + 2.34 = 20.34 and the
            ' order's open status.
            Assert.Equal("Narucitelj 63 d.o.o.", CStr(rB("PARTNER")))
            Assert.Equal(20.34, CDbl(rB("TOTAL_BRUTO")), 2)
            Assert.Equal("U izradi 63", CStr(rB("SOS_NAZIV")))

            ' Closed orders only, then all.
            Dim cmbComplete As ComboBox = Ctl(Of ComboBox)(frm, "cmbComplete")
            ' Index 0 is the box's entry when the form opens.
            Assert.Equal(0, cmbComplete.SelectedIndex)
            ' Index 1 keeps orders with a final status: only 5-N-63, 4 x 10 = 40 plus 25 % = 50.
            cmbComplete.SelectedIndex = 1
            Assert.Empty(MessagesOf(Sub() Find(New Date(2063, 1, 1), New Date(2063, 12, 31))))
            dt = CType(grd.DataSource, DataTable)
            Dim rClosed As DataRow = dt.Rows.Cast(Of DataRow).Single()
            Assert.Equal("5-N-63", CStr(rClosed("SO_LABEL")))
            Assert.Equal(50.0, CDbl(rClosed("TOTAL_BRUTO")), 2)
            ' Index 2 lists all four lines of January: 182.84 + 50 = 232.84.
            cmbComplete.SelectedIndex = 2
            Assert.Empty(MessagesOf(Sub() Find(New Date(2063, 1, 1), New Date(2063, 12, 31))))
            dt = CType(grd.DataSource, DataTable)
            Assert.Equal(4, dt.Rows.Count)
            Assert.Equal(232.84, Total(dt, "TOTAL_BRUTO"), 2)

            ' Back on index 0, the period 15 to 31 January leaves 2-N-63's C line (37.5); 5-N-63
            ' of the 25th is final and stays out.
            cmbComplete.SelectedIndex = 0
            Assert.Empty(MessagesOf(Sub() Find(New Date(2063, 1, 15), New Date(2063, 1, 31))))
            dt = CType(grd.DataSource, DataTable)
            Dim rC As DataRow = dt.Rows.Cast(Of DataRow).Single()
            Assert.Equal("SC63", CStr(rC("ART_SIFRA")))
            Assert.Equal(37.5, CDbl(rC("TOTAL_BRUTO")), 2)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ' The hairdresser recapitulation by employee (back office), by main article group: an employee's lines of two groups of one
    ' main group in 2068, listed per group at first, come to one row of the main group.
    <Fact>
    Public Sub SalonRecapByEmployeePerMainGroup()
        Dim s As String = Tag()
        ' The main group's id comes from LAST_INSERT_ID in the same batch.
        Dim iAGM As Integer = CInt(Exec("INSERT INTO ARTIKAL_GRUPE_MAIN (AGM_NAME) VALUES ('Njega " & s & "'); SELECT LAST_INSERT_ID()"))
        ' Two groups under the main group, each with one article named after its group.
        Exec("INSERT INTO ARTIKAL_GRUPE (AG_NAME, AG_AGM_ID) VALUES ('Šišanje " & s & "', " & iAGM & "), ('Bojanje " & s & "', " & iAGM & ");" & vbCrLf &
             "INSERT INTO ARTIKLI (ART_NAZIV, ART_GROUP_ID) SELECT AG_NAME, AG_ID FROM ARTIKAL_GRUPE WHERE AG_AGM_ID = " & iAGM)
        ' A service order of 5 April 2068 done by user 1.
        Dim iSN As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI (SN_DATE_CREATED, SN_USER_ID_ODRADIO) VALUES ('2068-04-05 10:00', 1); SELECT LAST_INSERT_ID()"))
        ' One line per article, 2 pieces at 15 each.
        Exec("INSERT INTO SERVISNINALOZI_ARTIKLI (SNA_SN_ID, SNA_ART_ID, SNA_COUNT, SNA_MPC_WITH_DISCOUNT) SELECT " & iSN & ", a.ART_ID, 2, 15" &
             " FROM ARTIKLI a JOIN ARTIKAL_GRUPE g ON g.AG_ID = a.ART_GROUP_ID WHERE g.AG_AGM_ID = " & iAGM)
        Report(Function() New frm_IZV_FRIZ_GRUPE_PO_DJELATNICIMA(Year(2068), False),
               Sub(frm)
                   ' Grouped per article group first: one row for each of the two groups.
                   Assert.Equal(2, frm.ResultTable.Rows.Count)
                   ' With the main-group box checked, the search gives one row for the main group.
                   Ctl(Of CheckBox)(frm, "cbMainGroup").Checked = True
                   Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
                   Dim r As DataRow = frm.ResultTable.Rows.Cast(Of DataRow).Single()
                   Assert.Equal("Njega " & s, CStr(r("AGM_NAME")))
                   ' One order, quantity 2 + 2 = 4, amount 2 x 15 + 2 x 15 = 60, compared as one
                   ' joined string.
                   Assert.Equal("1|4|60", r("BROJ_NALOGA") & "|" & CDec(r("KOLICINA")).ToString("0") & "|" & CDec(r("IZNOS")).ToString("0"))
               End Sub)
    End Sub
End Class

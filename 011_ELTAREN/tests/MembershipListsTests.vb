' Opens each membership list and report screen on freshly built data, sets its filters and presses
' its buttons through reflection on the forms' designer members, then checks grid rows, band
' summaries and message-box titles. Most tests start from ChargedType, which makes a new type with
' two charged cards whose numbers combine the first name and the type ID. Rows are therefore
' picked out by number, and data left by other tests in the same database stays out of the exact
' comparisons. Measured adds measurements on top of that setup, Answered and Buttons answer
' confirmation boxes by button text, and SmtpSink runs a local SMTP listener for the group-mail
' test.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The membership lists and reports frm_Main_Clanarine opens, against the SQL stand-in, on two members of a new
''' membership type (Ana active: charges 30 and 20, 5 of it paid; Marko inactive: 25): the charges report per charge
''' (IZV_DETAIL, also opened as the main window does and given its type by the type list) and per card with the status
''' filter (IZV_GROUP), both with totals; the charges list (ZADUZENJA) with totals, refusing to delete a charge that is
''' not the card's last; the cards list (CARDS) asking a user without the right to see all members for three letters;
''' the donor cards list (CARDS_TELRETRA) by sex, district and status; the card history (HISTORY); the measurements
''' list (MJERENJA) and ranking (MJERENJA_RANK). Printing an empty result is refused where the screen checks it.
''' </summary>
Public Class MembershipListsTests
    Implements IClassFixture(Of StartDatabase), IDisposable

    ''' <summary>
    ''' Runs before each test of the class. The tests below change fields of G_Korisnik_Logged and
    ''' G_Postavke_DB, so both are rebuilt here every time.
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

    ''' <summary>A control of a form by its field (the designer gives some no Name).</summary>
    Private Shared Function Field(ByVal frm As Form, ByVal sName As String) As Object
        ' With non-public binding, GetProperty finds a designer control by its member name. For a
        ' name that does not exist it returns Nothing, and GetValue then fails with a
        ' NullReferenceException.
        Return frm.GetType().GetProperty(sName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    Private Shared Function Total(ByVal grd As UltraGrid, ByVal sKey As String) As Decimal
        ' Reads the value of the band-0 summary with key sKey; a key the grid does not have fails
        ' here, so each asserted total also shows the screen has that summary.
        Return CDec(grd.DisplayLayout.Bands(0).Summaries(sKey).Value)
    End Function

    ''' <summary>
    ''' A new membership type with an active card (Ana: charges 30 and 20, 5 of the 20 paid) and an inactive one
    ''' (Marko: 25), charged today. Returns the type as the filter the report is opened with.
    ''' </summary>
    Private Shared Function ChargedType() As BASE_FILTER
        ' The GUID suffix keeps the type name unique; every card and charge below hangs off this
        ' type's ID.
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Izvještaj " & Guid.NewGuid().ToString("N").Substring(0, 6), .IZNOS = 30}
        oTip.Insert()
        ' Each entry holds a first name, an active flag and the charge amounts: the active member
        ' gets 30 and 20, the inactive one gets 25.
        For Each o In New Object() {New Object() {"Ana", True, New Decimal() {30, 20}}, New Object() {"Marko", False, New Decimal() {25}}}
            Dim gContact As Guid = Guid.NewGuid()
            Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, @p1, 'Član')", gContact, o(0))
            ' A card number is the upper-cased first name followed by the type ID, so type 17
            ' gives the name with 17 appended. That makes it unique per type, and the later
            ' queries and asserts find cards by it.
            Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = CStr(o(0)).ToUpper & oTip.ID,
                .IS_ACTIVE = CBool(o(1)), .DATE_VALIDITY = Now.Date.AddYears(1), .DATE_STARTED = Now.Date}
            oCard.Insert()
            For Each dIznos As Decimal In CType(o(2), Decimal())
                ' ZAD_TIP_ID is fixed at 1, and the charge is dated Now so that it falls inside
                ' the month range returned below.
                Scalar("INSERT INTO MEM_ZADUZENJA (ZAD_CONTACT_ID, ZAD_MEM_ID, ZAD_MEM_MTY_ID, ZAD_TIP_ID, ZAD_DATE, ZAD_IZNOS) VALUES (@p0, @p1, @p2, 1, @p3, @p4)",
                       gContact, oCard.ID, oTip.ID, Now, dIznos)
            Next
            ' Closes 5 of the card's charge of 20. The inactive card has no charge of 20, so its
            ' SELECT matches nothing and inserts no row. The open amounts become 30, 15 and 25, a
            ' total of 70 out of 75 charged.
            Scalar("INSERT INTO ZATVARANJA (ZAT_DATUM, ZAT_IZNOS, ZAT_ZAD_ID) SELECT @p0, 5, ZAD_ID FROM MEM_ZADUZENJA WHERE ZAD_MEM_ID = @p1 AND ZAD_IZNOS = 20", Now, oCard.ID)
        Next
        ' The range runs from the first of this month to DateToMaxHour(Now), covering the charges
        ' just inserted.
        Return New BASE_FILTER With {.CLANARINA_TIP_ID = oTip.ID, .CLANARINA_TIP = oTip.NAZIV,
            .DateFrom = New Date(Now.Year, Now.Month, 1), .DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)}
    End Function

    <Fact>
    Public Sub DetailReportShowsEachChargeWithTotalsAndRefusesToPrintNothing()
        Dim oFilter As BASE_FILTER = ChargedType()
        Dim aRows As String() = Nothing
        Dim dTotals As Decimal() = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_MEM_IZV_CLANOVI_ZADUZENJA_DETAIL(oFilter)
                    frm.Show()
                    ' DoEvents runs the window messages queued by Show before the grid's
                    ' DataSource is read.
                    Application.DoEvents()
                    Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
                    Dim dt As DataTable = CType(grd.DataSource, DataTable)
                    ' Each row is flattened to card number, amount and open amount, so both the
                    ' row order and the values are compared in one array.
                    aRows = dt.Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString() & " " & CDec(r("ZAD_IZNOS")).ToString("0.00") & "/" & CDec(r("OTVORENO")).ToString("0.00")).ToArray()
                    dTotals = {Total(grd, "ZAD_IZNOS"), Total(grd, "OTVORENO")}
                    ' Only charges of an earlier year: nothing found, and printing that is refused.
                    CType(Field(frm, "cbDate"), CheckBox).Checked = True
                    CType(Field(frm, "dtStart"), DateTimePicker).Value = New Date(2001, 1, 1)
                    CType(Field(frm, "dtEnd"), DateTimePicker).Value = New Date(2001, 12, 31)
                    Press(frm, "btnFind")
                    Assert.Equal(0, CType(grd.DataSource, DataTable).Rows.Count)
                    Press(frm, "btnIspis")
                End Using
            End Sub)
        Dim sTip As String = oFilter.CLANARINA_TIP_ID.ToString()
        ' The expected rows follow from ChargedType: 30 unpaid, 20 less 5 paid = 15 open, and 25
        ' unpaid, with totals of 75 charged and 70 open.
        Assert.Equal(New String() {"ANA" & sTip & " 30.00/30.00", "ANA" & sTip & " 20.00/15.00", "MARKO" & sTip & " 25.00/25.00"}, aRows)
        Assert.Equal(New Decimal() {75D, 70D}, dTotals)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
    End Sub

    <Fact>
    Public Sub GroupReportShowsEachCardWithTotalsAndFiltersByStatus()
        Dim oFilter As BASE_FILTER = ChargedType()
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System
        Dim aAll As String() = Nothing
        Dim dAll As Decimal() = Nothing
        Dim aActive As String() = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_MEM_IZV_CLANOVI_ZADUZENJA_GROUP(oFilter)
                    frm.Show()
                    Application.DoEvents()
                    Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
                    ' fRows reads the grid's current DataSource on every call, so it reflects the
                    ' most recent search.
                    Dim fRows = Function() CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString() & " " &
                                    r("ZAD_COUNT").ToString() & " " & CDec(r("ZAD_IZNOS")).ToString("0.00") & "/" & CDec(r("PLACENO")).ToString("0.00") & "/" & CDec(r("OTVORENO")).ToString("0.00")).ToArray()
                    ' This report searches only when asked (the status combo starts at "Svi", all cards).
                    Press(frm, "btnFind")
                    aAll = fRows()
                    dAll = {Total(grd, "ZAD_IZNOS"), Total(grd, "PLACENO"), Total(grd, "OTVORENO")}
                    ' Index 1 of the status combo keeps only the active card, as aActive shows.
                    CType(Field(frm, "cmbStatus"), ComboBox).SelectedIndex = 1
                    Press(frm, "btnFind")
                    aActive = fRows()
                End Using
            End Sub)
        Dim sTip As String = oFilter.CLANARINA_TIP_ID.ToString()
        ' The active card has 2 charges: 50 in all, 5 paid and 45 open. The inactive card has 1
        ' charge of 25 with nothing paid. Together they give 75, 5 and 70.
        Assert.Equal(New String() {"ANA" & sTip & " 2 50.00/5.00/45.00", "MARKO" & sTip & " 1 25.00/0.00/25.00"}, aAll)
        Assert.Equal(New Decimal() {75D, 5D, 70D}, dAll)
        Assert.Equal(New String() {"ANA" & sTip & " 2 50.00/5.00/45.00"}, aActive)
        Assert.Empty(lShown)
    End Sub

    ''' <summary>Runs oStep answering each message box it shows with the button sButton (closed when it has none).</summary>
    Private Shared Function Answered(ByVal sButton As String, ByVal oStep As Action) As List(Of String)
        ' WhileOpen passes every form that opens to the handler. Forms whose type name does not
        ' contain "MessageBox" are skipped, and each box's title is recorded before the box is
        ' answered.
        Dim lShown As New List(Of String)
        WhileOpen(Of Form)(Sub(f)
                               If Not f.GetType().Name.Contains("MessageBox") Then Exit Sub
                               lShown.Add(f.Text)
                               ' Ampersands are removed so that a caption with a mnemonic such as
                               ' "&Yes" still matches "Yes". If no button matches, the box is
                               ' closed instead.
                               Dim oButton As Button = Buttons(f).FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
                               If oButton Is Nothing Then f.Close() Else oButton.PerformClick()
                           End Sub, oStep)
        Return lShown
    End Function

    Private Shared Function Buttons(ByVal c As Control) As IEnumerable(Of Button)
        ' Recurses into every child container so that buttons sitting inside panels are found too,
        ' in the order of each Controls collection.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is Button, {CType(x, Button)}, Buttons(x)))
    End Function

    <Fact>
    Public Sub ChargesListShowsTheTypesChargesWithTotalsAndDeletesOnlyALastCharge()
        Dim oType As BASE_FILTER = ChargedType()
        ' This filter carries only the type and drops ChargedType's date range.
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP}
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        Using frm As New frm_MEM_ZaduzenjaLista(oFilter, False)
            frm.Show()
            Application.DoEvents()
            Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
            Dim fRows = Function() CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString() & " " &
                            CDec(r("ZAD_IZNOS")).ToString("0.00") & "/" & CDec(r("OTVORENO")).ToString("0.00")).ToArray()
            ' Under Answered("OK"), the search must raise no box at all.
            Assert.Empty(Answered("OK", Sub() Press(frm, "btnFind")))
            Assert.Equal(New String() {"ANA" & sTip & " 30.00/30.00", "ANA" & sTip & " 20.00/15.00", "MARKO" & sTip & " 25.00/25.00"}, fRows())
            Assert.Equal(New Decimal() {75D, 70D}, {Total(grd, "ZAD_IZNOS"), Total(grd, "OTVORENO")})
            ' Ana's first charge has a later one: its deletion, confirmed, is refused and the list stays.
            grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CDec(r.Cells("ZAD_IZNOS").Value) = 30)
            ' Yes answers the question, and the Info box that follows is the refusal; the
            ' DataSource still holds all three rows.
            Assert.Equal(New String() {"Upit", "Info"}, Answered("Yes", Sub() Press(frm, "btnDelete")).ToArray())
            Assert.Equal(3, CType(grd.DataSource, DataTable).Rows.Count)
            ' Marko's only charge is deleted, and the totals follow.
            grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CDec(r.Cells("ZAD_IZNOS").Value) = 25)
            ' The inactive card's only charge raises just the question. Once it is deleted, both
            ' totals drop by 25, to 50 and 45.
            Assert.Equal(New String() {"Upit"}, Answered("Yes", Sub() Press(frm, "btnDelete")).ToArray())
            Assert.Equal(New String() {"ANA" & sTip & " 30.00/30.00", "ANA" & sTip & " 20.00/15.00"}, fRows())
            Assert.Equal(New Decimal() {50D, 45D}, {Total(grd, "ZAD_IZNOS"), Total(grd, "OTVORENO")})
        End Using
    End Sub

    ''' <summary>
    ''' An SMTP server on 127.0.0.1 for iMails mails, set as the program's (G_Postavke_DB); gives the text of each mail received.
    ''' </summary>
    Private Shared Function SmtpSink(ByVal iMails As Integer) As Task(Of List(Of String))
        ' Port 0 lets the system choose a free loopback port, which is then written into
        ' SMTP_SERVER as host:port together with the credentials.
        Dim oListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oListener.Start()
        G_Postavke_DB.SMTP_SERVER = "127.0.0.1:" & CType(oListener.LocalEndpoint, Net.IPEndPoint).Port
        G_Postavke_DB.SMTP_USERNAME = "klub@clan.hr"
        G_Postavke_DB.SMTP_PASSWORD = "lozinka"
        ' The task serves iMails connections one after another. In each session, the lines after
        ' DATA up to the lone "." are joined with line feeds into one string, so a session without
        ' DATA gives an empty entry.
        Return Task.Run(Function()
                            Dim lMails As New List(Of String)
                            For i As Integer = 1 To iMails
                                Using oClient = oListener.AcceptTcpClient(), r As New IO.StreamReader(oClient.GetStream()), w As New IO.StreamWriter(oClient.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                                    w.WriteLine("220 sink")
                                    Dim sb As New Text.StringBuilder
                                    Dim sLine As String = r.ReadLine()
                                    ' Every command except QUIT is answered 250, DATA first with
                                    ' 354 and then with 250 after its closing "."; QUIT ends the
                                    ' session with 221.
                                    While Not sLine.StartsWith("QUIT")
                                        If sLine = "DATA" Then
                                            w.WriteLine("354 go")
                                            sLine = r.ReadLine()
                                            While sLine <> "."
                                                sb.Append(sLine & vbLf)
                                                sLine = r.ReadLine()
                                            End While
                                        End If
                                        w.WriteLine("250 ok")
                                        sLine = r.ReadLine()
                                    End While
                                    w.WriteLine("221 bye")
                                    lMails.Add(sb.ToString())
                                End Using
                            Next
                            ' The listener stops only after iMails sessions. If fewer arrive, the
                            ' task keeps waiting, and the ten-second Wait in the test turns that
                            ' into a failure.
                            oListener.Stop()
                            Return lMails
                        End Function)
    End Function

    ' The charges list's group mail ("Slanje zaduženja eMail-om") goes to each charge's contact with its ID and e-mail,
    ' each mail with the charge's payment slip as a PDF (named after the contact), without an error box.
    <Fact>
    Public Sub ChargesListsGroupMailGoesToEachChargedContactsAddress()
        Dim oType As BASE_FILTER = ChargedType()
        ' Each charged contact gets an address made of the lower-cased first name, the type ID and
        ' the domain in the SQL. @p0 supplies the type ID both to the address and to the filter.
        Scalar("UPDATE CONTACTS SET EMAIL = CONCAT(LOWER(FIRST_NAME), @p0, '@clan.hr') WHERE ID IN (SELECT ZAD_CONTACT_ID FROM MEM_ZADUZENJA WHERE ZAD_MEM_MTY_ID = @p0)", oType.CLANARINA_TIP_ID)
        ' Only the inactive card's charge of 25 gets a payment reference, which is checked on its
        ' slip below.
        Scalar("UPDATE MEM_ZADUZENJA SET ZAD_POZIV_NA_BROJ = '1001-1-1226' WHERE ZAD_MEM_MTY_ID = @p0 AND ZAD_IZNOS = 25", oType.CLANARINA_TIP_ID)
        ' The company named in DB_SETTINGS gets this account number, which is looked for on the
        ' third slip.
        Scalar("UPDATE COMPANY SET ACCOUNT_NUMBER = 'HR1210010051863000160' WHERE COMPANY_ID = (SELECT COMPANY_ID FROM DB_SETTINGS)")
        ' The sink is started before anything is sent and expects three mails, one for each charge
        ' row.
        Dim tMails As Task(Of List(Of String)) = SmtpSink(3)
        Dim aTo As String() = Nothing
        Dim lShown As List(Of String) = Nothing
        Using frm As New frm_MEM_ZaduzenjaLista(New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP}, False)
            frm.Show()
            Application.DoEvents()
            Assert.Equal(1, WhileOpen(Of frm_ALATI_GM)(Sub(f)
                                                          ' Each grid row gives its name, the e-mail shown and
                                                          ' the e-mail stored for its CONTACT_ID, so the grid
                                                          ' is checked against the database. The active member
                                                          ' appears twice, once for each charge.
                                                          aTo = Ctl(Of UltraGrid)(f, "grdContacts").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NAME").Value) & " " & CStr(r.Cells("EMAIL").Value) & " " &
                                                              CStr(Scalar("SELECT EMAIL FROM CONTACTS WHERE ID = @p0", r.Cells("CONTACT_ID").Value))).ToArray()
                                                          C(f, "txtSubject").Text = "Članarina"
                                                          lShown = MessagesOf(Sub() Press(f, "btnSend"))
                                                          f.Close()
                                                      End Sub, Sub() Press(frm, "btnSendMail")))
        End Using
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        Assert.Equal({"Ana Član ana" & sTip & "@clan.hr ana" & sTip & "@clan.hr", "Ana Član ana" & sTip & "@clan.hr ana" & sTip & "@clan.hr",
                      "Marko Član marko" & sTip & "@clan.hr marko" & sTip & "@clan.hr"}, aTo)
        ' The text is trimmed because only the count message, 3 sent of 3, is compared.
        Assert.Equal({"Poslano poruka: 3 od 3"}, lShown.Select(Function(m) m.Trim()).ToArray())
        Assert.True(tMails.Wait(10000), "the SMTP server got fewer than 3 mails")
        ' Each mail's slip pays the charge's open amount; Marko's pays the own company's account, model 00, his reference.
        Dim aSlips As String() = tMails.Result.Select(Function(m) Text.Encoding.GetEncoding(28591).GetString(Convert.FromBase64String(
                                     m.Split({"filename="}, StringSplitOptions.None)(1).Split({vbLf & vbLf}, StringSplitOptions.None)(1).Split("-"c)(0)))).ToArray()
        ' Each slip comes from the text after the mail's first "filename=" and the body after the
        ' next blank line. That body is cut at the first "-", which cannot occur in base64, so it
        ' ends before the boundary line; it is then decoded (the line feeds inside it are ignored)
        ' and read with code page 28591. The expected figures are the open amounts 30, 15 and 25
        ' in hundredths, zero-padded to 15 digits, in the order the mails arrived.
        Dim aPays As String() = {"000000000003000  Ana ", "000000000001500  Ana ", "000000000002500  Marko "}
        For i As Integer = 0 To 2
            Assert.Contains("(HRVHUB30  " & G_Postavke_DB.BASE_VALUTA_ISO & "  " & aPays(i), aSlips(i))
            ' The slip's 2D barcode (a JPEG), though the payer's name has a Č.
            Assert.Contains("(/9j/", aSlips(i))
        Next
        ' Only the third slip, the one whose charge has a reference, is checked for company name,
        ' account, model and reference.
        For Each sPart In {"(" & G_Postavke_DB.COMPANY.CompanyName & ")", "(HR1210010051863000160)", "(00)", "(1001-1-1226)"}
            Assert.Contains(sPart, aSlips(2))
        Next
    End Sub

    ' A user without the right to see all members presses the cards list's "Sinkronizacija SNACK" before any search:
    ' there is nothing to synchronise, and no error.
    <Fact>
    Public Sub CardsListSyncBeforeAnySearchDoesNothing()
        ' The external path is given this database's connection string, and the user loses the
        ' right to see all members, so opening the list runs no search.
        G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = G_ConString
        G_Korisnik_Logged.USR_CLAN_VIEW_ALL_MEMBERS = False
        Using frm As New frm_MEM_ClanskeIskazniceLista(New BASE_FILTER)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                            ' Akcije is pressed before any search: no box appears,
                                            ' and the grid still has no DataSource.
                                            Press(frm, "btnAkcije")
                                        End Sub))
            Assert.Null(CType(Field(frm, "grdItems"), UltraGrid).DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub CardsListAsksAUserWithoutTheRightForThreeLettersAndFiltersByStatus()
        Dim oType As BASE_FILTER = ChargedType()
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP}
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        ' Without this right, opening the list searches nothing, and a search needs at least three
        ' letters in txtPartner.
        G_Korisnik_Logged.USR_CLAN_VIEW_ALL_MEMBERS = False
        Using frm As New frm_MEM_ClanskeIskazniceLista(oFilter)
            Dim lOpen As List(Of String) = MessageBoxesOf(Sub()
                                                              frm.Show()
                                                              Application.DoEvents()
                                                          End Sub)
            Assert.Empty(lOpen)
            Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
            Dim fRows = Function() CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString() & " " & r("ContactName").ToString()).ToArray()
            ' Without the right to see all members nothing is searched on opening, and two letters are refused.
            Assert.Null(grd.DataSource)
            ' Two letters raise one box and leave the grid unsearched. The shared last name then
            ' finds both cards, and the grid caption carries the row count.
            CType(Field(frm, "txtPartner"), Control).Text = "An"
            Assert.Single(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Null(grd.DataSource)
            CType(Field(frm, "txtPartner"), Control).Text = "Član"
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Equal(New String() {"ANA" & sTip & " Ana Član", "MARKO" & sTip & " Marko Član"}, fRows())
            Assert.Equal("Broj stavki u listi: 2", grd.Text)
            ' Status index 4 keeps only the inactive card.
            CType(Field(frm, "cmbStatus"), ComboBox).SelectedIndex = 4
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Equal(New String() {"MARKO" & sTip & " Marko Član"}, fRows())
        End Using
    End Sub

    ''' <summary>A new kind of measurement, measured twice on each card of the type: Ana 80 then 75, Marko 90 then 92.</summary>
    Private Shared Function Measured(ByVal oType As BASE_FILTER, ByRef sMmt As String) As Integer
        ' The name gets six GUID hex characters so the kind is unique. It is returned through
        ' ByRef sMmt because the function's own value is the new MMT_ID, read back by that name.
        sMmt = "Težina " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Scalar("INSERT INTO MEM_MEMBERSHIP_MEASUREMENT_TYPES (MMT_NAME) VALUES (@p0)", sMmt)
        Dim iMmt As Integer = CInt(Scalar("SELECT MMT_ID FROM MEM_MEMBERSHIP_MEASUREMENT_TYPES WHERE MMT_NAME = @p0", sMmt))
        For Each o In New Object() {New Object() {"ANA", 80D, 75D}, New Object() {"MARKO", 90D, 92D}}
            ' Cards are found by number. Each gets one measurement on 10 January and one on 10
            ' February 2026: the active card 80 then 75, the inactive one 90 then 92.
            Dim iMem As Integer = CInt(Scalar("SELECT MEM_ID FROM MEM_MEMBERSHIP WHERE MEM_IDENTIFICATION = @p0", CStr(o(0)) & oType.CLANARINA_TIP_ID))
            Scalar("INSERT INTO MEM_MEMBERSHIP_MEASUREMENTS (MM_MEM_ID, MM_MMT_ID, MM_IZNOS, MM_DATE) VALUES (@p0, @p1, @p2, @p3), (@p0, @p1, @p4, @p5)",
                   iMem, iMmt, o(1), New Date(2026, 1, 10), o(2), New Date(2026, 2, 10))
        Next
        Return iMmt
    End Function

    <Fact>
    Public Sub MeasurementRankingOrdersTheMembersByTheirChangeAndRefusesToPrintBeforeASearch()
        Dim oType As BASE_FILTER = ChargedType()
        Dim sMmt As String = Nothing
        Dim iMmt As Integer = Measured(oType, sMmt)
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP, .VRSTA_ID = iMmt, .VRSTA = sMmt}
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        Using frm As New frm_MEM_MjerenjaRank(oFilter, False)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                        End Sub))
            ' Nothing searched yet: printing is refused.
            Assert.Equal(New String() {"Info"}, MessageBoxesOf(Sub() Press(frm, "btnIspis")).ToArray())
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
            ' Worked values: 80 then 75 gives -5, and -5 / 80 = -6.25 %; 90 then 92 gives +2, and
            ' 2 / 90 = 2.22 %. MM_IZNOS_MIN and MM_IZNOS_MAX hold the earlier and the later value,
            ' not the smaller and the larger.
            Assert.Equal(New String() {"ANA" & sTip & " 80.00>75.00 -5.00 -6.25", "MARKO" & sTip & " 90.00>92.00 2.00 2.22"},
                         CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString() & " " &
                             CDec(r("MM_IZNOS_MIN")).ToString("0.00") & ">" & CDec(r("MM_IZNOS_MAX")).ToString("0.00") & " " &
                             CDec(r("RAZLIKA_MJERENJA")).ToString("0.00") & " " & CDec(r("RAZLIKA_MJERENJA_PERCENTAGE")).ToString("0.00")).ToArray())
        End Using
    End Sub

    ' F5 on the ranking with a measurement type and a card in its filter opens a new measurement of that type and card;
    ' saved, it is stored with both.
    <Fact>
    Public Sub MeasurementRankingsF5AddsAMeasurementOfTheFiltersTypeAndCard()
        Dim oType As BASE_FILTER = ChargedType()
        Dim sMmt As String = Nothing
        Dim iMmt As Integer = Measured(oType, sMmt)
        Dim iMem As Integer = CInt(Scalar("SELECT MEM_ID FROM MEM_MEMBERSHIP WHERE MEM_IDENTIFICATION = @p0", "ANA" & oType.CLANARINA_TIP_ID))
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP, .VRSTA_ID = iMmt, .VRSTA = sMmt,
            .CLANSKA_ISKAZNICA_ID = iMem, .CLANSKA_ISKAZNICA_IDENTIFICATION = "ANA" & oType.CLANARINA_TIP_ID}
        Using frm As New frm_MEM_MjerenjaRank(oFilter, False)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                        End Sub))
            Dim iOpened As Integer = 0
            ' Calling the protected Control.OnKeyDown by reflection raises the form's KeyDown with
            ' F5. The measurement form that opens must show the filter's kind, and it is given 70
            ' and saved.
            Assert.Empty(MessagesOf(Sub() iOpened = WhileOpen(Of frm_MEM_Mjerenje)(
                Sub(f)
                    Assert.Equal(sMmt, C(f, "lblVrstaMjerenja").Text)
                    CType(C(f, "neIznos"), Infragistics.Win.UltraWinEditors.UltraNumericEditor).Value = 70
                    Press(f, "btnSave")
                    f.Close()
                End Sub,
                Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.F5)}))))
            Assert.Equal(1, iOpened)
        End Using
        ' Exactly one row with the value 70 for this card and kind shows that the save used both
        ' IDs from the filter.
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM MEM_MEMBERSHIP_MEASUREMENTS WHERE MM_MEM_ID = @p0 AND MM_MMT_ID = @p1 AND MM_IZNOS = 70", iMem, iMmt)))
    End Sub

    <Fact>
    Public Sub CardHistoryShowsTheChangesOfTheTypesCardsAndRefusesToPrintNothing()
        Dim oType As BASE_FILTER = ChargedType()
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        ' Ana's card is extended by a year, Marko's gets only a note: each change logs the card as it was.
        For Each o In New Object() {New Object() {"ANA", True}, New Object() {"MARKO", False}}
            ' Each card is re-read by number, one field is changed and the card is updated: the
            ' active card's validity moves a year on, and the inactive card gets only a
            ' description.
            Dim oCard As New MEM_MembershipCard(CInt(Scalar("SELECT MEM_ID FROM MEM_MEMBERSHIP WHERE MEM_IDENTIFICATION = @p0", CStr(o(0)) & sTip)))
            If CBool(o(1)) Then oCard.DATE_VALIDITY = oCard.DATE_VALIDITY.AddYears(1) Else oCard.DESCRIPTION = "Napomena"
            oCard.Update()
        Next
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP}
        Using frm As New frm_MEM_ClanskeIskaznice_HISTORY(oFilter)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                        End Sub))
            Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
            ' The numbers are sorted, so the comparisons do not depend on the grid's row order.
            Dim fRows = Function() CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString()).OrderBy(Function(s) s).ToArray()
            ' Opened with "load the cards' bills" ticked, the list keeps the validity/status changes (Ana's);
            ' unticked it shows every change.
            Assert.Equal(New String() {"ANA" & sTip}, fRows())
            CType(Field(frm, "cbBills"), CheckBox).Checked = False
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Equal(New String() {"ANA" & sTip, "MARKO" & sTip}, fRows())
            ' Changes of an earlier year: none, and printing nothing is refused.
            CType(Field(frm, "cbDate"), CheckBox).Checked = True
            CType(Field(frm, "dtStart"), DateTimePicker).Value = New Date(2001, 1, 1)
            CType(Field(frm, "dtEnd"), DateTimePicker).Value = New Date(2001, 12, 31)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Empty(fRows())
            Assert.Equal(New String() {"Info"}, MessageBoxesOf(Sub() Press(frm, "btnIspis")).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub MeasurementsListShowsTheTypesMeasurementsAndFindsAMemberInAMonth()
        Dim oType As BASE_FILTER = ChargedType()
        Dim sMmt As String = Nothing
        Measured(oType, sMmt)
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP}
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        Using frm As New frm_MEM_MjerenjaLista(oFilter, False)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                        End Sub))
            Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
            Dim fRows = Function() CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString() & " " &
                            CDate(r("MM_DATE")).ToString("MM") & " " & CDec(r("MM_IZNOS")).ToString("0.00") & " " & r("MMT_NAME").ToString()).OrderBy(Function(x) x).ToArray()
            ' Rows are sorted as strings, and MM_DATE formatted as "MM" gives 01 or 02, so the
            ' four rows of the two cards over two months are expected in this fixed order.
            Assert.Equal(New String() {"ANA" & sTip & " 01 80.00 " & sMmt, "ANA" & sTip & " 02 75.00 " & sMmt,
                                       "MARKO" & sTip & " 01 90.00 " & sMmt, "MARKO" & sTip & " 02 92.00 " & sMmt}, fRows())
            ' Searching the inactive contact's first name keeps only that card's two rows.
            CType(Field(frm, "txtSearch"), Control).Text = "Marko"
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            Assert.Equal(New String() {"MARKO" & sTip & " 01 90.00 " & sMmt, "MARKO" & sTip & " 02 92.00 " & sMmt}, fRows())
            ' Only January's measurements (the date filter; this list's print button is off in its designer).
            CType(Field(frm, "cbDateZaduzenja"), CheckBox).Checked = True
            CType(Field(frm, "dtStart"), DateTimePicker).Value = New Date(2026, 1, 1)
            CType(Field(frm, "dtEnd"), DateTimePicker).Value = New Date(2026, 1, 31)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' With the January 2026 range and the search still set, only the measurement of 90 on
            ' 10 January remains.
            Assert.Equal(New String() {"MARKO" & sTip & " 01 90.00 " & sMmt}, fRows())
        End Using
    End Sub

    <Fact>
    Public Sub DonorCardsListFiltersBySexDistrictAndStatusAndRefusesToPrintNothing()
        Dim oType As BASE_FILTER = ChargedType()
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        ' Ana: woman from Zagreb-Centar, active; Marko: man from Split, inactive (the contact's sex as its card keeps it: 0 male, 1 female).
        For Each o In New Object() {New Object() {"ANA", 1, "Zagreb-Centar", "AKTIVAN"}, New Object() {"MARKO", 0, "Split", "NEAKTIVAN"}}
            ' Sets each card's status text, then its contact's sex code and city through the
            ' card's MEM_CONTACT_ID.
            Scalar("UPDATE MEM_MEMBERSHIP SET MEM_STATUS = @p1 WHERE MEM_IDENTIFICATION = @p0", CStr(o(0)) & sTip, o(3))
            Scalar("UPDATE CONTACTS SET SEX = @p1, PRIMARY_ADDRESS_CITY = @p2 WHERE ID = (SELECT MEM_CONTACT_ID FROM MEM_MEMBERSHIP WHERE MEM_IDENTIFICATION = @p0)",
                   CStr(o(0)) & sTip, o(1), o(2))
        Next
        Dim oFilter As New BASE_FILTER With {.CLANARINA_TIP_ID = oType.CLANARINA_TIP_ID, .CLANARINA_TIP = oType.CLANARINA_TIP}
        Using frm As New frm_MEM_ClanskeIskazniceLista_TELRETRA(oFilter)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                        End Sub))
            Dim grd As UltraGrid = CType(Field(frm, "grdImputs"), UltraGrid)
            Dim fRows = Function() CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString()).ToArray()
            Dim fFind = Function() MessageBoxesOf(Sub() Press(frm, "btnFind"))
            Assert.Equal(New String() {"ANA" & sTip, "MARKO" & sTip}, fRows())
            Dim cbSex As CheckBox = CType(Field(frm, "cbSEX"), CheckBox)
            ' Sex index 0 finds only the male contact. Each checkbox is unticked before the next
            ' filter, so the filters are tried one at a time.
            cbSex.Checked = True
            CType(Field(frm, "cmbSEX"), Infragistics.Win.UltraWinEditors.UltraComboEditor).SelectedIndex = 0
            Assert.Empty(fFind())
            Assert.Equal(New String() {"MARKO" & sTip}, fRows())
            cbSex.Checked = False
            Dim cbKotar As CheckBox = CType(Field(frm, "cbKotar"), CheckBox)
            cbKotar.Checked = True
            ' "Centar" finds the card whose city is "Zagreb-Centar", so this filter does not need
            ' the whole city name.
            CType(Field(frm, "txtKotar"), Control).Text = "Centar"
            Assert.Empty(fFind())
            Assert.Equal(New String() {"ANA" & sTip}, fRows())
            cbKotar.Checked = False
            CType(Field(frm, "cbStatus"), CheckBox).Checked = True
            ' Status index 1 gives only the inactive card.
            CType(Field(frm, "cmbStatus"), Infragistics.Win.UltraWinEditors.UltraComboEditor).SelectedIndex = 1
            Assert.Empty(fFind())
            Assert.Equal(New String() {"MARKO" & sTip}, fRows())
            ' Cards valid only in an earlier year: none, and printing nothing is refused.
            CType(Field(frm, "cbDate"), CheckBox).Checked = True
            CType(Field(frm, "dtStart"), DateTimePicker).Value = New Date(2001, 1, 1)
            CType(Field(frm, "dtEnd"), DateTimePicker).Value = New Date(2001, 12, 31)
            Assert.Empty(fFind())
            Assert.Empty(fRows())
            Assert.Equal(New String() {"Info"}, MessageBoxesOf(Sub() Press(frm, "btnIspis")).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DetailReportOpenedAsTheMainWindowOpensItTakesTheTypeFromItsPicker()
        Dim oType As BASE_FILTER = ChargedType()
        Dim sTip As String = oType.CLANARINA_TIP_ID.ToString()
        ' As frm_Main_Clanarine's IZV_DETAIL page: this month, no type.
        Dim oMonth As New BASE_FILTER With {.DateFrom = oType.DateFrom, .DateTo = oType.DateTo}
        Using frm As New frm_MEM_IZV_CLANOVI_ZADUZENJA_DETAIL(oMonth)
            Assert.Empty(MessageBoxesOf(Sub()
                                            frm.Show()
                                            Application.DoEvents()
                                        End Sub))
            Dim grd As UltraGrid = CType(Field(frm, "grdItems"), UltraGrid)
            ' Charges that other tests added this month show up as well, so only a lower bound of
            ' three rows is checked here.
            Assert.True(CType(grd.DataSource, DataTable).Rows.Count >= 3)
            ' Ticking the type opens the type list; the type is found by its name and chosen with OK.
            Dim sPicked As String = Nothing
            ' Ticking cbVrsta opens the type list. The handler types the name into txtFind (found
            ' recursively, since it may be nested), presses OK and reads CHOSED_NAME.
            Assert.Equal(1, WhileOpen(Of frm_MEM_ClanarinaTipLista)(
                Sub(f)
                    f.Controls.Find("txtFind", True)(0).Text = oType.CLANARINA_TIP
                    Press(f, "btnOK")
                    sPicked = f.CHOSED_NAME
                End Sub,
                Sub() CType(Field(frm, "cbVrsta"), CheckBox).Checked = True))
            Assert.Equal(oType.CLANARINA_TIP, sPicked)
            Assert.Empty(MessageBoxesOf(Sub() Press(frm, "btnFind")))
            ' After the search, only this type's three charges remain, with the same totals of 75
            ' and 70 as the report opened directly on the type.
            Assert.Equal(New String() {"ANA" & sTip, "ANA" & sTip, "MARKO" & sTip},
                         CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("MEM_IDENTIFICATION").ToString()).ToArray())
            Assert.Equal(New Decimal() {75D, 70D}, {Total(grd, "ZAD_IZNOS"), Total(grd, "OTVORENO")})
        End Using
    End Sub
End Class

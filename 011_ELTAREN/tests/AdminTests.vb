' Drives ELTAREN's admin and maintenance forms from code against a live SQL database and checks
' the stored results with direct SQL. xUnit builds a new AdminTests for every test and shares one
' StartDatabase fixture across the class, so the constructor resets the global connection, the
' logged user, both settings objects and a fresh temp application folder before each test. Each
' test seeds its rows through Exec, tagged with a random suffix. It then opens a form inside a
' helper that returns the shown messages, sets the form's controls by name and calls its methods
' or buttons. Finally it asserts on those messages and on what the database holds.
Imports System.Data.SqlClient

''' <summary>
''' ELTAREN's settings and maintenance screens (frm_ADMIN_*) against the SQL stand-in: values typed into a
''' screen are saved by its own Spremi (DB_SETTINGS, the local settings file) and a wrong value is refused.
''' </summary>
Public Class AdminTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' The six-character Guid prefix gives each test its own folder, so settings files written by
    ''' one test are never read by another.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
        ' The trailing separator matters: the file path is built later as G_ApplicationPath &
        ' G_ConfigFile, with no separator in between.
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_admin_" & Guid.NewGuid().ToString("N").Substring(0, 6)) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
    End Sub

    Private Shared Function Fld(Of T As Control)(ByVal frm As Form, ByVal sMember As String) As T
        ' Searches nested containers too and takes the first match. A missing "fld" control throws
        ' IndexOutOfRangeException, and a control of another type fails the CType cast.
        Return CType(frm.Controls.Find("fld" & sMember, True)(0), T)
    End Function

    Private Shared Function Exec(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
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

    ' The offer settings: folder, prefix and validity go to DB_SETTINGS, the local template to the settings
    ' file; a folder that does not exist and a negative validity are refused and nothing is written.
    <Fact>
    Public Sub OfferSettingsAreSavedAndWrongValuesRefused()
        ' Stripped of its trailing separator so the value typed into the form compares equal to
        ' the stored FIN_OFFER_PATH.
        Dim sFolder As String = G_ApplicationPath.TrimEnd(Path.DirectorySeparatorChar)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_Admin_Offer
                    frm.Show()
                    ' A subfolder that the test never creates, so the first save must be refused
                    ' on the path alone.
                    Fld(Of TextBox)(frm, "FIN_OFFER_PATH").Text = Path.Combine(sFolder, "nema")
                    Fld(Of NumericUpDown)(frm, "FIN_OFFER_DAYS_VALID").Value = 15
                    Assert.False(frm.SaveSettings())
                    Fld(Of TextBox)(frm, "FIN_OFFER_PATH").Text = sFolder
                    ' NumericUpDown throws if Value is set outside Minimum..Maximum, so this line
                    ' requires the control to accept -3.
                    Fld(Of NumericUpDown)(frm, "FIN_OFFER_DAYS_VALID").Value = -3
                    Assert.False(frm.SaveSettings())
                    ' Both refused saves must leave the form unchanged. IsChanged turns True only
                    ' after the successful save.
                    Assert.False(frm.IsChanged)
                    Fld(Of NumericUpDown)(frm, "FIN_OFFER_DAYS_VALID").Value = 15
                    Fld(Of TextBox)(frm, "OFFER_PREFIX").Text = "PON-"
                    Fld(Of TextBox)(frm, "TEMPLATE_OFFER_VP").Text = "PONUDA_VP.rdlc"
                    Fld(Of CheckBox)(frm, "FIN_ALLOW_OFFER_CHANGE").Checked = True
                    Assert.True(frm.SaveSettings())
                    Assert.True(frm.IsChanged)
                End Using
            End Sub)
        ' Three messages are expected across the three SaveSettings calls.
        Assert.Equal(3, lShown.Count)
        ' Read back through a new settings object rather than G_Postavke_DB, so the assertions see
        ' stored values and not the ones the form set in memory.
        Dim oDB As New BASE_Postavke_System
        Assert.Equal(sFolder, oDB.FIN_OFFER_PATH)
        Assert.Equal(15, oDB.FIN_OFFER_DAYS_VALID)
        Assert.Equal("PON-", oDB.OFFER_PREFIX)
        Assert.True(oDB.FIN_ALLOW_OFFER_CHANGE)
        Dim oLocal As BASE_Postavke_Local = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
        Assert.Equal("PONUDA_VP.rdlc", oLocal.TEMPLATE_OFFER_VP)
    End Sub

    ' Card bills booked under the wrong card type are moved to another card type; a move to a payment type
    ' of another fiscal kind (card -> cash) is refused by the screen and leaves the bills as they were.
    <Fact>
    Public Sub CardTypeChangeMovesBillsOnlyWithinTheSameFiscalKind()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' PAY_PTF_ID is the fiscal kind: both cards get 2 and cash gets 1, which is what lets the
        ' later move to cash be refused.
        Exec("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_PTF_ID) VALUES (@p0, 2), (@p1, 2), (@p2, 1)", "Visa " & sTag, "Master " & sTag, "Gotovina " & sTag)
        ' Clearing the cache makes the screen load the payment types again, including the three
        ' just inserted.
        G_PAYMENT_TYPES = Nothing
        Dim dtPT As DataTable = New DAL_DB_BASE_MODUL(G_ConString).BASE_PAYMENTTYPES_GetAll()
        ' The tag keeps the filter unique. Indexing (0) throws if the name was not found.
        Dim idOf = Function(s As String) CInt(dtPT.Select("PAY_NAME = '" & s & " " & sTag & "'")(0)("PAY_ID"))
        Dim iVisa As Integer = idOf("Visa"), iMaster As Integer = idOf("Master"), iCash As Integer = idOf("Gotovina")
        Dim dDay As New Date(2031, 3, 2, 10, 0, 0)
        For i As Integer = 1 To 3
            ' Bills 1 and 2 get Visa and bill 3 gets cash, all on the same day.
            Exec("INSERT INTO BILLS (BL_LABEL, BL_DATE_DOCUMENT, BL_PAY_ID, BL_FIS_TOTAL) VALUES (@p0, @p1, @p2, 10)", "R-" & sTag & "-" & i, dDay, If(i < 3, iVisa, iCash))
        Next
        ' Starts at -2 so a run that never reached ChangePayType cannot be mistaken for the
        ' refusal (-1) or for a count.
        Dim iChanged As Integer = -2
        MessageBoxesOf(
            Sub()
                Using frm As New frm_ADMIN_KarticaVrstaPromjena
                    frm.Show()
                    ' Both dates are set to the same day, so the range covers exactly the seeded
                    ' bills.
                    CType(frm.Controls.Find("dtpFrom", True)(0), DateTimePicker).Value = dDay.Date
                    CType(frm.Controls.Find("dtpTo", True)(0), DateTimePicker).Value = dDay.Date
                    frm.SetPayType(True, iVisa)
                    frm.SetPayType(False, iCash)
                    ' Visa → cash crosses fiscal kinds, so the change returns -1. The later counts
                    ' prove that nothing moved.
                    Assert.Equal(-1, frm.ChangePayType())
                    frm.SetPayType(False, iMaster)
                    iChanged = frm.ChangePayType()
                End Using
            End Sub)
        ' Only the two Visa bills move to Master. The cash bill was never in the Visa filter and
        ' stays at a count of 1.
        Assert.Equal(2, iChanged)
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Dim oCmd As New SqlCommand("SELECT COUNT(*) FROM BILLS WHERE BL_LABEL LIKE @p0 AND BL_PAY_ID = @p1", oConn)
            oCmd.Parameters.AddWithValue("@p0", "R-" & sTag & "-%")
            oCmd.Parameters.AddWithValue("@p1", iMaster)
            Assert.Equal(2, CInt(oCmd.ExecuteScalar()))
            oCmd.Parameters("@p1").Value = iCash
            Assert.Equal(1, CInt(oCmd.ExecuteScalar()))
        End Using
    End Sub

    ' The accounting connectors list the documents of the period, one kind each: Delta Omega's input invoices, issue notes,
    ' price change records and prescriptions (kinds 1-4), and Synesis's input invoices per tax rate.
    <Fact>
    Public Sub AccountingConnectorsListEachKindOfDocumentOfThePeriod()
        Dim s As String = Tag()
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES (@p0, '33000000001')", "Dobavljač " & s)
        ' The batch's trailing SELECT supplies the scalar that Exec returns, which is used as the
        ' header id for the item rows.
        Dim iUR As Integer = CInt(Exec("INSERT INTO ULAZNI_RACUNI (UR_LABEL, UR_DATE_DOCUMENT, UR_COMPANY_ID) VALUES (@p0, '2033-05-10', (SELECT MAX(COMPANY_ID) FROM COMPANY)); SELECT LAST_INSERT_ID()", "UR-" & s))
        ' Two items: 100 + 25 at tax 1 and 40 + 5.2 at tax 2, so the invoice total is 170.2.
        Exec("INSERT INTO ULAZNI_RACUNI_ARTIKLI (URA_UR_ID, URA_TAX_ID, URA_STAVKA_VPC, URA_STAVKA_TAX) VALUES (@p0, 1, 100, 25), (@p0, 2, 40, 5.2)", iUR)
        Dim iSDZ As Integer = CInt(Exec("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_LABEL, SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_DATE_DOCUMENT) VALUES (@p0, (SELECT MIN(SKL_ID) FROM SKLADISTA), 2, '2033-05-11'); SELECT LAST_INSERT_ID()", "IZD-" & s))
        ' 2 pieces at unit total 10 and retail 15 give NV = 20 and MV = 30.
        Exec("INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_COUNT, SDS_PRICE_JED_TOTAL, SDS_PRICE_JED_PRODAJNI_MPC) VALUES (@p0, 2, 10, 15)", iSDZ)
        Dim iPCZ As Integer = CInt(Exec("INSERT INTO MP_PROMJENE_CIJENA_ZAGLAVLJE (PCZ_LABEL, PCZ_DATE) VALUES (@p0, '2033-05-12'); SELECT LAST_INSERT_ID()", "ZPC-" & s))
        ' 4 in stock, repriced from 10 to 12, gives RAZLIKA_MPC = 4 × 2 = 8.
        Exec("INSERT INTO MP_PROMJENE_CIJENA_STAVKE (PCS_PCZ_ID, PCS_ART_ID, PCS_STANJE_NA_ZALIHI, PCS_CIJENA_OLD, PCS_CIJENA_NEW) VALUES (@p0, 1, 4, 10, 12)", iPCZ)
        Exec("INSERT INTO RECEPTI (RCPT_LABEL, RCPT_DATUM_IZDAVANJA_POMAGALA, RCPT_IZNOS_OSNOVNO, RCPT_IZNOS_DOPUNSKO, RCPT_IZNOS_TOTAL) VALUES (@p0, '2033-05-13', 80, 20, 100)", "RCP-" & s)
        Dim lKinds As New List(Of DataTable), dtSynesis As DataTable = Nothing
        Dim inPeriod = Sub(f As Form)
                           Ctl(Of DateTimePicker)(f, "dtpFrom").Value = New Date(2033, 5, 1)
                           Ctl(Of DateTimePicker)(f, "dtpTo").Value = New Date(2033, 5, 31)
                       End Sub
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_ADMIN_OMEGA_CONNECTOR
                    frm.Show()
                    inPeriod(frm)
                    ' Indexes 1 to 4 select the four kinds in turn. Index 0 is never used.
                    For i As Integer = 1 To 4
                        Ctl(Of ComboBox)(frm, "cmbKind").SelectedIndex = i
                        Press(frm, "btnPregled")
                        lKinds.Add(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdData").DataSource)
                    Next
                End Using
                Using frm As New frm_ADMIN_SYNESIS
                    frm.Show()
                    inPeriod(frm)
                    Press(frm, "btnPregled")
                    dtSynesis = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdData").DataSource
                End Using
            End Sub)
        Assert.Empty(lShown)
        ' Single() requires each kind to list exactly one row in May 2033, so no other test may
        ' seed documents of these kinds in that month. Column 1 holds the document label.
        Assert.Equal({"UR-" & s, "IZD-" & s, "ZPC-" & s, "RCP-" & s}, lKinds.Select(Function(t) CStr(t.Rows.Cast(Of DataRow).Single()(1))).ToArray())
        Assert.Equal(170.2D, CDec(lKinds(0).Rows(0)("UR_TOTAL")))
        Assert.Equal("20|30", CDec(lKinds(1).Rows(0)("NV")).ToString("0") & "|" & CDec(lKinds(1).Rows(0)("MV")).ToString("0"))
        Assert.Equal(8D, CDec(lKinds(2).Rows(0)("RAZLIKA_MPC")))
        Assert.Equal(100D, CDec(lKinds(3).Rows(0)("RCPT_IZNOS_TOTAL")))
        ' Per tax rate: 40 + 5.2 = 45.2 at 13 and 100 + 25 = 125 at 25. The invariant culture
        ' keeps the decimal point as "." on any machine.
        Assert.Equal({"13:45.2", "25:125"}, dtSynesis.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("TAX_VALUE")).ToString("0") & ":" & CDec(r("UKUPNO")).ToString("0.##", Globalization.CultureInfo.InvariantCulture)).ToArray())
    End Sub

    ' The Swing import (maintenance, "Izvoz SWING", option 2) reads Swing's invoices (EXTERN_SWING: here Swing's side of this
    ' database) and keeps each against the seller order it bills: the order billed in full gets the status FAKTURIRANO, the
    ' one billed in part DJELOMIČNO FAKTURIRANO (each status made once); an invoice of an unknown order is refused, the others
    ' come in; run again, nothing is counted twice.
    <Fact>
    Public Sub SwingInvoicesMarkTheirSellerOrdersBilled()
        Dim s As String = Tag()
        ' Both orders total 125 (100 plus 25 PDV).
        Exec("INSERT INTO SELLERORDERS (SO_LABEL, SO_PRICE, SO_PDV) VALUES (@p0, 100, 25), (@p1, 100, 25)", "A-" & s, "B-" & s)
        ' A gets 50 + 75 = 125 and B gets 10. R4 names an order that does not exist.
        Exec("INSERT INTO SWING_RACUNI (broj, datum, iznos, oznaka_projekta) VALUES ('R1', '2033-06-01', 50, @p0), ('R2', '2033-06-02', 75, @p0)," &
             " ('R3', '2033-06-03', 10, @p1), ('R4', '2033-06-04', 20, @p2)", "A-" & s, "B-" & s, "X-" & s)
        ' Points Swing's side at this same database, so the import reads the SWING_RACUNI rows
        ' seeded above.
        G_Postavke_LOCAL.EXTERN_SWING = G_ConString
        G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = True
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                ' Two full runs, so the second can show that nothing is booked twice.
                For i As Integer = 1 To 2
                    Using frm As New frm_ADMIN_ODRZAVANJE
                        frm.Show()
                        ' Pressing the button is expected to open frm_BASE_ChoseFORM once, and
                        ' option 2 is chosen in it.
                        Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(Sub(f) MembershipCardTests.Choose(f, 2), Sub() Press(frm, "btnEXPORT_SWING")))
                    End Using
                Next
            End Sub)
        Dim sRefused As String = "Prodajni nalog X-" & s & " (račun R4) ne postoji!"
        ' Only the first line of each message is compared. Each run reports the refused R4 and
        ' then the finished import.
        Assert.Equal({sRefused, "Uvoz završen!", sRefused, "Uvoz završen!"}, lShown.Select(Function(x) x.Split(CChar(vbLf))(0)).ToArray())
        ' Ordered by label, so A's status (billed 125 of 125) comes before B's (billed 10).
        Assert.Equal("FAKTURIRANO|DJELOMIČNO FAKTURIRANO", CStr(Exec("SELECT GROUP_CONCAT(st.SOS_NAZIV ORDER BY so.SO_LABEL SEPARATOR '|') FROM SELLERORDERS so" &
                                                                       " JOIN SELLERORDER_STATUSES st ON st.SOS_ID = so.SO_SOS_ID WHERE so.SO_LABEL LIKE @p0", "%-" & s)))
        ' 50 + 75 + 10 = 135 after both runs, with R4 left out and nothing doubled. Exactly two
        ' FAKTURIRANO statuses exist, so neither run created duplicates. The sum covers the whole
        ' table, so no other test may write ZADUZENJA_SWING.
        Assert.Equal("135.00|2", CStr(Exec("SELECT CONCAT(SUM(ZAD_IZNOS), '|', (SELECT COUNT(*) FROM SELLERORDER_STATUSES WHERE SOS_NAZIV LIKE '%FAKTURIRANO')) FROM ZADUZENJA_SWING")))
    End Sub
End Class

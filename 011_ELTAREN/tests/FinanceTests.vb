Imports System.Data.SqlClient

''' <summary>
''' ELTAREN's finance cards (bank transaction, closing of a bill) against the SQL stand-in, through the project's own
''' classes and the card's own Spremi.
''' </summary>
Public Class FinanceTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.GRID_FONT_SIZE = 9
    End Sub

    ' A bill of 125.00 paid from a bank statement: the transaction and its closing (type 1) are stored; the closing
    ' card refuses an amount of 0 and saves the corrected amount 125; afterwards neither the bill nor the
    ' transaction has anything left open.
    <Fact>
    Public Sub BillClosingCardRefusesZeroAndSavesTheCorrectedAmount()
        Dim sLabel As String = "R-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iBill As Integer
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Dim oCmd As New SqlCommand("INSERT INTO BILLS (BL_LABEL, BL_DATE_DOCUMENT, BL_PRICE, BL_PDV) VALUES (@p0, @p1, 100, 25)", oConn)
            oCmd.Parameters.AddWithValue("@p0", sLabel)
            oCmd.Parameters.AddWithValue("@p1", New Date(2031, 2, 3))
            oCmd.ExecuteNonQuery()
            oCmd = New SqlCommand("SELECT BL_ID FROM BILLS WHERE BL_LABEL = @p0", oConn)
            oCmd.Parameters.AddWithValue("@p0", sLabel)
            iBill = CInt(oCmd.ExecuteScalar())
        End Using

        Dim oTr As New FIN_Transaction
        oTr.TIP_ID = 1
        oTr.IZVOD_BROJ = "7"
        oTr.IZVOD_DATUM = New Date(2031, 2, 5)
        oTr.DATE_VALUTA = New Date(2031, 2, 5)
        oTr.IS_UPLATA = True
        oTr.NAZIV_DUZ_VJER = "Kupac d.o.o."
        oTr.IZNOS = 125
        oTr.OPIS_TRANSAKCIJE = "Plaćanje " & sLabel
        oTr.Insert()
        Assert.True(oTr.ID > 0)
        Assert.Equal(125.0, oTr.OTVORENO)

        Dim oZat As New FIN_Zatvaranje
        oZat.BILL_ID = iBill
        oZat.TRANSACTION_ID = oTr.ID
        oZat.ZATVARANJE_ID = 1
        oZat.IZNOS = 100
        oZat.DATUM = New Date(2031, 2, 5)
        oZat.USER_ID = 1
        oZat.Insert()
        Assert.True(oZat.ID > 0)

        Dim oLoaded As New FIN_Zatvaranje(oZat.ID)
        Assert.Equal(sLabel, oLoaded.BILL_NAME)
        Dim bChanged As Boolean
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Zatvaranje_RN
                    frm.LoadData(oLoaded)
                    frm.Show()
                    Ctl(Of TextBox)(frm, "txtIznos").Text = "0"
                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                    Assert.False(frm.ISChanged)
                    Ctl(Of TextBox)(frm, "txtIznos").Text = "125"
                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                    bChanged = frm.ISChanged
                End Using
            End Sub)
        Assert.Equal(1, lShown.Count)
        Assert.True(bChanged)
        Assert.Equal(125.0, New FIN_Zatvaranje(oZat.ID).IZNOS)
        Assert.Equal(0.0, New FIN_Transaction(oTr.ID).OTVORENO)

        Dim oFilter As New BASE_FILTER
        oFilter.FindString = sLabel
        Dim dtBills As DataTable = New DAL_DB_FINANCE(G_ConString).BILLS_Get_By_Filter(oFilter)
        Assert.Equal(1, dtBills.Rows.Count)
        Assert.Equal(0D, CDec(dtBills.Rows(0)("BILL_OTVOREN")))
    End Sub

    ' The bill list administration: the period's bills are listed with their totals and open amounts; the search
    ' text narrows the list to one bill.
    <Fact>
    Public Sub BillListAdministrationListsThePeriodAndNarrowsBySearchText()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim dDay As New Date(2032, 5, 5, 10, 0, 0)
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Dim oCmd As New SqlCommand("INSERT INTO BILLS (BL_LABEL, BL_DATE_DOCUMENT, BL_PRICE, BL_PDV) VALUES (@p0, @p2, 100, 25), (@p1, @p2, 40, 10)", oConn)
            oCmd.Parameters.AddWithValue("@p0", "A-" & sTag)
            oCmd.Parameters.AddWithValue("@p1", "B-" & sTag)
            oCmd.Parameters.AddWithValue("@p2", dDay)
            oCmd.ExecuteNonQuery()
        End Using
        Dim oFilter As New BASE_FILTER
        oFilter.DateFrom = dDay.Date
        oFilter.DateTo = dDay.Date.AddDays(1).AddSeconds(-1)
        Dim iAll As Integer = -1, iOne As Integer = -1, dOpen As Decimal = -1
        MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_BillList_Administration(oFilter, False)
                    frm.Show()
                    Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
                    frm.btnFind_Click(Nothing, Nothing)
                    iAll = grd.Rows.Count
                    Ctl(Of Control)(frm, "txtFind").Text = "B-" & sTag
                    frm.btnFind_Click(Nothing, Nothing)
                    iOne = grd.Rows.Count
                    dOpen = CDec(CType(grd.DataSource, DataView)(0)("BILL_OTVOREN"))
                End Using
            End Sub)
        Assert.Equal(2, iAll)
        Assert.Equal(1, iOne)
        Assert.Equal(50D, dOpen)
    End Sub

    ' A user who may see only his own premises and payment device opens the bill list with none in the filter: the list
    ' takes this computer's premises "PP9" and device "7", and the filter text shown over the list names them.
    <Fact>
    Public Sub BillListOfALimitedUserNamesThisComputersPremisesAndDevice()
        Dim oUser As BASE_User = G_Korisnik_Logged, oPP As FIS_PoslovniProstor = G_POSLOVNI_PROSTOR_VP, oNU As FIS_NaplatniUredjaj = G_NAPLATNI_UREDJAJ_VP
        Dim sShown As String = ""
        Try
            G_Korisnik_Logged = New BASE_User(1) With {.IsAdmin = False, .USR_CAN_VIEW_ALL_BILLS = True, .USR_CAN_VIEW_ALL_NP_PP_BILLS = False}
            G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor With {.ID = "987654", .v_oznaka_poslovnog_prostora = "PP9"}
            G_NAPLATNI_UREDJAJ_VP = New FIS_NaplatniUredjaj With {.ID = 987654, .OZNAKA = "7"}
            MessageBoxesOf(
                Sub()
                    Using frm As New frm_FIN_BillList_Administration(New BASE_FILTER With {.DateFrom = New Date(2035, 5, 5), .DateTo = New Date(2035, 5, 6)}, False)
                        frm.Show()
                        frm.btnFind_Click(Nothing, Nothing)
                        sShown = C(frm, "lblResult").Text
                    End Using
                End Sub)
        Finally
            G_Korisnik_Logged = oUser
            G_POSLOVNI_PROSTOR_VP = oPP
            G_NAPLATNI_UREDJAJ_VP = oNU
        End Try
        Assert.Contains("Poslovni prostor: PP9", sShown)
        Assert.Contains("Naplatni uređaj: 7", sShown)
    End Sub

    ' A wholesale bill of 125.00 to a partner, opened as the bill list opens it: its "Ispis HUB-3A" prints the payment
    ' slip with the partner as payer, the own company and its account as payee, the bill's label as reference.
    <Fact>
    Public Sub WholesaleBillPrintsItsPaymentSlip()
        Dim sTag As String = Tag()
        Scalar("UPDATE COMPANY SET ACCOUNT_NUMBER = 'HR1210010051863000160' WHERE COMPANY_ID = (SELECT COMPANY_ID FROM DB_SETTINGS);" & vbCrLf &
               "INSERT INTO COMPANY (CompanyName, ADDRES_STREET, ADDRES_POSTALCODE, ADDRESS_CITY) VALUES ('Platitelj " & sTag & "', 'Ilica 1', '10000', 'Zagreb');" & vbCrLf &
               "INSERT INTO BILLS (BL_LABEL, BL_BT_ID, BL_COMPANY_ID, BL_DATE_DOCUMENT, BL_PRICE, BL_PDV, BL_USR_ID_FACTURED) VALUES ('U-" & sTag & "', 1," &
               " (SELECT COMPANY_ID FROM COMPANY WHERE CompanyName = 'Platitelj " & sTag & "'), '2033-03-03', 100, 25, 1)")
        Dim iBill As Integer = CInt(Scalar("SELECT BL_ID FROM BILLS WHERE BL_LABEL = 'U-" & sTag & "'"))
        Dim dtSlip As DataTable = Nothing
        MessageBoxesOf(Sub() WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                               WhileOpen(Of frm_Report)(Sub(r)
                                                                                            dtSlip = CType(r.rptViewer.LocalReport.DataSources.First(Function(d) d.Name = "dsUplatnice").Value, DataView).ToTable()
                                                                                            r.Close()
                                                                                        End Sub, Sub() Press(f, "btnPrintHUB3"))
                                                               f.Close()
                                                           End Sub, Sub() ELTAREN.mod_Functions.ShowBillDetail(iBill)))
        Dim oSlip As DataRow = dtSlip.Rows.Cast(Of DataRow).Single()
        Assert.Equal(125.0, CDbl(oSlip("UPLATNICA_IZNOS")))
        Assert.Equal("HR1210010051863000160", CStr(oSlip("PRIMATELJ_IBAN")))
        Assert.Equal("Platitelj " & sTag & ", Ilica 1, 10000 Zagreb", CStr(oSlip("PLATITELJ_LONG")))
        Assert.Equal("U-" & sTag, CStr(oSlip("PRIMATELJ_POZIV_NA_BROJ")))
    End Sub

    ' The bill list's "Dokument" filter: its picker lists the document types; Račun MP picked, the day's retail
    ' bill is listed and the wholesale bill beside it is not.
    <Fact>
    Public Sub BillListDocumentFilterListsTheTypesAndKeepsThePickedOne()
        Dim sTag As String = Tag()
        Scalar("INSERT INTO BILLS (BL_LABEL, BL_BT_ID, BL_DATE_DOCUMENT, BL_PRICE, BL_PDV) VALUES ('M-" & sTag & "', 7, '2034-04-04 10:00', 80, 20)," &
               " ('V-" & sTag & "', 1, '2034-04-04 11:00', 100, 25)")
        Dim lTypes As List(Of String) = Nothing, lListed As List(Of String) = Nothing
        MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_BillList_Administration(New BASE_FILTER With {.DateFrom = New Date(2034, 4, 4), .DateTo = New Date(2034, 4, 5)}, False)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(Sub(l)
                                                                     lTypes = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(l, "grdItems").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("BT_NAME").Value)).ToList()
                                                                     ProductionOperationsTests.PickRow(l, "BT_NAME", "Račun MP", "btnChose")
                                                                 End Sub, Sub() Ctl(Of CheckBox)(frm, "cbDokument").Checked = True))
                    frm.btnFind_Click(Nothing, Nothing)
                    lListed = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems").DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CStr(r("BL_LABEL"))).ToList()
                End Using
            End Sub)
        Assert.Equal({"Račun MP", "Račun VP", "Račun VP iz MP", "Račun za predujam", "Račun-otpremnica"}, lTypes)
        Assert.Equal({"M-" & sTag}, lListed)
    End Sub

    ' A new input invoice from a supplier, with its payment type, dates and the supplier's number: without a bill kind it
    ' is refused; the input invoices' kind picked through its "Vrsta računa" button, it is saved with that kind.
    <Fact>
    Public Sub InputInvoiceIsRefusedWithoutAKindAndSavedWithThePickedOne()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iSaved As Integer = 0, sKind As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_UlazniRacun
                    frm.Show()
                    frm.SetMode(3)
                    FillInputInvoice(frm, iComp)
                    Press(frm, "btnSave")
                    WhileOpen(Of frm_ITEM_LIST)(Sub(l) ProductionOperationsTests.PickRow(l, "BS_NAZIV", "Ulazni račun", "btnChose"), Sub() Press(frm, "btnListBillType"))
                    sKind = C(frm, "lblBillType").Text
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iSaved = frm.m_Bill.ID
                End Using
            End Sub)
        Assert.Equal(New String() {"Odaberite vrstu računa!"}, lShown.ToArray())
        Assert.Equal("Ulazni račun", sKind)
        Assert.True(iSaved > 0)
        Assert.Equal("Ulazni račun", CStr(Scalar("SELECT bs.BS_NAZIV FROM ULAZNI_RACUNI r JOIN BILL_SPECIFICATIONS bs ON bs.BS_ID = r.UR_BS_ID WHERE r.UR_ID = " & iSaved)))
    End Sub

    ' The control centre's "Lista ulaznih računa", its Novi: an input invoice of a supplier saved there today (no lines yet)
    ' is listed by the list with its default filter.
    <Fact>
    Public Sub InputInvoiceSavedTodayIsListedByTheInputInvoiceList()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iSaved As Integer = 0, lListed As New List(Of Integer), sTotal As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using cc As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    cc.Show()
                    WhileOpen(Of frm_FIN_UlazniRacunAdministration)(
                        Sub(l)
                            WhileOpen(Of frm_FIN_UlazniRacun)(
                                Sub(frm)
                                    FillInputInvoice(frm, iComp)
                                    WhileOpen(Of frm_ITEM_LIST)(Sub(k) ProductionOperationsTests.PickRow(k, "BS_NAZIV", "Ulazni račun", "btnChose"), Sub() Press(frm, "btnListBillType"))
                                    Press(frm, "btnSave")
                                    iSaved = frm.m_Bill.ID
                                    frm.Close()
                                End Sub, Sub() Press(l, "btnNew"))
                            Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(l, "grdItems")
                            lListed.AddRange(grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CInt(r.Cells("UR_ID").Value)))
                            sTotal = C(l, "lblTotal").Text
                            l.Close()
                        End Sub, Sub() Press(cc, "btnListUlazRacuna"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.True(iSaved > 0)
        Assert.Contains(iSaved, lListed)
        Assert.StartsWith("Računa: " & lListed.Count, sTotal)
    End Sub

    ' An input invoice of 118.75 (95.00 and 23.75 of VAT), opened as the input invoice list opens it: "Otvoreno" shows
    ' 118.75, and 18.75 after a payment of 100 entered through its "Plaćanja"; its info shows who created it.
    <Fact>
    Public Sub InputInvoiceShowsWhatIsOpenBeforeAndAfterAPaymentAndWhoCreatedIt()
        Dim iUR As Integer = CInt(Scalar("INSERT INTO ULAZNI_RACUNI (UR_LABEL, UR_USR_ID_CREATED, UR_DATE_DOCUMENT) VALUES ('UR-" & Tag() & "', 1, NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO ULAZNI_RACUNI_ARTIKLI (URA_UR_ID, URA_COUNT, URA_PRICE, URA_STAVKA_VPC, URA_STAVKA_TAX) VALUES (" & iUR & ", 1, 95, 95, 23.75)")
        Dim lOpen As New List(Of String), sCreated As String = ""
        MessagesOf(Sub() WhileOpen(Of frm_FIN_UlazniRacun)(
                       Sub(f)
                           lOpen.Add(C(f, "lblOtvoreno").Text)
                           WhileOpen(Of frm_FIN_ZatvaranjaLista)(Sub(z)
                                                                    C(z, "txtIznos").Text = "100"
                                                                    Press(z, "btnAdd")
                                                                    z.Close()
                                                                End Sub, Sub() Press(f, "btnPlacanja"))
                           lOpen.Add(C(f, "lblOtvoreno").Text)
                           WhileOpen(Of frm_BASE_CreationInfo)(Sub(i)
                                                                   sCreated = C(i, "lblUser").Text
                                                                   i.Close()
                                                               End Sub, Sub() Press(f, "btnInfo"))
                           f.Close()
                       End Sub, Sub() ELTAREN.mod_Functions.ShowUlazniRacunDetail(iUR)))
        Assert.Equal({DoubleToString(118.75), DoubleToString(18.75)}, lOpen)
        Assert.Equal("Kreirao: Administrator", sCreated)
    End Sub

    ' An input invoice with the supplier's payment reference, copied through its "Kopiraj" and the copy saved: the copy
    ' is stored without the original's reference.
    <Fact>
    Public Sub InputInvoiceCopyIsSavedWithoutTheOriginalsPaymentReference()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iUR As Integer = CInt(Scalar("INSERT INTO ULAZNI_RACUNI (UR_LABEL, UR_USR_ID_CREATED, UR_DATE_DOCUMENT, UR_DATE_VALUTA, UR_DATE_DELIVERED, UR_COMPANY_ID, UR_NP_ID, UR_PARTNER_BROJ, UR_POZIV_NA_BROJ, UR_BS_ID) " &
                                         "SELECT 'UR-" & Tag() & "', 1, CURDATE(), CURDATE(), CURDATE(), " & iComp & ", 3, 'D-1', 'HR00 77-" & Tag() & "', MIN(BS_ID) FROM BILL_SPECIFICATIONS WHERE BS_NAZIV = 'Ulazni račun'; SELECT LAST_INSERT_ID()"))
        Dim iCopy As Integer = 0
        MessagesOf(Sub() WhileOpen(Of frm_FIN_UlazniRacun)(
                       Sub(f)
                           Press(f, "btnCoppy")
                           Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtDateKnjizenja").Value = Today
                           Press(f, "btnSave")
                           iCopy = f.m_Bill.ID
                           f.Close()
                       End Sub, Sub() ELTAREN.mod_Functions.ShowUlazniRacunDetail(iUR)))
        Assert.True(iCopy > 0 AndAlso iCopy <> iUR)
        Assert.Equal("", CStr(Scalar("SELECT COALESCE(UR_POZIV_NA_BROJ, '') FROM ULAZNI_RACUNI WHERE UR_ID = " & iCopy)))
    End Sub

    ' A new line of an input invoice: the article list opened by its "..." lies whole on the screen.
    <Fact>
    Public Sub InputInvoiceLinesArticleListOpensOnTheScreen()
        Dim iUR As Integer = CInt(Scalar("INSERT INTO ULAZNI_RACUNI (UR_LABEL, UR_DATE_DOCUMENT) VALUES ('UR-" & Tag() & "', NOW()); SELECT LAST_INSERT_ID()"))
        Dim oBounds As Drawing.Rectangle
        MessagesOf(Sub() WhileOpen(Of frm_FIN_UlazniRacun)(
                       Sub(f)
                           WhileOpen(Of frm_FIN_UlazniRacinStavka_ITEM)(Sub(s)
                                                                            WhileOpen(Of frm_FIN_ArticleList)(Sub(l)
                                                                                                                  oBounds = l.Bounds
                                                                                                                  l.Close()
                                                                                                              End Sub, Sub() Press(s, "btnArtikal"))
                                                                            s.Close()
                                                                        End Sub, Sub() Press(f, "btnAdd"))
                           f.Close()
                       End Sub, Sub() ELTAREN.mod_Functions.ShowUlazniRacunDetail(iUR)))
        Assert.True(Screen.PrimaryScreen.WorkingArea.Contains(oBounds), oBounds.ToString())
    End Sub

    ' A bank statement line stored with its account and its owner: read back, the transaction has the owner's name as
    ' the owner and the account as the account.
    <Fact>
    Public Sub StatementLineKeepsItsOwnerAndAccount()
        Dim oTr As New FIN_Transaction With {.TIP_ID = 1, .IZVOD_BROJ = "9", .IZVOD_DATUM = New Date(2031, 3, 4), .DATE_VALUTA = New Date(2031, 3, 4),
                                             .IS_UPLATA = True, .IZNOS = 50, .IZVOD_RACUN = "HR1210010051863000160", .IZVOD_VLASNIK = "Vlasnik " & Tag()}
        oTr.Insert()
        Dim oRead As New FIN_Transaction(oTr.ID)
        Assert.Equal(oTr.IZVOD_VLASNIK, oRead.IZVOD_VLASNIK)
        Assert.Equal("HR1210010051863000160", oRead.IZVOD_RACUN)
    End Sub

    ' A saved charge (frm_FIN_Zaduzenje) opened for editing: the amount and description are changed, then Cancel is
    ' confirmed; the card shows the stored amount and description again.
    <Fact>
    Public Sub ChargeCancelledEditShowsTheStoredValuesAgain()
        Dim sTag As String = Tag()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dužnik " & sTag & "'); SELECT LAST_INSERT_ID()"))
        Const sQuestion As String = "Izlaz iz izmjene radnje bez snimanja promjena?"
        Using frm As New frm_FIN_Zaduzenje
            frm.SetMode(3)
            frm.m_Zaduzenje.COMPANY_ID = iComp
            frm.Show()
            Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neIznos").Value = 40
            C(frm, "txtDescription").Text = "Članarina " & sTag
            Assert.Empty(MessagesOf(Sub() Press(frm, "btnSave")))
            Assert.True(frm.m_Zaduzenje.ID > 0)
            Press(frm, "btnEdit")
            Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neIznos").Value = 55
            C(frm, "txtDescription").Text = "Izmijenjeno " & sTag
            Assert.Equal({sQuestion}, MessagesOf(Sub() Press(frm, "btnCancel"), sQuestion).ToArray())
            Assert.Equal(40D, CDec(Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neIznos").Value))
            Assert.Equal("Članarina " & sTag, C(frm, "txtDescription").Text)
            frm.Close()
        End Using
    End Sub

    ''' <summary>An input invoice card filled as a user fills it for a supplier: payment by transfer, today's dates, the supplier's number.</summary>
    Private Shared Sub FillInputInvoice(ByVal frm As frm_FIN_UlazniRacun, ByVal iComp As Integer)
        frm.m_Bill.COMPANY_ID = iComp
        frm.m_Bill.PAYMENT_TYPE_ID = 3
        For Each sDate As String In {"dtDateDocument", "dtDateValuta", "dtDateDelivered", "dtDateKnjizenja"}
            Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, sDate).Value = Today
        Next
        C(frm, "txtPartnerNumber").Text = "D-" & Tag()
    End Sub
End Class

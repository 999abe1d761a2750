''' <summary>
''' Warehouse (robno) jobs through ELTAREN's own forms against the SQL stand-in: a goods receipt raises the stock and
''' computes purchase prices with its dependent costs, an issue lowers it, and the stock-on-date list and the warehouse
''' journal (frm_BASE_DB_Get, as their report forms call it) show what the documents made.
''' </summary>
Public Class WarehouseTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    Private Shared Function NewArticle(ByVal sNaziv As String, ByVal dNabava As Double, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "W-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE_NABAVA = dNabava,
                                       .MPC = dMPC, .PRICE = dMPC / 1.25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    Private Shared Function NewWarehouse() As Integer
        Dim o As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        o.Insert()
        Return o.ID
    End Function

    ''' <summary>Stock of an article in a warehouse as the article card reads it (FIN_ARTIKLI_GetByID).</summary>
    Private Shared Function Stock(ByVal iArt As Integer, ByVal iSkl As Integer) As Double
        Return New FIN_Artical(iArt, iSkl).ART_COUNT_ON_SKLADISTE
    End Function

    ''' <summary>
    ''' The grid stand-in opens a row in the bound list when it moves to the empty add row (SetGUI_EditMode's
    ''' FirstRowInGrid on a grid without rows); nothing was typed there, so it is dropped as the real grid keeps none.
    ''' </summary>
    Private Shared Sub NoOpenAddRow(ByVal frm As Form, ByVal ParamArray aGrids As String())
        For Each sGrid As String In aGrids
            Dim o As Object = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, sGrid).DataSource
            Dim dv As DataView = If(TypeOf o Is DataView, CType(o, DataView), CType(o, DataTable).DefaultView)
            For Each rv As DataRowView In dv.Cast(Of DataRowView).Where(Function(x) x.IsNew).ToList()
                rv.CancelEdit()
            Next
        Next
    End Sub

    ''' <summary>A receipt of 10 × iA at 2 and 5 × iB at 4 with dTrosak (20) of transport costs spread over the items.</summary>
    Friend Shared Function Receipt(ByVal iSkl As Integer, ByVal iComp As Integer, ByVal iA As Integer, ByVal iB As Integer, ByVal sBroj As String, Optional ByVal dTrosak As Double = 20) As RM_Document
        Using frm As New frm_RM_PRIMKA_ORIG
            frm.Show()
            frm.SetMode(3)
            frm.SetSkladiste(iSkl)
            frm.m_DODUMENT.COMPANY_ID = iComp
            frm.AddArticleToGrid(iA, 10, 2)
            frm.AddArticleToGrid(iB, 5, 4)
            Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDobavljac").Value = Today
            Ctl(Of Control)(frm, "txtDobavljacLabel").Text = sBroj
            Dim oSrc As Object = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdZavisni").DataSource
            Dim dtZ As DataTable = If(TypeOf oSrc Is DataView, CType(oSrc, DataView).Table, CType(oSrc, DataTable))
            Dim r As DataRow = dtZ.Rows.Add()
            r("OPIS") = "Prijevoz"
            r("PRICE") = dTrosak
            NoOpenAddRow(frm, "grdStavke", "grdZavisni")
            frm.RedistributeZvisniTrosak()
            Ctl(Of Button)(frm, "btnSave").PerformClick()
            Return If(frm.ISChanged, frm.m_DODUMENT, Nothing)
        End Using
    End Function

    ' A receipt of two articles with a dependent cost spread over the items by their value is saved: the stock rises
    ' by the counts and each item's purchase price includes its share of the cost; a receipt without the supplier's
    ' document number is refused and stores nothing.
    <Fact>
    Public Sub GoodsReceiptRaisesStockWithDependentCosts()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Čavli", 2, 5), iB As Integer = NewArticle("Vijci", 4, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oBez As RM_Document = Nothing, oDoc As RM_Document = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                oBez = Receipt(iSkl, iComp, iA, iB, "")
                oDoc = Receipt(iSkl, iComp, iA, iB, "R-77/2026")
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Null(oBez)
        Assert.NotNull(oDoc)
        Assert.Equal(10.0, Stock(iA, iSkl))
        Assert.Equal(5.0, Stock(iB, iSkl))
        Dim oRead As New RM_Document(oDoc.DOC_ZAGLAVLJE_ID)
        Assert.Equal("R-77/2026", oRead.PARTNER_DOCUMENT_NAZIV)
        Dim aRows As DataRow() = oRead.dtStavke.Select("", "SDS_ART_ID")
        Assert.Equal(2, aRows.Length)
        ' 20 of costs over goods worth 20 + 20: 1 per unit on the first item, 2 on the second.
        Assert.Equal(1D, CDec(aRows(0)("SDS_PRICE_JED_ZAVISNI")))
        Assert.Equal(3D, CDec(aRows(0)("SDS_PRICE_JED_TOTAL")))
        Assert.Equal(6D, CDec(aRows(1)("SDS_PRICE_JED_TOTAL")))
        Assert.Equal(1, oRead.dtZavisniTroskovi.Rows.Count)
    End Sub

    ' With the obligatory extra field on (RM_OBLIGATORY_FILD_INSERT), a receipt of an article that asks for it
    ' (ART_ASK_ADDITIONAL_DATA_NUM) is refused while the field is empty and saved once it is filled in.
    <Fact>
    Public Sub ReceiptOfAnArticleAskingForTheObligatoryFieldNeedsIt()
        Dim iSkl As Integer = NewWarehouse(), iA As Integer = NewArticle("Gume", 2, 5)
        Scalar("UPDATE ARTIKLI SET ART_ASK_ADDITIONAL_DATA_NUM = 1 WHERE ART_ID = " & iA)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim lSaved As New List(Of Boolean), lShown As List(Of String) = Nothing
        G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT = True
        G_Postavke_DB.RM_OBLIGATORY_FILD_NAME = "DOT"
        Try
            lShown = MessagesOf(
                Sub()
                    For Each dPodatak As Double In {0, 2024}
                        Using frm As New frm_RM_PRIMKA_ORIG
                            frm.Show()
                            frm.SetMode(3)
                            frm.SetSkladiste(iSkl)
                            frm.m_DODUMENT.COMPANY_ID = iComp
                            frm.AddArticleToGrid(iA, 4, 2)
                            Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDobavljac").Value = Today
                            Ctl(Of Control)(frm, "txtDobavljacLabel").Text = "R-" & Tag()
                            NoOpenAddRow(frm, "grdStavke", "grdZavisni")
                            If dPodatak > 0 Then Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows(0).Cells("SDS_ADDITIONA_DATA").Value = dPodatak
                            Ctl(Of Button)(frm, "btnSave").PerformClick()
                            lSaved.Add(frm.ISChanged)
                        End Using
                    Next
                End Sub)
        Finally
            G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT = False
            G_Postavke_DB.RM_OBLIGATORY_FILD_NAME = ""
        End Try
        Assert.Equal(New String() {"Nisu uneseni podaci za polje 'DOT '!"}, lShown.ToArray())
        Assert.Equal(New Boolean() {False, True}, lSaved.ToArray())
    End Sub

    ' A saved receipt (goods worth 40 at 25 % VAT) reopened: its "Ulazni račun" makes the input invoice of the goods by tax
    ' rate (50.00), its value date the supplier's document date plus the supplier's payment delay (30 days); the receipt
    ' then shows that invoice as its link, with the invoice's amount, and a second "Ulazni račun" offers the invoice made
    ' and opens it, not a new card.
    <Fact>
    Public Sub GoodsReceiptShowsItsInputInvoiceAndOpensItAgain()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, COMP_ODGODA_PLACANJA) VALUES ('Dobavljač " & Tag() & "', 30); SELECT LAST_INSERT_ID()"))
        Dim oDoc As RM_Document = Nothing
        MessageBoxesOf(Sub() oDoc = Receipt(NewWarehouse(), iComp, NewArticle("Matice", 2, 5), NewArticle("Podloške", 4, 10), "R-" & Tag()))
        Dim oLicence As LicenceInformation = G_LicenceStruct
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Prodaja_Registered = True}
        Dim iMade As Integer = 0, iOpened As Integer = 0, sLink As String = "", sIznos As String = ""
        Try
            Using frm As New frm_RM_PRIMKA_ORIG
                frm.LoadData(New RM_Document(oDoc.DOC_ZAGLAVLJE_ID))
                frm.Show()
                BillsAdvancesProjectsTests.Answered("Želite li unjeti veleprodajni iznos skladišnog dokumenta grupiran po poreznim stopama artikala?",
                    Sub() WhileOpen(Of frm_FIN_UlazniRacun)(Sub(u)
                                                                u.m_Bill.PAYMENT_TYPE_ID = 3
                                                                WhileOpen(Of frm_ITEM_LIST)(Sub(l) ProductionOperationsTests.PickRow(l, "BS_NAZIV", "Ulazni račun", "btnChose"), Sub() Press(u, "btnListBillType"))
                                                                Press(u, "btnSave")
                                                                iMade = u.m_Bill.ID
                                                                u.Close()
                                                            End Sub, Sub() Press(frm, "btnUlazniRačun")))
                sLink = C(frm, "lblUL_RN_LABEL").Text
                sIznos = C(frm, "lblUL_RN_IZNOS").Text
                BillsAdvancesProjectsTests.Answered("Iz naloga je već kreiran ulazni račun " & sLink & "!" & vbNewLine & "Želite li ga otvoriti?",
                    Sub() WhileOpen(Of frm_FIN_UlazniRacun)(Sub(u)
                                                                iOpened = u.m_Bill.ID
                                                                u.Close()
                                                            End Sub, Sub() Press(frm, "btnUlazniRačun")))
            End Using
        Finally
            G_LicenceStruct = oLicence
        End Try
        Assert.True(iMade > 0)
        Assert.Equal(Today.AddDays(30), New FIN_UlazniRacun(iMade).DATE_VALUTA.Date)
        Assert.Equal(New FIN_UlazniRacun(iMade).BROJRACUNA, sLink)
        Assert.Equal(DoubleToString(50), sIznos)
        Assert.Equal(iMade, iOpened)
    End Sub

    ' A receipt's input invoice saved without taking the receipt's lines (the question answered No): the card then shows
    ' the saved invoice, so saving again, where the card still offers it, makes no second invoice of the receipt.
    <Fact>
    Public Sub GoodsReceiptInputInvoiceSavedWithoutLinesIsNotMadeTwice()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oDoc As RM_Document = Nothing
        MessageBoxesOf(Sub() oDoc = Receipt(NewWarehouse(), iComp, NewArticle("Zakovice", 2, 5), NewArticle("Spojnice", 4, 10), "R-" & Tag()))
        Dim oLicence As LicenceInformation = G_LicenceStruct
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Prodaja_Registered = True}
        Try
            Using frm As New frm_RM_PRIMKA_ORIG
                frm.LoadData(New RM_Document(oDoc.DOC_ZAGLAVLJE_ID))
                frm.Show()
                MessagesOf(Sub() WhileOpen(Of frm_FIN_UlazniRacun)(Sub(u)
                                                                       u.m_Bill.PAYMENT_TYPE_ID = 3
                                                                       WhileOpen(Of frm_ITEM_LIST)(Sub(l) ProductionOperationsTests.PickRow(l, "BS_NAZIV", "Ulazni račun", "btnChose"), Sub() Press(u, "btnListBillType"))
                                                                       Press(u, "btnSave")
                                                                       If C(u, "btnSave").Visible Then Press(u, "btnSave")
                                                                       u.Close()
                                                                   End Sub, Sub() Press(frm, "btnUlazniRačun")), "Izlaz bez snimanja promjena?")
            End Using
        Finally
            G_LicenceStruct = oLicence
        End Try
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM ULAZNI_RACUNI WHERE UR_SDZ_ID = " & oDoc.DOC_ZAGLAVLJE_ID)))
    End Sub

    ''' <summary>An issue of 4 × iA and 2 × iB to a cost centre (0: none chosen).</summary>
    Private Shared Function Issue(ByVal iSkl As Integer, ByVal iMT As Integer, ByVal iA As Integer, ByVal iB As Integer) As RM_Document
        Using frm As New frm_RM_IZDATNICA_ORIG
            frm.Show()
            frm.SetMode(3)
            frm.SetSkladiste(iSkl)
            ' The items are typed into the grid's rows (the grid stand-in's add row breaks Mono's DataGridView when
            ' AddArticle opens a second one).
            Dim dt As DataTable = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").DataSource, DataView).Table
            For Each a As Object() In {New Object() {iA, 4.0}, New Object() {iB, 2.0}}
                Dim oArt As New FIN_Artical(CInt(a(0)), iSkl)
                Dim r As DataRow = dt.NewRow()
                r("ARTIKAL_ID") = oArt.ArticleID
                r("NAZIV") = oArt.NAZIV
                r("OPIS") = oArt.NAZIV
                r("JED_MJERE") = oArt.MJERA
                r("QUANTITY") = a(1)
                r("PRICE_JED_PRODAJNI_MPC") = oArt.MPC
                r("PDV_ID") = oArt.TAXES_ID
                r("DELETED") = False
                dt.Rows.Add(r)
            Next
            frm.m_DODUMENT.MJESTO_TROSKA_ID = iMT
            Ctl(Of Button)(frm, "btnSave").PerformClick()
            Return If(frm.ISChanged, frm.m_DODUMENT, Nothing)
        End Using
    End Function

    ' After a receipt an issue of two articles to a cost centre lowers the stock; the stock-on-date list and the
    ' warehouse journal and the recapitulation per article (frm_BASE_DB_Get 624 / 601 / 617, as their report forms run
    ' them) show the stock and both documents;
    ' an issue without a cost centre is refused.
    <Fact>
    Public Sub IssueLowersStockAndReportsShowIt()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Brtve", 1, 5), iB As Integer = NewArticle("Matice", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iMT As Integer = CInt(Scalar("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES ('Radionica " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oBez As RM_Document = Nothing, oIzd As RM_Document = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-1"))
                oBez = Issue(iSkl, 0, iA, iB)
                oIzd = Issue(iSkl, iMT, iA, iB)
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Null(oBez)
        Assert.NotNull(oIzd)
        Assert.Equal(6.0, Stock(iA, iSkl))
        Assert.Equal(3.0, Stock(iB, iSkl))
        ' The issue's purchase prices come from the receipt (2 + 1 of costs, 4 + 2).
        Dim dal As New DAL_DB_SKLADISTA(G_ConString)
        dal.RM_SKL_RECALC_NC_BY_ID(New BASE_FILTER With {.ID = oIzd.DOC_ZAGLAVLJE_ID})
        Dim aIzd As DataRow() = New RM_Document(oIzd.DOC_ZAGLAVLJE_ID).dtStavke.Select("", "SDS_ART_ID")
        Assert.Equal(New Decimal() {3D, 6D}, aIzd.Select(Function(r) CDec(r("SDS_PRICE_JED_TOTAL"))).ToArray())

        Dim dtStanje As DataTable = RunAction(624, New BASE_FILTER With {.SKLADISTE_ID = iSkl, .DateFrom = Now.AddMinutes(1)})
        Assert.Equal(6D, CDec(dtStanje.Select("ART_ID = " & iA)(0)("STANJE")))
        Assert.Equal(3D, CDec(dtStanje.Select("ART_ID = " & iB)(0)("STANJE")))
        Dim dtDnevnik As DataTable = RunAction(601, New BASE_FILTER With {.SKLADISTE_ID = iSkl, .DateFrom = Today, .DateTo = Now.AddMinutes(1)})
        Assert.Equal(New Integer() {1, 2}, dtDnevnik.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("SDZ_DOCUMENT_ID"))).OrderBy(Function(x) x).ToArray())
        ' The recapitulation of ins and outs per article (frm_RM_IZV_RekapUI_GrupiranoPoArtiklu's action 617).
        Dim dtRekap As DataTable = RunAction(617, New BASE_FILTER With {.SKLADISTE_ID = iSkl, .DateFrom = Today, .DateTo = Now.AddMinutes(1)})
        Dim oRekA As DataRow = dtRekap.Select("ART_ID = " & iA)(0)
        Assert.Equal(New Decimal() {10D, 4D, 6D}, {CDec(oRekA("ULAZ")), CDec(oRekA("IZLAZ")), CDec(oRekA("STANJE"))})
    End Sub

    ' After a receipt of 10 × A and 5 × B, a transfer (međuskladišnica) of 4 × A and 2 × B to a second warehouse is
    ' saved: the in/out recapitulation (frm_RM_IZV_RekapUlazaIzlaza) of the second warehouse shows the transfer coming in
    ' (6), that of the first the receipt in (15) and the transfer out (6).
    <Fact>
    Public Sub TransferIsInTheInOutRecapOfBothWarehouses()
        Dim iSkl As Integer = NewWarehouse(), iSkl2 As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Vijci", 1, 5), iB As Integer = NewArticle("Podloške", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim bSaved As Boolean, lRekap As New List(Of String)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-MS"))
                Using frm As New frm_RM_MEDUSKLADISNICA_ORIG
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.SetSkladiste(iSkl2, False)
                    frm.AddArticle(iA, 4)
                    frm.AddArticle(iB, 2)
                    NoOpenAddRow(frm, "grdStavke")
                    Press(frm, "btnSave")
                    bSaved = frm.ISChanged
                End Using
                For Each iRekapSkl As Integer In {iSkl2, iSkl}
                    Using frm As New frm_RM_IZV_RekapUlazaIzlaza(New BASE_FILTER With {.SKLADISTE_ID = iRekapSkl, .SKLADISTE = "Skladište", .DateFrom = Today, .DateTo = Now.AddMinutes(1)}, False, 1)
                        frm.Show()
                        lRekap.Add(String.Join(" ", frm.ResultTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("SD_NAZIV")) & ":" & CDbl(r("ULAZ")) & ":" & CDbl(r("IZLAZ")))))
                    End Using
                Next
            End Sub)
        Assert.Empty(lShown)
        Assert.True(bSaved)
        Assert.Equal(New String() {"Međuskladišnica:6:0", "Primka:15:0 Međuskladišnica:0:6"}, lRekap.ToArray())
    End Sub

    ' The recapitulation of ins and outs per article (frm_RM_IZV_RekapUI_GrupiranoPoArtiklu) of a warehouse that received
    ' A and B, narrowed to A (Artikal ticked, A picked in the article list): after a look at A's documents (Detalji,
    ' closed) Find still lists A alone.
    <Fact>
    Public Sub RecapPerArticleKeepsItsArticleFilterAfterTheDetail()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Zakovice", 1, 5), iB As Integer = NewArticle("Spone", 2, 10)
        ' The article list shows the articles the program keeps (G_Articles), read before A was made (or from another
        ' class's database) when a test before loaded them.
        G_Articles = Nothing
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim lFound As New List(Of String)
        Dim iDetails As Integer
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-RK"))
                Using frm As New frm_RM_IZV_RekapUI_GrupiranoPoArtiklu(New BASE_FILTER With {.SKLADISTE_ID = iSkl, .SKLADISTE = "Skladište", .DateFrom = Today, .DateTo = Now.AddMinutes(1)}, False, 3)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Sub(l) ProductionOperationsTests.PickRow(l, "ART_ID", iA, "btnChose"),
                                                                      Sub() Ctl(Of CheckBox)(frm, "cbArtikal").Checked = True))
                    Press(frm, "btnFind")
                    lFound.Add(String.Join(" ", Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("ART_ID").Value))))
                    iDetails = WhileOpen(Of frm_RM_IZV_RekapSklDocPoArtiklima)(Sub(d) d.Close(), Sub() Press(frm, "btnDetail"))
                    Press(frm, "btnFind")
                    lFound.Add(String.Join(" ", Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("ART_ID").Value))))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iDetails)
        Assert.Equal(New String() {CStr(iA), CStr(iA)}, lFound.ToArray())
    End Sub

    ' The documents per article opened with a parent article group in its filter, as the recap per article hands its
    ' own filter on: the parent-group panel shows the parent group's name, not the group's.
    <Fact>
    Public Sub DocumentsPerArticleShowTheParentGroupTheyWereOpenedWith()
        Using frm As New frm_RM_IZV_RekapSklDocPoArtiklima(New BASE_FILTER With {.GROUP_ID = 1, .GROUP = "Vijci", .GROUP_MAIN_ID = 2, .GROUP_MAIN = "Spojni materijal", .DateFrom = Today, .DateTo = Now}, False, 3, False)
            Assert.Equal("Spojni materijal", Ctl(Of Infragistics.Win.Misc.UltraLabel)(frm, "lblNadGrupa").Text)
        End Using
    End Sub

    ' A transfer's last line given a quantity and Enter pressed (the form moves on to the add row and edits it), then
    ' saved: the saved transfer shows its two lines, where the grid kept only the add row, painted a red cross on the
    ' save and the error boxes came back until the program was killed.
    <Fact>
    Public Sub TransferSavedAfterEnterOnItsLastLineShowsItsLines()
        Dim iSkl As Integer = NewWarehouse(), iSkl2 As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Matice", 1, 5), iB As Integer = NewArticle("Zakovice", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iShown As Integer = -1
        MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-DR"))
                Using frm As New frm_RM_MEDUSKLADISNICA_ORIG
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.SetSkladiste(iSkl2, False)
                    frm.AddArticle(iA, 4)
                    frm.AddArticle(iB, 2)
                    Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                    Dim dgv As DataGridView = grd.Controls.OfType(Of DataGridView)().First()
                    grd.Rows(1).Cells("QUANTITY").Activate()
                    grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    dgv.EditingControl.Text = "3"
                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {New KeyEventArgs(Keys.Enter)})
                    Application.DoEvents()
                    Press(frm, "btnSave")
                    iShown = dgv.Rows.Count
                End Using
            End Sub)
        Assert.Equal(2, iShown)
        Assert.Equal(3.0, Stock(iB, iSkl2))
    End Sub

    ' A delivery note's grid selects whole rows on a click (RowSelect); a line's quantity is still typed into its cell (3).
    <Fact>
    Public Sub DeliveryNoteLineTakesATypedQuantity()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Brtve", 1, 5), iB As Integer = NewArticle("Spojnice", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oQty As Object = Nothing
        MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-OT"))
                Using frm As New frm_RM_OTPREMNICA
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.AddArticle(iA, 1)
                    Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                    grd.Rows(0).Cells("QUANTITY").Activate()
                    Assert.True(grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode))
                    grd.Controls.OfType(Of DataGridView)().First().EditingControl.Text = "3"
                    grd.UpdateData()
                    oQty = grd.Rows(0).Cells("QUANTITY").Value
                End Using
            End Sub)
        Assert.Equal(3.0, CDbl(oQty))
    End Sub

    ' Without the articles' value list and with the code searched as typed (not in the article list), an article's code
    ' typed into a new delivery note's add row and Enter fill the line from the article (the line stayed empty).
    <Fact>
    Public Sub DeliveryNoteLineIsFilledFromATypedCode()
        Dim iSkl As Integer = NewWarehouse(), oA As New FIN_Artical(NewArticle("Ventili", 1, 5))
        ' The typed code is looked up in the articles the program keeps (G_Articles), read before this article was
        ' made (or from another class's database) when a test before loaded them.
        G_Articles = Nothing
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 1
        G_Postavke_LOCAL.Show_SIFRA = True
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
        Dim lLines As New List(Of String)
        Try
            MessageBoxesOf(
                Sub()
                    Using frm As New frm_RM_OTPREMNICA
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkl)
                        Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                        Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                        g.Focus()
                        EntryFormsTests.ClickCell(g, g.NewRowIndex, "CODE")
                        For Each ch As Char In oA.SIFRA
                            PosMoreTests.Key(g, CType(AscW(Char.ToUpper(ch)), Keys), ch.ToString())
                        Next
                        PosMoreTests.Key(g, Keys.Enter)
                        For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In grd.Rows
                            lLines.Add(r.Cells("CODE").Text & ":" & r.Cells("NAZIV").Text)
                        Next
                    End Using
                End Sub)
        Finally
            G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = False
            G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0
        End Try
        Assert.Equal({oA.SIFRA & ":" & oA.NAZIV}, lLines)
    End Sub

    ''' <summary>Runs one action of frm_BASE_DB_Get (the reports' data loader) and returns its table.</summary>
    Friend Shared Function RunAction(ByVal iAction As Integer, ByVal oFilter As BASE_FILTER) As DataTable
        Using frm As New frm_BASE_DB_Get
            frm.SetAction(iAction, oFilter)
            frm.ShowDialog()
            Assert.True(frm.isOK)
            Return CType(frm.ResObj, DataTable)
        End Using
    End Function

    ' Without the articles' value list, an article's code typed into an issue note's line fills the line from that
    ' article.
    <Fact>
    Public Sub IssueLineTakesTheArticleOfItsTypedCode()
        Dim iSkl As Integer = NewWarehouse()
        Dim oA As New FIN_Artical(NewArticle("Brtve", 1, 5))
        G_Articles = Nothing
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        Dim oArt As Object = Nothing
        Dim lShown As List(Of String)
        Try
            lShown = MessageBoxesOf(
                Sub()
                    Using frm As New frm_RM_IZDATNICA_ORIG
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkl)
                        NoOpenAddRow(frm, "grdStavke")
                        Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                        Dim dt As DataTable = CType(grd.DataSource, DataView).Table
                        Dim r As DataRow = dt.NewRow()
                        r("DELETED") = False
                        dt.Rows.Add(r)
                        grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(x) CType(x.ListObject, DataRowView).Row Is r).Cells("CODE").Value = oA.SIFRA
                        oArt = r("ARTIKAL_ID")
                    End Using
                End Sub)
        Finally
            G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = False
        End Try
        Assert.Empty(lShown)
        Assert.Equal(oA.ArticleID, CInt(If(IsDBNull(oArt), 0, oArt)))
    End Sub

    ' An issue note's items imported from another program's document (btnAutoImport, "Uvoz artikala iz produx datoteke",
    ' a .px file): the known article's line takes its count and is tied to no normative, whatever the file's price.
    <Fact>
    Public Sub IssueItemsImportedFromADocumentFileHaveNoNormative()
        Dim iSkl As Integer = NewWarehouse()
        Dim oA As New FIN_Artical(NewArticle("Spojnice " & Tag(), 2, 10))
        G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = True
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "izdatnica_" & Tag() & ".px")
        File.WriteAllLines(sFile, {"COMPANY_OIB;DOC_LABEL;DOC_DATE;ART_SIFRA;ART_NAZIV;ART_MJERA;PRICE_NABAVA;STAVKA_COUNT;STAVKA_PRODAJNI_MPC;ART_GROUP;DOBAVLJAC;PROIZVODJAC;UVOZNIK",
                                   "1;I-7/2026;20261201;" & oA.SIFRA & ";" & oA.NAZIV & ";kom;7;3;10;Opće;Dobavljač;Tvornica;Uvoznik"}, Text.Encoding.GetEncoding(1250))
        Dim lLines As New List(Of String)
        Dim lShown As List(Of String)
        Try
            lShown = MessageBoxesOf(
                Sub()
                    Using frm As New frm_RM_IZDATNICA_ORIG
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkl)
                        NoOpenAddRow(frm, "grdStavke")
                        Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(
                            Sub(f)
                                Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
                                grd.ActiveRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(x) CInt(x.Cells("ID").Value) = 2)
                                f.StartActiveRowOption()
                            End Sub, Sub() WarehouseMoreTests.PickingFile(sFile, Sub() Press(frm, "btnAutoImport"))))
                        Dim dt As DataTable = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").DataSource, DataView).Table
                        lLines.AddRange(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ARTIKAL_ID")) & ":" & CDbl(r("QUANTITY")) & ":" & CInt(r("NORM_ID"))))
                    End Using
                End Sub)
        Finally
            File.Delete(sFile)
        End Try
        Assert.Empty(lShown)
        Assert.Equal({oA.ArticleID & ":3:0"}, lLines)
    End Sub

    ' An issue note of a line at 2 × 4 and a line whose price is blank is stored with the total of its priced line (8).
    <Fact>
    Public Sub IssueWithALineWithoutPriceIsStoredWithThePricedLinesTotal()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Brtve", 1, 5), iB As Integer = NewArticle("Matice", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iMT As Integer = CInt(Scalar("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES ('Radionica " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oIzd As RM_Document = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-P"))
                Using frm As New frm_RM_IZDATNICA_ORIG
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    NoOpenAddRow(frm, "grdStavke")
                    Dim dt As DataTable = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").DataSource, DataView).Table
                    For Each a As Object() In {New Object() {iA, 4.0, 2.0}, New Object() {iB, 2.0, DBNull.Value}}
                        Dim oArt As New FIN_Artical(CInt(a(0)), iSkl)
                        Dim r As DataRow = dt.NewRow()
                        r("ARTIKAL_ID") = oArt.ArticleID
                        r("NAZIV") = oArt.NAZIV
                        r("OPIS") = oArt.NAZIV
                        r("JED_MJERE") = oArt.MJERA
                        r("QUANTITY") = a(1)
                        r("PRICE_TOT") = a(2)
                        r("PDV_ID") = oArt.TAXES_ID
                        r("DELETED") = False
                        dt.Rows.Add(r)
                    Next
                    frm.m_DODUMENT.MJESTO_TROSKA_ID = iMT
                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                    If frm.ISChanged Then oIzd = frm.m_DODUMENT
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.NotNull(oIzd)
        Assert.Equal(8D, CDec(Scalar("SELECT SDZ_PRICE FROM SKL_DOK_ZAGLAVLJE WHERE SDZ_ID = " & oIzd.DOC_ZAGLAVLJE_ID)))
    End Sub

    ' The back office's recap of issue notes by cost centre (frm_RM_IZV_RekapIzdatnica) with a cost centre's name typed:
    ' the goods issued to it summed per article, the issue to another cost centre left out.
    <Fact>
    Public Sub IssueRecapByCostCentreShowsTheIssuedGoods()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Vijci MT", 1, 5), iB As Integer = NewArticle("Podloške MT", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim sMT As String = "Lakirnica " & Tag()
        Dim iMT As Integer = CInt(Scalar("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES ('" & sMT & "'); SELECT LAST_INSERT_ID()"))
        Dim iMT2 As Integer = CInt(Scalar("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES ('Ured " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim frm As frm_RM_IZV_RekapIzdatnica = Nothing
        Assert.Empty(MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-MT"))
                Assert.NotNull(Issue(iSkl, iMT, iA, iB))
                Assert.NotNull(Issue(iSkl, iMT2, iA, iB))
                frm = New frm_RM_IZV_RekapIzdatnica(New BASE_FILTER With {.DateFrom = Today, .DateTo = Now.AddMinutes(1)}, False, 3, False)
                frm.Show()
                Ctl(Of Control)(frm, "txtFind").Text = sMT
                Assert.True(frm.RunFind())
            End Sub))
        Try
            Dim aRows As DataRow() = frm.ResultTable.Select("", "ART_NAZIV")
            Assert.Equal(New String() {sMT, sMT}, aRows.Select(Function(r) CStr(r("MT_NAZIV"))).ToArray())
            Assert.Equal(New Integer() {iB, iA}, aRows.Select(Function(r) CInt(r("ART_ID"))).ToArray())
            Assert.Equal(New Decimal() {2D, 4D}, aRows.Select(Function(r) CDec(r("IZLAZ"))).ToArray())
            Assert.Equal(6.0, frm.GetTotal("IZLAZ"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ' A stock-take of a warehouse starts from its stock list (frm_BASE_DB_Get 625, every article with its book
    ' stock), the counted quantities are recorded and stored with the differences to the books; a stock-take
    ' without items is refused.
    <Fact>
    Public Sub StockTakeRecordsCountsAndDifferences()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Žarulje", 1, 5), iB As Integer = NewArticle("Kabeli", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oFilter As New BASE_FILTER With {.SKLADISTE_ID = iSkl, .SKLADISTE = "Skladište", .DateFrom = Now.AddMinutes(1)}
        Dim bPrazna As Boolean = True, bSpremljena As Boolean
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-2"))
                For Each bLista As Boolean In {False, True}
                    Using frm As New frm_RM_INVENTURA
                        frm.Show()
                        frm.SetMode(3)
                        If bLista Then
                            Dim dt As DataTable = RunAction(625, oFilter)
                            Dim dtOva As DataTable = dt.Clone()
                            For Each r As DataRow In dt.Select("ART_ID IN (" & iA & ", " & iB & ")")
                                dtOva.ImportRow(r)
                            Next
                            frm.LoadasakladisteData(dtOva, oFilter, False)
                            frm.SetArtCount(iA, 9)
                            frm.SetArtCount(iB, 5)
                        End If
                        NoOpenAddRow(frm, "grdItems")
                        Ctl(Of Button)(frm, "btnSave").PerformClick()
                        If bLista Then bSpremljena = frm.ISChanged Else bPrazna = frm.ISChanged
                    End Using
                Next
            End Sub)
        ' The refused empty list, then the question whether to load purchase prices (closed: no).
        Assert.Equal(New String() {"Info", "Upit"}, lShown.ToArray())
        Assert.False(bPrazna)
        Assert.True(bSpremljena)
        Dim dtInv As DataTable = RunAction(628, New BASE_FILTER With {.SKLADISTE_ID = iSkl})
        Assert.Equal(1, dtInv.Rows.Count)
        Dim oInv As New RM_Inventura(CInt(dtInv.Rows(0)("SI_ID")))
        Dim aRows As DataRow() = oInv.dtStavke.Select("", "SIS_ART_ID")
        Assert.Equal(New Decimal() {10D, 5D}, aRows.Select(Function(r) CDec(r("SIS_COUNT_KNJIGOVOTSTVO"))).ToArray())
        Assert.Equal(New Decimal() {9D, 5D}, aRows.Select(Function(r) CDec(r("SIS_COUNT_STVARNO"))).ToArray())
        Assert.Equal(New Decimal() {-1D, 0D}, aRows.Select(Function(r) CDec(r("SIS_COUNT_STVARNO")) - CDec(r("SIS_COUNT_KNJIGOVOTSTVO"))).ToArray())
    End Sub

    ' A purchase order of two articles to a supplier is saved from frm_RM_PurchaseOrder (an order without a status
    ' is refused) and turned into a receipt (frm_RM_PRIMKA_ORIG.LoadSO_Articles, as the order's Primka button does):
    ' the receipt takes the order's items and supplier, and its saving raises the stock. The list of purchase orders opens it in its own card.
    <Fact>
    Public Sub PurchaseOrderIsSavedAndTurnedIntoAReceipt()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Ploče", 3, 10), iB As Integer = NewArticle("Letve", 1, 4)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iStatus As Integer = CInt(Scalar("INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV) VALUES ('Naručeno " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oBez As FIN_SellerOrder = Nothing, oSO As FIN_SellerOrder = Nothing, oPrimka As RM_Document = Nothing, iOpened As Integer = 0
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                For Each iSt As Integer In {0, iStatus}
                    Using frm As New frm_RM_PurchaseOrder
                        frm.Show()
                        frm.SetMode(3)
                        frm.m_SellerOrder.COMPANY_ID = iComp
                        frm.m_SellerOrder.STATUS_ID = iSt
                        ' The items are typed into the grid's rows; the order's own SetRow fills each from its article.
                        Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                        NoOpenAddRow(frm, "grdStavke")
                        Dim dt As DataTable = If(TypeOf grd.DataSource Is DataView, CType(grd.DataSource, DataView).Table, CType(grd.DataSource, DataTable))
                        For Each a As Object() In {New Object() {iA, 10.0}, New Object() {iB, 20.0}}
                            Dim r As DataRow = dt.NewRow()
                            If dt.Columns.Contains("DELETED") Then r("DELETED") = False
                            dt.Rows.Add(r)
                            frm.SetRow(grd.Rows(dt.Rows.Count - 1), New FIN_Artical(CInt(a(0))), CDbl(a(1)), True, True, False)
                        Next
                        frm.Recalculate()
                        Ctl(Of Button)(frm, "btnSave").PerformClick()
                        If iSt = 0 Then oBez = If(frm.ISChanged, frm.m_SellerOrder, Nothing) Else oSO = If(frm.ISChanged, frm.m_SellerOrder, Nothing)
                    End Using
                Next
                Assert.NotNull(oSO)
                ' The list of purchase orders (Detalji) opens the order in its own card.
                Using frm As New frm_RM_PurchaseOrder_Administration(New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Dobavljač"}, False)
                    frm.Show()
                    GridRowSelect(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems"), oSO.ID, "SO_ID")
                    WhileOpen(Of frm_FIN_SellerOrder)(Sub(f) f.Close(), Sub() iOpened = WhileOpen(Of frm_RM_PurchaseOrder)(Sub(f) f.Close(), Sub() Press(frm, "btnDetail")))
                End Using
                Using frm As New frm_RM_PRIMKA_ORIG
                    frm.Show()
                    frm.LoadSO_Articles(New FIN_SellerOrder(oSO.ID))
                    frm.SetSkladiste(iSkl)
                    NoOpenAddRow(frm, "grdStavke", "grdZavisni")
                    Ctl(Of Control)(frm, "txtDobavljacLabel").Text = "R-3"
                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                    If frm.ISChanged Then oPrimka = frm.m_DODUMENT
                End Using
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Null(oBez)
        Assert.Equal(1, iOpened)
        Dim oRead As New FIN_SellerOrder(oSO.ID)
        Assert.True(oRead.SO_IS_NARUDZBA_DOBAVLJACA)
        Assert.Equal(iComp, oRead.COMPANY_ID)
        Assert.NotNull(oPrimka)
        Assert.Equal(oSO.ID, New RM_Document(oPrimka.DOC_ZAGLAVLJE_ID).SO_ID)
        Assert.Equal(10.0, Stock(iA, iSkl))
        Assert.Equal(20.0, Stock(iB, iSkl))
    End Sub

    ' An article swap (type 11) takes 2 of one article out and puts 2 of another in: the stock of the first falls and
    ' of the second rises; a swap without a warehouse is refused.
    <Fact>
    Public Sub ArticleSwapMovesStockBetweenArticles()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Crvena boja", 2, 10), iB As Integer = NewArticle("Plava boja", 4, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim lSaved As New List(Of Boolean)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(Receipt(iSkl, iComp, iA, iB, "R-4"))
                For Each iNaSkl As Integer In {0, iSkl}
                    Using frm As New frm_RM_ZAMJENA_ARTIKALA
                        frm.Show()
                        frm.SetMode(3)
                        If iNaSkl > 0 Then frm.SetSkladiste(iNaSkl)
                        NoOpenAddRow(frm, "grdStavke")
                        ' The items are typed into the grid's rows: out with a negative, in with a positive count.
                        Dim dt As DataTable = CType(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").DataSource, DataView).Table
                        For Each a As Object() In {New Object() {iA, -2.0}, New Object() {iB, 2.0}}
                            Dim oArt As New FIN_Artical(CInt(a(0)), iSkl)
                            Dim r As DataRow = dt.NewRow()
                            r("ARTIKAL_ID") = oArt.ArticleID
                            r("NAZIV") = oArt.NAZIV
                            r("OPIS") = oArt.NAZIV
                            r("JED_MJERE") = oArt.MJERA
                            r("QUANTITY") = a(1)
                            r("PDV_ID") = oArt.TAXES_ID
                            r("DELETED") = False
                            dt.Rows.Add(r)
                        Next
                        Ctl(Of Button)(frm, "btnSave").PerformClick()
                        lSaved.Add(frm.ISChanged)
                    End Using
                Next
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(New Boolean() {False, True}, lSaved.ToArray())
        Assert.Equal(8.0, Stock(iA, iSkl))
        Assert.Equal(7.0, Stock(iB, iSkl))
    End Sub

    ' A seller order's action "Dodavanje kreiranih otpremnica / povratnica kupca" with today typed ties its partner's delivery
    ' note of yesterday (3 × A, 2 × B, of no order) to the order and leaves the one of next week; "Fakturiranje razlike
    ' dostavljeno" then opens a bill of what the order delivered and no bill of it took: 2 × A (1 already billed) and
    ' 2 × B, at the order line's price and discount for A and the delivery note's price for B.
    <Fact>
    Public Sub SellerOrderTakesThePartnersDeliveryNoteAndBillsWhatIsNotInvoiced()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Kutije", 1, 5), iB As Integer = NewArticle("Trake", 2, 10)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iSO As Integer = CInt(Scalar("INSERT INTO SELLERORDERS (SO_BROJ, SO_LABEL, SO_COMPANY_ID, SO_USR_ID_CREATED, SO_DATE_DOCUMENT, SO_DATE_CREATED) VALUES (1, 'PN-" & Tag() & "', " & iComp & ", 1, NOW(), NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_COUNT, SOA_PRICE, SOA_DISCOUNT, SOA_TAX_ID) VALUES (" & iSO & ", " & iA & ", 3, 6, 10, 1)")
        Dim aDocs As New List(Of Integer)
        For Each iDays As Integer In {-1, 7}
            aDocs.Add(CInt(Scalar("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_LABEL, SDZ_COMPANY_ID, SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_DATE_DOCUMENT) VALUES ('OTP-" & Tag() & "', " & iComp & ", " & iSkl & ", 3, DATE_ADD(CURDATE(), INTERVAL " & iDays & " DAY)); SELECT LAST_INSERT_ID()")))
            Scalar("INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT, SDS_PRICE_JED_PRODAJNI) VALUES (" & aDocs.Last & ", " & iA & ", 3, 4), (" & aDocs.Last & ", " & iB & ", 2, 8)")
        Next
        Dim iBill As Integer = CInt(Scalar("INSERT INTO BILLS (BL_LABEL, BL_COMPANY_ID, BL_SO_ID, BL_DATE_DOCUMENT) VALUES ('R-" & Tag() & "', " & iComp & ", " & iSO & ", NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO BILLS_ARTIKLI (BA_BL_ID, BA_ART_ID, BA_COUNT, BA_PRICE) VALUES (" & iBill & ", " & iA & ", 1, 6)")
        Dim oLicence As LicenceInformation = G_LicenceStruct
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Prodaja_Registered = True, .IS_Robno_Registered = True}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
        Dim lLines As New List(Of String)
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_FIN_SellerOrder)(
                        Sub(frm)
                            WhileOpen(Of frm_HELP_Date_ENTER)(
                                Sub(d) Press(d, "btnChose"),
                                Sub() WhileOpen(Of frm_BASE_ChoseFORM)(
                                    Sub(f)
                                        DRATATO.mod_Functions.GridRowSelect(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems"), 5, "ID")
                                        f.StartActiveRowOption()
                                    End Sub, Sub() Press(frm, "btnAkcije")))
                            WhileOpen(Of frm_FIN_Bill_VP)(
                                Sub(b)
                                    lLines.AddRange(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(b, "grdStavke").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(
                                        Function(r) CInt(r.Cells("ARTIKAL_ID").Value) & ":" & CDbl(r.Cells("QUANTITY").Value) & ":" & CDbl(r.Cells("PRICE").Value) & ":" & CDbl(r.Cells("RABAT").Value)))
                                    b.Close()
                                End Sub, Sub() Press(frm, "btnFakDostRobe"))
                            frm.Close()
                        End Sub, Sub() ShowSellerOrderDetail(iSO)))
                End Sub, "Izlaz bez snimanja promjena?")
        Finally
            G_LicenceStruct = oLicence
        End Try
        Assert.DoesNotContain(lShown, Function(s) s.Contains("RM_"))
        Assert.Equal(New Object() {iSO, DBNull.Value}, aDocs.Select(Function(i) Scalar("SELECT SDZ_SO_ID FROM SKL_DOK_ZAGLAVLJE WHERE SDZ_ID = " & i)).ToArray())
        Assert.Equal(New String() {iA & ":2:6:10", iB & ":2:8:0"}, lLines.OrderBy(Function(s) CInt(s.Split(":"c)(0))).ToArray())
    End Sub
End Class

Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' More warehouse jobs through ELTAREN's own forms against the SQL stand-in: a goods receipt in a foreign currency
''' (frm_RM_PRIMKA_VALUTA), a purchase order's grid edits and its print (frm_RM_PurchaseOrder) and its Primka button, the
''' warehouse journal with the warehouse list, and a stock-take's shortage booked as a document.
''' </summary>
Public Class WarehouseMoreTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    Private Shared Function NewArticle(ByVal sNaziv As String, ByVal dNabava As Double, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "WM-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE_NABAVA = dNabava,
                                       .MPC = dMPC, .PRICE = dMPC / 1.25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    Private Shared Function NewWarehouse() As Integer
        Dim o As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        o.Insert()
        Return o.ID
    End Function

    Private Shared Function NewCompany() As Integer
        Return CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
    End Function

    ''' <summary>The rows the grid stand-in opened in the bound list on moving to the empty add row (nothing typed there) are dropped.</summary>
    Private Shared Sub NoOpenAddRow(ByVal frm As Form, ByVal sGrid As String)
        Dim o As Object = Ctl(Of UltraGrid)(frm, sGrid).DataSource
        If o Is Nothing Then Exit Sub
        Dim dv As DataView = If(TypeOf o Is DataView, CType(o, DataView), CType(o, DataTable).DefaultView)
        For Each rv As DataRowView In dv.Cast(Of DataRowView).Where(Function(x) x.IsNew).ToList()
            rv.CancelEdit()
        Next
    End Sub

    ' A receipt in a foreign currency: the currency is chosen in the currency list (rate 7.5), two articles are put
    ' in and their purchase prices typed in that currency (2 and 4); the grid turns them into domestic prices (15 and
    ' 30). With the second price still 0 the save is refused; once typed, the receipt is stored with its currency and
    ' rate and the stock rises. The rate can be typed on the new receipt, and not when it is edited with RM_ALLOW_EDIT off.
    <Fact>
    Public Sub ForeignCurrencyReceiptConvertsPricesAndRaisesStock()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Ležajevi", 10, 50), iB As Integer = NewArticle("Remenje", 20, 100)
        Dim sVal As String = "V" & Tag().Substring(0, 4)
        Dim iVal As Integer = CInt(Scalar("INSERT INTO VALUTE (VAL_NAZIV, VAL_TECAJ) VALUES ('" & sVal & "', 7.5); SELECT LAST_INSERT_ID()"))
        G_Valute = Nothing
        Dim lSaved As New List(Of Boolean)
        Dim oDoc As RM_Document = Nothing
        Dim dPrices As Double() = Nothing
        Dim lRateReadOnly As New List(Of Boolean)
        Dim oSettings = GetType(frm_RM_PRIMKA_VALUTA).Assembly.GetType("ELTAREN.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_RM_PRIMKA_VALUTA
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.m_DODUMENT.COMPANY_ID = iComp
                    Assert.Equal(1, WhileOpen(Of frm_BASE_ValutaLista_O)(
                        Sub(f)
                            Ctl(Of Control)(f, "txtFind").Text = sVal
                            Press(f, "btnOK")
                        End Sub,
                        Sub() Press(frm, "btnListValute")))
                    Assert.Equal(7.5, CDbl(Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neTecaj").Value))
                    lRateReadOnly.Add(Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neTecaj").ReadOnly)
                    ' The articles as the article list hands them on (ArticleChosed).
                    frm.AddArticle(iA, 10)
                    frm.AddArticle(iB, 5)
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    grd.Rows(0).Cells("PRICE_JED_VALUTA").Value = 2
                    grd.Rows(1).Cells("PRICE_JED_VALUTA").Value = 0
                    Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDobavljac").Value = Today
                    Ctl(Of Control)(frm, "txtDobavljacLabel").Text = "INV-" & sVal
                    NoOpenAddRow(frm, "grdZavisni")
                    Press(frm, "btnSave")
                    lSaved.Add(frm.ISChanged)
                    grd.Rows(1).Cells("PRICE_JED_VALUTA").Value = 4
                    dPrices = {CDbl(grd.Rows(0).Cells("PRICE").Value), CDbl(grd.Rows(1).Cells("PRICE").Value)}
                    NoOpenAddRow(frm, "grdZavisni")
                    Press(frm, "btnSave")
                    lSaved.Add(frm.ISChanged)
                    oDoc = frm.m_DODUMENT
                    Dim bAllow As Boolean = oSettings("RM_ALLOW_EDIT")
                    oSettings("RM_ALLOW_EDIT") = False
                    Try
                        frm.SetMode(1)
                    Finally
                        oSettings("RM_ALLOW_EDIT") = bAllow
                    End Try
                    lRateReadOnly.Add(Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(frm, "neTecaj").ReadOnly)
                End Using
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(New Boolean() {False, True}, lSaved.ToArray())
        Assert.Equal(New Double() {15, 30}, dPrices)
        Assert.Equal(New Boolean() {False, True}, lRateReadOnly.ToArray())
        Dim oRead As New RM_Document(oDoc.DOC_ZAGLAVLJE_ID)
        Assert.Equal(iVal, oRead.VALUTA_ID)
        Assert.Equal(7.5, oRead.VALUTA_TECAJ)
        Dim aRows As DataRow() = oRead.dtStavke.Select("", "SDS_ART_ID")
        Assert.Equal(New Decimal() {2D, 4D}, aRows.Select(Function(r) CDec(r("SDS_PRICE_JED_VALUTA"))).ToArray())
        Assert.Equal(New Decimal() {15D, 30D}, aRows.Select(Function(r) CDec(r("SDS_PRICE_JED_TOTAL"))).ToArray())
        Assert.Equal(10.0, New FIN_Artical(iA, iSkl).ART_COUNT_ON_SKLADISTE)
        Assert.Equal(5.0, New FIN_Artical(iB, iSkl).ART_COUNT_ON_SKLADISTE)
    End Sub

    ' A purchase order line at 20 less its own 10 % discount (the article's purchase discount is 0) put into a foreign
    ' currency receipt (LoadSO_Articles, as the order's Primka button does) keeps the order's discount beside the
    ' discounted price 18.
    <Fact>
    Public Sub ForeignCurrencyReceiptKeepsThePurchaseOrdersDiscount()
        Dim oA As New FIN_Artical(NewArticle("Zupčanici " & Tag(), 20, 50))
        Dim dt As New DataTable
        dt.Columns.Add("SOA_ART_ID", GetType(Integer))
        For Each sCol As String In {"ART_NAZIV", "SOA_ART_OPIS", "ART_SIFRA", "SOA_MJERA", "SOA_ART_OPIS2"}
            dt.Columns.Add(sCol, GetType(String))
        Next
        For Each sCol As String In {"SOA_PRICE", "SOA_DISCOUNT", "SOA_COUNT"}
            dt.Columns.Add(sCol, GetType(Double))
        Next
        Dim r As DataRow = dt.Rows.Add()
        r("SOA_ART_ID") = oA.ArticleID : r("ART_NAZIV") = oA.NAZIV : r("SOA_ART_OPIS") = oA.NAZIV : r("ART_SIFRA") = oA.SIFRA
        r("SOA_MJERA") = "kom" : r("SOA_ART_OPIS2") = "" : r("SOA_PRICE") = 20 : r("SOA_DISCOUNT") = 10 : r("SOA_COUNT") = 3
        Dim oSO As New FIN_SellerOrder With {.COMPANY_ID = NewCompany(), .dtArticals = dt}
        Dim aLine As Double() = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_RM_PRIMKA_VALUTA
                    frm.Show()
                    frm.LoadSO_Articles(oSO)
                    Dim oRow As UltraGridRow = Ctl(Of UltraGrid)(frm, "grdStavke").Rows(0)
                    aLine = {CDbl(oRow.Cells("RABAT").Value), CDbl(oRow.Cells("PRICE_RABAT").Value)}
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(New Double() {10, 18}, aLine)
    End Sub

    ' Dependent costs of 100 spread (RedistributeZvisniTrosak, as Raspodjeli po stavkama does) over a foreign currency
    ' receipt of 9999 and 7 pieces at 1: the unit shares are rounded to 5 decimals, yet the check before saving finds
    ' the costs spread.
    <Fact>
    Public Sub ForeignCurrencyReceiptsSpreadCostsOfLargeCountsPassTheCheck()
        Dim iA As Integer = NewArticle("Vijci " & Tag(), 1, 5), iB As Integer = NewArticle("Matice " & Tag(), 1, 5)
        Dim bSpread As Boolean = False
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_RM_PRIMKA_VALUTA
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(NewWarehouse())
                    frm.AddArticleToGrid(iA, 9999, 1)
                    frm.AddArticleToGrid(iB, 7, 1)
                    NoOpenAddRow(frm, "grdZavisni")
                    Dim oSrc As Object = Ctl(Of UltraGrid)(frm, "grdZavisni").DataSource
                    Dim dtZ As DataTable = If(TypeOf oSrc Is DataView, CType(oSrc, DataView).Table, CType(oSrc, DataTable))
                    Dim r As DataRow = dtZ.Rows.Add()
                    r("OPIS") = "Prijevoz"
                    r("PRICE") = 100
                    r("DELETED") = False
                    NoOpenAddRow(frm, "grdStavke")
                    frm.RedistributeZvisniTrosak()
                    bSpread = frm.IS_ZvisniTrosak_Redistributed()
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.True(bSpread)
    End Sub

    ' A purchase order's items are typed into its grid (through its joined cell events): without the articles'
    ' value list, an article's code typed into a line fills the line from the article, and a quantity typed in
    ' recomputes the line's total and the order's. A delivery date before the order date is refused; the order saved,
    ' opened again and printed (Ispis narudžbe) shows both articles in the report window (frm_Report).
    <Fact>
    Public Sub PurchaseOrderTypedIntoTheGridIsSavedAndPrinted()
        Dim iA As Integer = NewArticle("Plocice " & Tag(), 3, 10), iB As Integer = NewArticle("Ljepilo " & Tag(), 5, 20)
        Dim oA As New FIN_Artical(iA), oB As New FIN_Artical(iB)
        Dim iComp As Integer = NewCompany()
        Dim iStatus As Integer = CInt(Scalar("INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV) VALUES ('Naručeno " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        G_Articles = Nothing
        ' Typed articles are looked up by their code (the setting is put back after).
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        Dim lSaved As New List(Of Boolean)
        Dim aTotals As Double() = Nothing
        Dim sNetto As String = "", sPdf As String = ""
        Dim iSO As Integer
        Dim lShown As List(Of String)
        Try
            lShown = MessageBoxesOf(
                Sub()
                    Using frm As New frm_RM_PurchaseOrder
                        frm.Show()
                        frm.SetMode(3)
                        frm.m_SellerOrder.COMPANY_ID = iComp
                        frm.m_SellerOrder.STATUS_ID = iStatus
                        Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                        NoOpenAddRow(frm, "grdStavke")
                        Dim dt As DataTable = If(TypeOf grd.DataSource Is DataView, CType(grd.DataSource, DataView).Table, CType(grd.DataSource, DataTable))
                        For Each a As Object() In {New Object() {oA.SIFRA, 12.0}, New Object() {oB.SIFRA, 4.0}}
                            Dim r As DataRow = dt.NewRow()
                            r("DELETED") = False
                            dt.Rows.Add(r)
                            Dim oRow As UltraGridRow = grd.Rows.Cast(Of UltraGridRow).First(Function(x) CType(x.ListObject, DataRowView).Row Is r)
                            oRow.Cells("CODE").Value = a(0)
                            oRow.Cells("QUANTITY").Value = a(1)
                        Next
                        aTotals = {CDbl(grd.Rows(0).Cells("TOTAL").Value), CDbl(grd.Rows(1).Cells("TOTAL").Value)}
                        sNetto = Ctl(Of Control)(frm, "lblNetto").Text
                        For Each dKraj As Date In {Today.AddDays(-3), Today.AddDays(7)}
                            ' A blank row the grid stand-in may have kept from its add row (nothing was typed there) is dropped.
                            For Each r As DataRow In dt.Select("ARTIKAL_ID IS NULL AND DELETED IS NULL")
                                dt.Rows.Remove(r)
                            Next
                            Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDatePlanedEnd").Value = dKraj
                            Press(frm, "btnSave")
                            lSaved.Add(frm.ISChanged)
                        Next
                        iSO = frm.m_SellerOrder.ID
                    End Using
                    Using frm As New frm_RM_PurchaseOrder
                        frm.Show()
                        frm.LoadData(New FIN_SellerOrder(iSO))
                        Assert.Equal(1, WhileOpen(Of frm_Report)(
                            Sub(f)
                                sPdf = PdfText(f)
                                f.Close()
                            End Sub,
                            Sub() Press(frm, "btnPrintPreviewOrder")))
                    End Using
                End Sub)
        Finally
            G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = False
        End Try
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(New Boolean() {False, True}, lSaved.ToArray())
        Assert.Equal(New Double() {36, 20}, aTotals)
        Assert.Equal(56.0, CDbl(sNetto))
        Dim oRead As New FIN_SellerOrder(iSO)
        Assert.True(oRead.SO_IS_NARUDZBA_DOBAVLJACA)
        Assert.Equal(New Decimal() {12D, 4D}, oRead.dtArticals.Select("", "SOA_ART_ID").Select(Function(r) CDec(r("SOA_COUNT"))).ToArray())
        Assert.StartsWith("%PDF", sPdf)
        Assert.Contains(oA.NAZIV, sPdf)
        Assert.Contains(oB.NAZIV, sPdf)
    End Sub

    ''' <summary>Runs oStep, answering the file dialog it opens with sPath (the file name typed in, Open clicked), or the folder dialog (the folder chosen, OK clicked).</summary>
    Friend Shared Sub PickingFile(ByVal sPath As String, ByVal oStep As Action)
        Dim bPicked As Boolean = False
        WhileOpen(Of Form)(
            Sub(f)
                Dim oDialog As Object = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)
                If TypeOf oDialog Is FolderBrowserDialog Then
                    CType(oDialog, FolderBrowserDialog).SelectedPath = sPath
                    AllControls(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                ElseIf TypeOf oDialog Is FileDialog Then
                    AllControls(f).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = sPath
                    AllControls(f).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                Else
                    Exit Sub
                End If
                bPicked = True
            End Sub, oStep)
        Assert.True(bPicked, "no file dialog")
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ' The items of a receipt imported from another program's document (btnAutoImport, a .px file): the supplier is found
    ' by its OIB and the supplier document's number and date are taken; a known article (same code and name) is matched
    ' and one the warehouse does not know is created. The receipt saved raises both stocks. A file without items adds
    ' nothing.
    <Fact>
    Public Sub ReceiptItemsAreImportedFromADocumentFile()
        Dim iSkl As Integer = NewWarehouse()
        Dim sOIB As String = (10000000000L + New Random().Next(1, 999999999)).ToString()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Dobavljač " & Tag() & "', '" & sOIB & "'); SELECT LAST_INSERT_ID()"))
        Dim oA As New FIN_Artical(NewArticle("Spojnice " & Tag(), 2, 10))
        Dim sNovi As String = "Zakovice " & Tag(), sNoviSifra As String = "WN-" & Tag()
        Dim sHead As String = "COMPANY_OIB;DOC_LABEL;DOC_DATE;ART_SIFRA;ART_NAZIV;ART_MJERA;PRICE_NABAVA;STAVKA_COUNT;STAVKA_PRODAJNI_MPC;ART_GROUP;DOBAVLJAC;PROIZVODJAC;UVOZNIK"
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "primka_" & Tag() & ".px"), sPrazna As String = Path.Combine(Path.GetTempPath(), "prazna_" & Tag() & ".px")
        File.WriteAllLines(sFile, {sHead,
                                   sOIB & ";U-55/2026;20261201;" & oA.SIFRA & ";" & oA.NAZIV & ";kom;2;8;10;Opće;Dobavljač;Tvornica;Uvoznik",
                                   sOIB & ";U-55/2026;20261201;" & sNoviSifra & ";" & sNovi & ";kom;3;6;12;Opće;Dobavljač;Tvornica;Uvoznik"}, Text.Encoding.GetEncoding(1250))
        File.WriteAllLines(sPrazna, {sHead}, Text.Encoding.GetEncoding(1250))
        Dim iPrazna As Integer = -1, oDoc As RM_Document = Nothing
        Try
            Dim lShown As List(Of String) = MessageBoxesOf(
                Sub()
                    Using frm As New frm_RM_PRIMKA_ORIG
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkl)
                        NoOpenAddRow(frm, "grdStavke")
                        Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                        PickingFile(sPrazna, Sub() Press(frm, "btnAutoImport"))
                        iPrazna = grd.Rows.Count
                        PickingFile(sFile, Sub() Press(frm, "btnAutoImport"))
                        NoOpenAddRow(frm, "grdStavke")
                        NoOpenAddRow(frm, "grdZavisni")
                        Press(frm, "btnSave")
                        If frm.ISChanged Then oDoc = frm.m_DODUMENT
                    End Using
                End Sub)
            Assert.Empty(lShown)
        Finally
            File.Delete(sFile)
            File.Delete(sPrazna)
        End Try
        Assert.Equal(0, iPrazna)
        Assert.NotNull(oDoc)
        Dim oRead As New RM_Document(oDoc.DOC_ZAGLAVLJE_ID)
        Assert.Equal(iComp, oRead.COMPANY_ID)
        Assert.Equal("U-55/2026", oRead.PARTNER_DOCUMENT_NAZIV)
        Assert.Equal(New Date(2026, 12, 1), oRead.DATE_PARTNER_DOCUMENT.Date)
        Dim iNovi As Integer = CInt(Scalar("SELECT ART_ID FROM ARTIKLI WHERE ART_SIFRA = '" & sNoviSifra & "'"))
        Assert.Equal(sNovi, New FIN_Artical(iNovi).NAZIV)
        Assert.Equal(8.0, New FIN_Artical(oA.ArticleID, iSkl).ART_COUNT_ON_SKLADISTE)
        Assert.Equal(6.0, New FIN_Artical(iNovi, iSkl).ART_COUNT_ON_SKLADISTE)
    End Sub

    ' A receipt's document file (btnAutoImport) whose second row has a purchase price that is no number: the first row is
    ' added and the second is named to the user ("Stavka 2 nije učitana"); it was left out without a word before.
    <Fact>
    Public Sub ReceiptImportNamesTheRowItCannotRead()
        Dim iSkl As Integer = NewWarehouse()
        Dim oA As New FIN_Artical(NewArticle("Spojnice " & Tag(), 2, 10))
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "primka_" & Tag() & ".px"), iRows As Integer = -1
        File.WriteAllLines(sFile, {"COMPANY_OIB;DOC_LABEL;DOC_DATE;ART_SIFRA;ART_NAZIV;ART_MJERA;PRICE_NABAVA;STAVKA_COUNT;STAVKA_PRODAJNI_MPC;ART_GROUP",
                                   ";U-56/2026;20261201;" & oA.SIFRA & ";" & oA.NAZIV & ";kom;2;8;10;Opće",
                                   ";U-56/2026;20261201;WX-" & Tag() & ";Zakovice;kom;dva;6;12;Opće"}, Text.Encoding.GetEncoding(1250))
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Using frm As New frm_RM_PRIMKA_ORIG
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkl)
                        NoOpenAddRow(frm, "grdStavke")
                        PickingFile(sFile, Sub() Press(frm, "btnAutoImport"))
                        NoOpenAddRow(frm, "grdStavke")
                        iRows = Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Count
                    End Using
                End Sub)
        Finally
            File.Delete(sFile)
        End Try
        Assert.Equal(1, iRows)
        Assert.True(lShown.Count = 1 AndAlso lShown(0).StartsWith("Stavka 2 nije učitana"), "shown: [" & String.Join(" | ", lShown) & "]")
    End Sub

    ''' <summary>Runs oStep (an export), answering its folder dialog with a new folder; returns the one file written there.</summary>
    Friend Shared Function Exported(ByVal oStep As Action) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "izvoz_" & Tag())
        Directory.CreateDirectory(sDir)
        PickingFile(sDir, oStep)
        Return Directory.GetFiles(sDir).Single()
    End Function

    ''' <summary>The lines of the file a card's export (oStep) writes into a new folder (removed after); its messages go to lShown.</summary>
    Private Shared Function ExportedFile(ByVal oStep As Action, ByVal lShown As List(Of String)) As String()
        Dim sFile As String = Nothing
        lShown.AddRange(MessagesOf(Sub() sFile = Exported(oStep)))
        Dim aLines As String() = File.ReadAllLines(sFile, Text.Encoding.GetEncoding(1250))
        Directory.Delete(Path.GetDirectoryName(sFile), True)
        Return aLines
    End Function

    ''' <summary>The grid's lines (those with a quantity) as "sName:quantity".</summary>
    Private Shared Function GridLines(ByVal grd As UltraGrid, ByVal sName As String, ByVal sCount As String) As String()
        Return grd.Rows.Cast(Of UltraGridRow).Where(Function(r) Not IsDBNull(r.Cells(sCount).Value)).Select(Function(r) CStr(r.Cells(sName).Value) & ":" & CDbl(r.Cells(sCount).Value)).ToArray()
    End Function

    ' A receipt (label n/year) is exported from the receipt card's and the article exchange card's Izvoz: each writes one
    ' file of the document's two lines (the articles' codes and counts), not an error box nor every document's lines.
    <Fact>
    Public Sub WarehouseDocumentIsExportedFromItsCards()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim oA As New FIN_Artical(NewArticle("Podloške " & Tag(), 1, 5)), oB As New FIN_Artical(NewArticle("Zatici " & Tag(), 2, 10))
        Dim oDoc As RM_Document = WarehouseTests.Receipt(iSkl, iComp, oA.ArticleID, oB.ArticleID, "R-IZV-" & Tag())
        Dim lShown As New List(Of String), lFiles As New List(Of String())
        Using frm As New frm_RM_PRIMKA_ORIG
            frm.Show()
            frm.LoadData(New RM_Document(oDoc.DOC_ZAGLAVLJE_ID))
            lFiles.Add(ExportedFile(Sub() Press(frm, "btnExport"), lShown))
        End Using
        Using frm As New frm_RM_ZAMJENA_ARTIKALA
            frm.Show()
            frm.LoadData(New RM_Document(oDoc.DOC_ZAGLAVLJE_ID))
            lFiles.Add(ExportedFile(Sub() Press(frm, "btnExport"), lShown))
        End Using
        ' The exchange card loaded the article list it keeps for every card (G_Articles): let it go for the tests after.
        G_Articles = Nothing
        Assert.All(lShown, Sub(s) Assert.StartsWith("File uspješno kreiran!", s))
        For Each aLines As String() In lFiles
            Assert.Equal(New String() {oA.SIFRA & ";10", oB.SIFRA & ";5"}, aLines.Skip(1).Select(Function(l) l.Split(";"c)(9) & ";" & l.Split(";"c)(20)).ToArray())
        Next
    End Sub

    ' The stock-take card's Izvoz drop-down holds its two tools: Početno stanje lists the counted article with its count,
    ' and the export writes the count to a .pxi file (number, label, year, description, article and counted quantity), the
    ' description's line break as "*!*" (it split the record before).
    <Fact>
    Public Sub StockTakeToolsListTheOpeningStockAndExportTheCount()
        Dim oA As New FIN_Artical(NewArticle("Brtve " & Tag(), 1, 5))
        Dim iSI As Integer = CInt(Scalar("INSERT INTO RM_IVENTURA (SI_SKL_ID, SI_DATE_DOCUMENT, SI_DESCRIPTION) VALUES (" & NewWarehouse() & ", '2026-03-02', 'Godišnji" & vbCrLf & "popis'); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO RM_IVENTURA_STAVKE (SIS_SI_ID, SIS_ART_ID, SIS_COUNT_KNJIGOVOTSTVO, SIS_COUNT_STVARNO, SIS_VPC, SIS_MPC, SIS_TAX_ID, SIS_PN) VALUES (" & iSI & ", " & oA.ArticleID & ", 5, 7, 4, 5, 1, 0)")
        Dim lStanje As New List(Of String), lShown As New List(Of String), aLines As String() = Nothing
        Using frm As New frm_RM_INVENTURA
            frm.Show()
            frm.LoadData(New RM_Inventura(iSI))
            Assert.True(C(frm, "ddIZVOZ").Visible)
            WhileOpen(Of frm_ITEM_GRID)(Sub(f)
                                            lStanje.AddRange(GridLines(f.grdItems, "ART_NAZIV", "KOLICINA"))
                                            f.Close()
                                        End Sub, Sub() ControlCentreEInvoiceTests.ClickTool(frm, "POCETNO_STANJE"))
            aLines = ExportedFile(Sub() ControlCentreEInvoiceTests.ClickTool(frm, "IVENTURA_UVOZ"), lShown)
        End Using
        Assert.Equal(New String() {oA.NAZIV & ":7"}, lStanje.ToArray())
        Assert.Single(lShown)
        Assert.Equal(New String() {"SI_BROJ;SI_LABEL;SI_GODINA;SI_DATE_DOCUMENT;SI_DESCRIPTION;SIS_ART_ID;SIS_COUNT_STVARNO;ART_SIFRA;ART_NAZIV",
                                   iSI & ";" & iSI & "/2026;2026;20260302;Godišnji*!*popis;" & oA.ArticleID & ";7;" & oA.SIFRA & ";" & oA.NAZIV}, aLines)
    End Sub

    ' A new stock-take of a warehouse (book 10 of A) takes its counts from earlier stock-takes (Uvoz): first keeping
    ' their difference (8 counted of a book 10 gives 8), then setting their count as its own (7 counted of a book 12
    ' gives 7): the second import does what its option says, not what the first one's did.
    <Fact>
    Public Sub StockTakeImportDoesWhatItsOptionSays()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Vijci " & Tag(), 1, 5), iB As Integer = NewArticle("Podloške " & Tag(), 2, 10)
        Dim oFilter As New BASE_FILTER With {.SKLADISTE_ID = iSkl, .SKLADISTE = "Skladište", .DateFrom = Now.AddMinutes(1)}
        Dim aEarlier As New List(Of Integer)
        For Each a As Integer() In {New Integer() {10, 8}, New Integer() {12, 7}}
            aEarlier.Add(CInt(Scalar("INSERT INTO RM_IVENTURA (SI_SKL_ID, SI_DATE_DOCUMENT) VALUES (" & iSkl & ", '" & Today.ToString("yyyy-MM-dd") & "'); SELECT LAST_INSERT_ID()")))
            Scalar("INSERT INTO RM_IVENTURA_STAVKE (SIS_SI_ID, SIS_ART_ID, SIS_COUNT_KNJIGOVOTSTVO, SIS_COUNT_STVARNO, SIS_VPC, SIS_MPC, SIS_TAX_ID, SIS_PN) VALUES (" & aEarlier.Last() & ", " & iA & ", " & a(0) & ", " & a(1) & ", 4, 5, 1, 0)")
        Next
        ' The import's list of stock-takes opens on the default warehouse.
        G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID = iSkl
        Dim lCounts As New List(Of Double)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(WarehouseTests.Receipt(iSkl, iComp, iA, iB, "R-INV-" & Tag()))
                Using frm As New frm_RM_INVENTURA
                    frm.Show()
                    frm.SetMode(3)
                    frm.LoadasakladisteData(WarehouseTests.RunAction(625, oFilter), oFilter, False)
                    For Each a As Integer() In {New Integer() {6, aEarlier(0)}, New Integer() {2, aEarlier(1)}}
                        Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(
                            Sub(c) MembershipCardTests.Choose(c, a(0)),
                            Sub() Assert.Equal(1, WhileOpen(Of frm_RM_INVENTURA_Administration)(
                                Sub(l)
                                    Press(l, "btnFind")
                                    ProductionOperationsTests.PickRow(l, "SI_ID", a(1), "btnOK")
                                End Sub, Sub() Press(frm, "btnImport")))))
                        lCounts.Add(CDbl(CType(Ctl(Of UltraGrid)(frm, "grdItems").DataSource, DataView).Table.Select("ARTIKAL_ID = " & iA)(0)("QUANTITY_STVARNO")))
                    Next
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(New Double() {8, 7}, lCounts.ToArray())
    End Sub

    ' A new opening stock (Početno stanje) as a user types it: the article's code and Enter in the add row bring the line in;
    ' then a click on its Kol. cell, 5 and Enter, a click on its Jed. cijena cell, 2 and Enter: both are kept and saved,
    ' and the card shows the saved line after Spremi.
    <Fact>
    Public Sub OpeningStockKeepsTheCountAndPriceTypedIntoItsLine()
        Dim iSkl As Integer = NewWarehouse(), oA As New FIN_Artical(NewArticle("Tiple " & Tag(), 1, 5))
        G_Articles = Nothing
        G_RM_POSTAVKE = New RM_Postavke
        Dim iDoc As Integer, lSaved As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_POCETNO_STANJE
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.Show()
                    Dim g As DataGridView = Ctl(Of UltraGrid)(frm, "grdStavke").Controls.OfType(Of DataGridView).First()
                    g.Focus()
                    For Each a As String() In {New String() {"CODE", oA.SIFRA}, New String() {"QUANTITY", "5"}, New String() {"PRICE", "2"}}
                        EntryFormsTests.ClickCell(g, If(a(0) = "CODE", g.NewRowIndex, 0), a(0))
                        For Each ch As Char In a(1)
                            PosMoreTests.Key(g, CType(AscW(Char.ToUpper(ch)), Keys), ch.ToString())
                        Next
                        PosMoreTests.Key(g, Keys.Enter)
                    Next
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iDoc = CInt(frm.Text.Substring(4))
                    lSaved.AddRange(Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("CODE").Value) & ":" & CDbl(r.Cells("QUANTITY").Value)))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({oA.SIFRA & ":5"}, lSaved)
        Assert.Equal({oA.SIFRA & ":5:2"}, New RM_Document(iDoc).dtStavke.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ART_SIFRA")) & ":" & CDbl(r("SDS_COUNT")) & ":" & CDbl(r("SDS_PRICE_JED"))).ToArray())
    End Sub

    ' Tab from the Kol. cell of a new opening stock's line goes on to the next cell that takes input, Jed. cijena
    ' nabavna, and edits it (each step used to leave edit mode, so Tab ran on to the last cell of the grid).
    <Fact>
    Public Sub OpeningStockTabFromTheCountGoesToThePrice()
        Dim iSkl As Integer = NewWarehouse(), iA As Integer = NewArticle("Vijci " & Tag(), 1, 5)
        G_RM_POSTAVKE = New RM_Postavke
        Dim sColumn As String = "", bEditing As Boolean
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_POCETNO_STANJE
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.Show()
                    frm.AddArticle(iA, 1)
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    g.Focus()
                    EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                    PosMoreTests.Key(g, Keys.Tab)
                    sColumn = grd.ActiveCell.Column.Key
                    bEditing = grd.ActiveCell.IsInEditMode
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("PRICE", sColumn)
        Assert.True(bEditing)
    End Sub

    ' The round trip of a receipt's file, in hr-HR as the program is started: exported from the receipt card it names the
    ' program's currency (the offer import refuses a file of another); imported into a new receipt where the second
    ' article's code is unknown (changed since), the known article is matched and the unknown one is created with the file's
    ' supplier code, though the file names no supplier, producer or importer; the non-whole prices (3,25 and 6,5 with the
    ' transport cost) come back as they were (in the invariant culture 3,25 was read as 325). The issue note made from the
    ' saved receipt (Kreiranje) takes its two lines once.
    <Fact>
    Public Sub ReceiptFileImportsIntoAnotherReceiptAndItsIssueNote()
        Dim oThread As Threading.Thread = Threading.Thread.CurrentThread, oCulture As Globalization.CultureInfo = oThread.CurrentCulture, oUICulture As Globalization.CultureInfo = oThread.CurrentUICulture
        oThread.CurrentCulture = New Globalization.CultureInfo("hr-HR")
        oThread.CurrentUICulture = oThread.CurrentCulture
        Try
            Dim iSkl As Integer = NewWarehouse()
            Dim sOIB As String = (10000000000L + New Random().Next(1, 999999999)).ToString()
            Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Dobavljač " & Tag() & "', '" & sOIB & "'); SELECT LAST_INSERT_ID()"))
            Dim oA As New FIN_Artical(NewArticle("Kopče " & Tag(), 1, 5)), oB As New FIN_Artical(NewArticle("Opruge " & Tag(), 2, 10))
            Scalar("UPDATE ARTIKLI SET ART_SIFRA_DOBAVLJACA = 'D-" & oB.SIFRA & "' WHERE ART_ID = " & oB.ArticleID)
            Dim oDoc As RM_Document = WarehouseTests.Receipt(iSkl, iComp, oA.ArticleID, oB.ArticleID, "R-RT-" & Tag(), 25)
            Dim lShown As New List(Of String), aLines As String(), iNew As Integer, aIzdatnica As String() = Nothing
            Using frm As New frm_RM_PRIMKA_ORIG
                frm.Show()
                frm.LoadData(New RM_Document(oDoc.DOC_ZAGLAVLJE_ID))
                aLines = ExportedFile(Sub() Press(frm, "btnExport"), lShown)
            End Using
            Scalar("UPDATE ARTIKLI SET ART_SIFRA = CONCAT(ART_SIFRA, '-S') WHERE ART_ID = " & oB.ArticleID)
            Dim sFile As String = Path.Combine(Path.GetTempPath(), "primka_" & Tag() & ".px")
            File.WriteAllLines(sFile, aLines, Text.Encoding.GetEncoding(1250))
            G_LicenceStruct = New LicenceInformation With {.licence_valid = True}
            lShown.AddRange(MessagesOf(
                Sub()
                    Using frm As New frm_RM_PRIMKA_ORIG
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkl)
                        NoOpenAddRow(frm, "grdStavke")
                        PickingFile(sFile, Sub() Press(frm, "btnAutoImport"))
                        NoOpenAddRow(frm, "grdStavke")
                        NoOpenAddRow(frm, "grdZavisni")
                        Press(frm, "btnSave")
                        iNew = frm.m_DODUMENT.DOC_ZAGLAVLJE_ID
                        WhileOpen(Of frm_RM_IZDATNICA_ORIG)(
                            Sub(f)
                                aIzdatnica = GridLines(Ctl(Of UltraGrid)(f, "grdStavke"), "CODE", "QUANTITY")
                                f.Close()
                            End Sub, Sub() Press(frm, "btnIzdatnica"))
                    End Using
                End Sub, "Izlaz bez snimanja promjena?"))
            File.Delete(sFile)
            Assert.Equal({"BASE_VALUTA_ISO", "EUR"}, {aLines(0).Split(";"c)(0), aLines(1).Split(";"c)(0)})
            Dim lPrimka As List(Of DataRow) = New RM_Document(iNew).dtStavke.Rows.Cast(Of DataRow).ToList()
            Dim aPrimka As String() = lPrimka.Select(Function(r) CStr(r("ART_SIFRA")) & ":" & CDbl(r("SDS_COUNT"))).ToArray()
            Assert.Equal({oA.SIFRA & ":10", oB.SIFRA & ":5"}, aPrimka)
            Assert.Equal({3.25, 6.5}, lPrimka.Select(Function(r) CDbl(r("SDS_PRICE_JED"))))
            Assert.Equal(aPrimka, aIzdatnica)
            Assert.Equal("D-" & oB.SIFRA, CStr(Scalar("SELECT ART_SIFRA_DOBAVLJACA FROM ARTIKLI WHERE ART_SIFRA = '" & oB.SIFRA & "'")))
        Finally
            oThread.CurrentCulture = oCulture
            oThread.CurrentUICulture = oUICulture
        End Try
    End Sub

    ' A margin article put into a new purchase order to a supplier and struck off again leaves the order priced as a
    ' wholesale one, as the other article's line alone makes it: its VAT (10 at 25 %) is added on top, 12.50 in all.
    <Fact>
    Public Sub PurchaseOrderStruckOffMarginLineLeavesWholesalePricing()
        Dim iPlain As Integer = NewArticle("Ljepilo " & Tag(), 10, 15)
        Dim oMarza As New FIN_Artical With {.NAZIV = "Rabljeni alat " & Tag(), .SIFRA = "WM-" & Tag(), .MJERA = "kom", .TAXES_ID = 5, .PRICE_NABAVA = 40,
                                            .MPC = 60, .PRICE = 48, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        oMarza.Insert()
        Dim iComp As Integer = NewCompany()
        Dim sType As String = "", sPDV As String = "", sTotal As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_PurchaseOrder
                    frm.Show()
                    frm.SetMode(3)
                    frm.m_SellerOrder.COMPANY_ID = iComp
                    frm.AddArticle(oMarza.ArticleID, 1)
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    EntryFormsTests.ClickCell(g, grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ARTIKAL_ID").Value) = oMarza.ArticleID).Index, "DELETE")
                    frm.AddArticle(iPlain, 1)
                    sType = Ctl(Of Control)(frm, "lbl_DOC_MV_Type").Text
                    sPDV = Ctl(Of Control)(frm, "lblPDV").Text
                    sTotal = Ctl(Of Control)(frm, "lblTotal").Text
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("-V-", sType)
        Assert.Equal(2.5, CDbl(sPDV))
        Assert.Equal(12.5, CDbl(sTotal))
    End Sub

    ' A purchase order of two articles is saved, opened again and turned into a receipt through its own Primka button
    ' (behind the warehouse licence): the receipt opens with the order's items and supplier, a receipt without the
    ' supplier's document number is refused, the saved one raises the stock, and on closing it the order takes the
    ' status set for orders received (SP_ND_STATUS_ID_AFTER_PRIMKA).
    <Fact>
    Public Sub PurchaseOrderPrimkaButtonMakesTheReceipt()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Profili " & Tag(), 3, 10), iB As Integer = NewArticle("Kutnici " & Tag(), 1, 4)
        Dim iStatus As Integer = CInt(Scalar("INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV) VALUES ('Naručeno " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iPrimljeno As Integer = CInt(Scalar("INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV) VALUES ('Zaprimljeno " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim oLic As LicenceInformation = G_LicenceStruct
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Robno_Registered = True}
        ' The status for received orders is a warehouse setting (SKL_POSTAVKE, put back after).
        Dim oPostavke As New RM_Postavke, iStariND As Integer = oPostavke.STATUS_ID_ND
        oPostavke.STATUS_ID_ND = iPrimljeno
        Dim dalPostavke As New DAL_DB_SKL_POSTAVKE(G_ConString)
        dalPostavke.SKL_POSTAVKE_Update(oPostavke)
        G_RM_POSTAVKE = New RM_Postavke
        Dim iSO As Integer, iCompPrimke As Integer, iStavki As Integer
        Dim lSaved As New List(Of Boolean)
        Dim oPrimka As RM_Document = Nothing
        Dim lShown As List(Of String)
        Try
            lShown = MessageBoxesOf(
                Sub()
                    Using frm As New frm_RM_PurchaseOrder
                        frm.Show()
                        frm.SetMode(3)
                        frm.m_SellerOrder.COMPANY_ID = iComp
                        frm.m_SellerOrder.STATUS_ID = iStatus
                        Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                        NoOpenAddRow(frm, "grdStavke")
                        Dim dt As DataTable = If(TypeOf grd.DataSource Is DataView, CType(grd.DataSource, DataView).Table, CType(grd.DataSource, DataTable))
                        For Each r As DataRow In dt.Select("ARTIKAL_ID IS NULL AND DELETED IS NULL")
                            dt.Rows.Remove(r)
                        Next
                        For Each a As Object() In {New Object() {iA, 10.0}, New Object() {iB, 20.0}}
                            Dim r As DataRow = dt.NewRow()
                            r("DELETED") = False
                            dt.Rows.Add(r)
                            Dim oRow As UltraGridRow = grd.Rows.Cast(Of UltraGridRow).First(Function(x) CType(x.ListObject, DataRowView).Row Is r)
                            frm.SetRow(oRow, New FIN_Artical(CInt(a(0))), CDbl(a(1)), True, True, False)
                        Next
                        frm.Recalculate()
                        Press(frm, "btnSave")
                        Assert.True(frm.ISChanged)
                        iSO = frm.m_SellerOrder.ID
                    End Using
                    Using frm As New frm_RM_PurchaseOrder
                        frm.Show()
                        frm.LoadData(New FIN_SellerOrder(iSO))
                        Assert.Equal(1, WhileOpen(Of frm_RM_PRIMKA_ORIG)(
                            Sub(f)
                                iCompPrimke = f.m_DODUMENT.COMPANY_ID
                                f.SetSkladiste(iSkl)
                                NoOpenAddRow(f, "grdStavke")
                                NoOpenAddRow(f, "grdZavisni")
                                iStavki = Ctl(Of UltraGrid)(f, "grdStavke").Rows.Count
                                For Each sBroj As String In {"", "R-PO-" & Tag()}
                                    Ctl(Of Control)(f, "txtDobavljacLabel").Text = sBroj
                                    Press(f, "btnSave")
                                    lSaved.Add(f.ISChanged)
                                Next
                                oPrimka = f.m_DODUMENT
                                Press(f, "btnClose")
                            End Sub,
                            Sub() Press(frm, "btnPrimka")))
                    End Using
                End Sub)
        Finally
            G_LicenceStruct = oLic
            oPostavke.STATUS_ID_ND = iStariND
            dalPostavke.SKL_POSTAVKE_Update(oPostavke)
            G_RM_POSTAVKE = New RM_Postavke
        End Try
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(iComp, iCompPrimke)
        Assert.Equal(2, iStavki)
        Assert.Equal(New Boolean() {False, True}, lSaved.ToArray())
        Assert.Equal(iSO, New RM_Document(oPrimka.DOC_ZAGLAVLJE_ID).SO_ID)
        Assert.Equal(10.0, New FIN_Artical(iA, iSkl).ART_COUNT_ON_SKLADISTE)
        Assert.Equal(20.0, New FIN_Artical(iB, iSkl).ART_COUNT_ON_SKLADISTE)
        Assert.Equal(iPrimljeno, New FIN_SellerOrder(iSO).STATUS_ID)
    End Sub

    ' The warehouse journal screen (the Robno menu's Dokumenti page, frm_RM_DnevnikSkladista_o) lists the documents of the
    ' period; another warehouse is picked in the warehouse list (frm_RM_SkladisteLista, narrowed by a name typed into
    ' its search box) and the journal then lists only that warehouse's receipt; a double-click opens the receipt in its
    ' own form. A period whose start is after its end is refused.
    <Fact>
    Public Sub WarehouseJournalListsTheChosenWarehousesDocuments()
        Dim iSkl1 As Integer = NewWarehouse(), iSkl2 As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim sSkl1 As String = New RM_Skladiste(iSkl1).NAZIV
        Dim iA As Integer = NewArticle("Pločice " & Tag(), 2, 5), iB As Integer = NewArticle("Fuga " & Tag(), 4, 10)
        Dim sBroj1 As String = "RJ1-" & Tag(), sBroj2 As String = "RJ2-" & Tag()
        Dim iNadjeno As Integer = -1, sOtvoreno As String = ""
        Dim aBrojevi As String() = Nothing, aSvi As String() = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.NotNull(WarehouseTests.Receipt(iSkl1, iComp, iA, iB, sBroj1))
                Assert.NotNull(WarehouseTests.Receipt(iSkl2, iComp, iA, iB, sBroj2))
                G_SKLADISTA = Nothing
                Using frm As New frm_RM_DnevnikSkladista_o(New BASE_FILTER With {.DateFrom = Today, .DateTo = Today}, False, 3)
                    frm.Show()
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdItems")
                    Dim Brojevi As Func(Of String()) = Function() grd.Rows.Cast(Of UltraGridRow).Select(Function(r) GetStringValue(r, "SDZ_PARTNER_DOCUMENT_NAME")).ToArray()
                    aSvi = Brojevi()
                    Assert.Equal(1, WhileOpen(Of frm_RM_SkladisteLista)(
                        Sub(f)
                            Ctl(Of Control)(f, "txtFind").Text = sSkl1
                            iNadjeno = Ctl(Of UltraGrid)(f, "grdItems").Rows.Count
                            Press(f, "btnOK")
                        End Sub,
                        Sub() Press(frm, "btnListaSkladista")))
                    aBrojevi = Brojevi()
                    Assert.Equal(1, WhileOpen(Of frm_RM_PRIMKA_ORIG)(
                        Sub(f)
                            sOtvoreno = f.m_DODUMENT.PARTNER_DOCUMENT_NAZIV
                            f.Close()
                        End Sub,
                        Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {EventArgs.Empty})))
                    Ctl(Of DateTimePicker)(frm, "dtDate").Value = Today.AddDays(1)
                    Press(frm, "btnFind")
                End Using
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Contains(sBroj1, aSvi)
        Assert.Contains(sBroj2, aSvi)
        Assert.Equal(1, iNadjeno)
        Assert.Equal(New String() {sBroj1}, aBrojevi)
        Assert.Equal(sBroj1, sOtvoreno)
    End Sub

    ''' <summary>Runs oStep, answering each message box it shows with the button sButton (others closed) and handing each
    ''' form of type T to oForm; returns the captions of the boxes.</summary>
    Private Shared Function Answering(Of T As Form)(ByVal sButton As String, ByVal oForm As Action(Of T), ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        WhileOpen(Of Form)(
            Sub(f)
                If TypeOf f Is T Then
                    oForm(CType(f, T))
                ElseIf f.GetType().Name.Contains("MessageBox") Then
                    lShown.Add(f.Text)
                    Dim oButton As Button = AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
                    If oButton Is Nothing Then f.Close() Else oButton.PerformClick()
                End If
            End Sub, oStep)
        Return lShown
    End Function

    ' A stock-take of a warehouse (counts 9 of a book 10, 7 of a book 5) saved, its shortage is booked from the
    ' stock-take's own button (Inventurni manjak, question answered Yes): the shortage document takes the one line with
    ' its difference (1) at the purchase price the receipt gave and, saved, lowers the stock to the count; the surplus
    ' (Inventurni višak) takes the other (2 at the card's purchase price 2) and raises it. Each is stored with its worth
    ' (3.00, 4.00) and, saved, still shows the stock-take it came from.
    <Fact>
    Public Sub StockTakeShortageIsBookedAsADocument()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Sijalice " & Tag(), 1, 5), iB As Integer = NewArticle("Utičnice " & Tag(), 2, 10)
        Dim oFilter As New BASE_FILTER With {.SKLADISTE_ID = iSkl, .SKLADISTE = "Skladište", .DateFrom = Now.AddMinutes(1)}
        Dim bSpremljena As Boolean, bManjak As Boolean
        Dim aManjak As Double() = Nothing, aNC As Double() = Nothing, aManjakNC As Double() = Nothing
        Dim lPitanja As New List(Of String), lVisak As List(Of String) = Nothing, lLinks As New List(Of String)
        Dim lShown As List(Of String) = Nothing, lSpremanje As List(Of String) = Nothing
        Dim frm As frm_RM_INVENTURA = Nothing
        Try
            lShown = MessageBoxesOf(
                Sub()
                    Assert.NotNull(WarehouseTests.Receipt(iSkl, iComp, iA, iB, "R-INV-" & Tag()))
                    frm = New frm_RM_INVENTURA
                    frm.Show()
                    frm.SetMode(3)
                    Dim dt As DataTable = WarehouseTests.RunAction(625, oFilter)
                    Dim dtOva As DataTable = dt.Clone()
                    For Each r As DataRow In dt.Select("ART_ID IN (" & iA & ", " & iB & ")")
                        dtOva.ImportRow(r)
                    Next
                    frm.LoadasakladisteData(dtOva, oFilter, False)
                    frm.SetArtCount(iA, 9)
                    frm.SetArtCount(iB, 7)
                    NoOpenAddRow(frm, "grdItems")
                    Press(frm, "btnSave")
                    bSpremljena = frm.ISChanged
                    aNC = Ctl(Of UltraGrid)(frm, "grdItems").Rows.Cast(Of UltraGridRow).Select(Function(r) CDbl(r.Cells("ART_NC").Value)).OrderBy(Function(d) d).ToArray()
                End Sub)
            ' Outside MessageBoxesOf, whose closing would answer the question No.
            lPitanja = Answering(Of frm_RM_INVENTURA_MANJAK_ORIG)("Yes",
                Sub(f)
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(f, "grdStavke")
                    NoOpenAddRow(f, "grdStavke")
                    aManjak = grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CDbl(r.Cells("QUANTITY").Value)).ToArray()
                    aManjakNC = grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CDbl(r.Cells("PRICE").Value)).ToArray()
                    lSpremanje = MessageBoxesOf(Sub() Press(f, "btnSave"))
                    bManjak = f.ISChanged
                    lLinks.Add(C(f, "lblInventura").Text)
                    f.Close()
                End Sub,
                Sub() Press(frm, "btnInventurniManjak"))
            lVisak = Answering(Of frm_RM_INVENTURA_VISAK)("Yes",
                Sub(f)
                    NoOpenAddRow(f, "grdStavke")
                    Press(f, "btnSave")
                    lLinks.Add(C(f, "lblInventura").Text)
                    f.Close()
                End Sub,
                Sub() Press(frm, "btnInventurniVisak"))
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try
        ' The stock-take's question whether to load purchase prices (closed: no).
        Assert.Equal(New String() {"Upit"}, lShown.ToArray())
        Assert.True(bSpremljena)
        Assert.Equal(New String() {"Upit"}, lPitanja.ToArray())
        Assert.Empty(lSpremanje)
        Assert.Equal(New Double() {1}, aManjak)
        ' Both read the purchase prices of the receipt (3 and 6 with its costs), not the article cards' (1 and 2).
        Assert.Equal(New Double() {3, 6}, aNC)
        Assert.Equal(New Double() {3}, aManjakNC)
        Assert.True(bManjak)
        Assert.Equal(New String() {"Upit"}, lVisak.ToArray())
        Assert.Equal(9.0, New FIN_Artical(iA, iSkl).ART_COUNT_ON_SKLADISTE)
        Assert.Equal(7.0, New FIN_Artical(iB, iSkl).ART_COUNT_ON_SKLADISTE)
        Dim sInv As String = CStr(Scalar("SELECT CONCAT(SI_ID, '/', YEAR(SI_DATE_DOCUMENT)) FROM RM_IVENTURA WHERE SI_SKL_ID = " & iSkl))
        Assert.Equal(New String() {sInv, sInv}, lLinks.ToArray())
        Assert.Equal("8:3.00:3.00 9:4.00:4.00", CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(z.SDZ_DOCUMENT_ID, ':', ROUND(z.SDZ_PRICE, 2), ':', ROUND(s.SDS_PRICE_STAVKA_TOTAL, 2)) ORDER BY z.SDZ_DOCUMENT_ID SEPARATOR ' ') " &
                                                            "FROM SKL_DOK_ZAGLAVLJE z JOIN SKL_DOK_STAVKE s ON s.SDS_SDZ_ID = z.SDZ_ID WHERE z.SDZ_SKL_ID = " & iSkl & " AND z.SDZ_INV_ID IS NOT NULL")))
    End Sub

    ' A stock-take shortage document of two lines saved and opened again, then edited (Uredi): the line deleted there
    ' (its Briši button) leaves the grid, the other stays.
    <Fact>
    Public Sub StockTakeShortageLineDeletedInAnEditLeavesTheGrid()
        Dim iSkl As Integer = NewWarehouse()
        Dim iA As Integer = NewArticle("Sijalice " & Tag(), 3, 5), iB As Integer = NewArticle("Utičnice " & Tag(), 2, 10)
        Dim oInv As New RM_Inventura With {.SKLADISTE_ID = iSkl, .SKLADISTE_NAME = "Skladište", .dtStavke = New DataTable}
        For Each sCol As String In {"SIS_ART_ID", "ART_NAZIV", "ART_SIFRA", "SIS_COUNT_KNJIGOVOTSTVO", "SIS_COUNT_STVARNO", "SIS_PRICE_NABAVA"}
            oInv.dtStavke.Columns.Add(sCol)
        Next
        oInv.dtStavke.Rows.Add(iA, "Sijalice", "S-1", 10, 9, 3)
        oInv.dtStavke.Rows.Add(iB, "Utičnice", "U-1", 5, 3, 2)
        Dim aLines As String() = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_INVENTURA_MANJAK_ORIG
                    frm.Show()
                    frm.LoadInventura_Articles(oInv)
                    NoOpenAddRow(frm, "grdStavke")
                    Press(frm, "btnSave")
                    Assert.True(frm.ISChanged)
                End Using
                Dim iDoc As Integer = CInt(Scalar("SELECT SDZ_ID FROM SKL_DOK_ZAGLAVLJE WHERE SDZ_DOCUMENT_ID = 8 AND SDZ_SKL_ID = " & iSkl))
                Using frm As New frm_RM_INVENTURA_MANJAK_ORIG
                    frm.Show()
                    frm.LoadData(New RM_Document(iDoc))
                    Press(frm, "btnEdit")
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    Dim iRow As Integer = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ARTIKAL_ID").Value) = iA).Index
                    EntryFormsTests.ClickCell(grd.Controls.OfType(Of DataGridView).First(), iRow, "DELETE")
                    NoOpenAddRow(frm, "grdStavke")
                    aLines = grd.Rows.Cast(Of UltraGridRow).Where(Function(r) Not r.IsAddRow).Select(Function(r) CInt(r.Cells("ARTIKAL_ID").Value) & "/" & CDbl(r.Cells("QUANTITY").Value)).ToArray()
                End Using
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown)
        Assert.Equal({iB & "/2"}, aLines)
    End Sub

    ''' <summary>
    ''' A return of document type iType as the program opens it (ROBNO > Novi dokument, TCard): the partner picked in its list,
    ''' 2 × iA and 1 × iB added from the card's own article list (Kol., Dodaj), Spremi; then the card's Storno and Spremi.
    ''' Returns the stock of iA and iB after the return and after its storno.
    ''' </summary>
    Private Shared Function ReturnAndItsStorno(Of TCard As Form)(ByVal iType As Integer, ByVal iSkl As Integer, ByVal iComp As Integer, ByVal iA As Integer, ByVal iB As Integer) As String()
        Dim lStock As New List(Of String)
        G_Articles = Nothing
        Assert.Equal(1, WhileOpen(Of TCard)(
            Sub(frm)
                Assert.Equal(1, WhileOpen(Of DRATATO.frm_BASE_CompanyList)(Sub(f) ProductionOperationsTests.PickRow(f, "COMPANY_ID", iComp, "btnChose"), Sub() Press(frm, "btnListComp")))
                Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(
                    Sub(l)
                        For Each a As Integer() In {New Integer() {iA, 2}, New Integer() {iB, 1}}
                            Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(l, "neCount").Value = a(1)
                            ProductionOperationsTests.PickRow(l, "ART_ID", a(0), "btnChose")
                        Next
                        l.Close()
                    End Sub, Sub() Press(frm, "btnArticleList")))
                NoOpenAddRow(frm, "grdStavke")
                Press(frm, "btnSave")
                lStock.Add(New FIN_Artical(iA, iSkl).ART_COUNT_ON_SKLADISTE & "/" & New FIN_Artical(iB, iSkl).ART_COUNT_ON_SKLADISTE)
                Press(frm, "btnStorn")
                NoOpenAddRow(frm, "grdStavke")
                Press(frm, "btnSave")
                lStock.Add(New FIN_Artical(iA, iSkl).ART_COUNT_ON_SKLADISTE & "/" & New FIN_Artical(iB, iSkl).ART_COUNT_ON_SKLADISTE)
                frm.Close()
            End Sub, Sub() NewSkladisniDokument(iType, Nothing, Nothing, Nothing, iSkl)))
        Return lStock.ToArray()
    End Function

    ' A supplier return (Povrat dobavljaču) of 2 × A and 1 × B picked in the card's own article list after a receipt of 10 × A
    ' and 5 × B is saved as the card makes it (counts -2 and -1) and lowers the stock to 8 / 4; its storno puts it back to
    ' 10 / 5. A customer return (Povrat kupca) made the same way raises the stock to 12 / 6 and its storno, a customer return
    ' too (counts 2 and 1), not a delivery note, puts it back.
    <Fact>
    Public Sub ReturnsPickedInTheirCardsMoveTheStockAndTheirStornoPutsItBack()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Spojke " & Tag(), 2, 5), iB As Integer = NewArticle("Obujmice " & Tag(), 4, 10)
        G_RM_POSTAVKE = New RM_Postavke
        Dim aDobavljac As String() = Nothing, aKupac As String() = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.NotNull(WarehouseTests.Receipt(iSkl, iComp, iA, iB, "R-PV-" & Tag()))
                aDobavljac = ReturnAndItsStorno(Of frm_RM_POVRAT_DOBAVLJACU)(5, iSkl, iComp, iA, iB)
                aKupac = ReturnAndItsStorno(Of frm_RM_POVRAT_KUPCA)(4, iSkl, iComp, iA, iB)
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown)
        Assert.Equal({"8/4", "10/5"}, aDobavljac)
        Assert.Equal({"12/6", "10/5"}, aKupac)
        Assert.Equal("5:-2 5:-1 5:2 5:1 4:-2 4:-1 4:2 4:1", CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(z.SDZ_DOCUMENT_ID, ':', ROUND(s.SDS_COUNT)) ORDER BY s.SDS_ID SEPARATOR ' ') " &
                                                            "FROM SKL_DOK_ZAGLAVLJE z JOIN SKL_DOK_STAVKE s ON s.SDS_SDZ_ID = z.SDZ_ID WHERE z.SDZ_SKL_ID = " & iSkl & " AND z.SDZ_DOCUMENT_ID IN (4, 5)")))
    End Sub

    ' A supplier return made from a receipt (the card reverses the receipt into the return, linked to it, as its receipt
    ' button does) carries the receipt's counts negated: the sign check takes the reversed receipt's type, so it is saved
    ' and the stock falls to 0.
    <Fact>
    Public Sub SupplierReturnMadeFromAReceiptIsSaved()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Spojke " & Tag(), 2, 5), iB As Integer = NewArticle("Obujmice " & Tag(), 4, 10)
        G_RM_POSTAVKE = New RM_Postavke
        Dim bSaved As Boolean = False
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Dim oPrimka As RM_Document = WarehouseTests.Receipt(iSkl, iComp, iA, iB, "R-PD-" & Tag())
                Assert.Equal(1, WhileOpen(Of frm_RM_POVRAT_DOBAVLJACU)(
                    Sub(frm)
                        frm.StornDocument(New RM_Document(oPrimka.DOC_ZAGLAVLJE_ID))
                        NoOpenAddRow(frm, "grdStavke")
                        Press(frm, "btnSave")
                        bSaved = frm.ISChanged
                        frm.Close()
                    End Sub, Sub() NewSkladisniDokument(5, Nothing, Nothing, Nothing, iSkl)))
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown)
        Assert.True(bSaved)
        Assert.Equal(0.0, New FIN_Artical(iA, iSkl).ART_COUNT_ON_SKLADISTE)
        Assert.Equal(0.0, New FIN_Artical(iB, iSkl).ART_COUNT_ON_SKLADISTE)
    End Sub

    ' A customer return's storno made with its card's Storno is saved linked to the return, so the return counts as
    ' storned and cannot be storned a second time.
    <Fact>
    Public Sub CustomerReturnsStornoIsLinkedToTheReturn()
        Dim iSkl As Integer = NewWarehouse(), iComp As Integer = NewCompany()
        Dim iA As Integer = NewArticle("Spojke " & Tag(), 2, 5), iB As Integer = NewArticle("Obujmice " & Tag(), 4, 10)
        G_RM_POSTAVKE = New RM_Postavke
        Dim lShown As List(Of String) = MessagesOf(Sub() ReturnAndItsStorno(Of frm_RM_POVRAT_KUPCA)(4, iSkl, iComp, iA, iB), "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown)
        Dim iReturn As Integer = CInt(Scalar("SELECT SDZ_ID FROM SKL_DOK_ZAGLAVLJE WHERE SDZ_SKL_ID = " & iSkl & " AND SDZ_DOCUMENT_ID = 4 AND IFNULL(SDZ_STORN_DOCUMENT_ID, 0) = 0"))
        Assert.Equal(iReturn, CInt(Scalar("SELECT IFNULL(SDZ_STORN_DOCUMENT_ID, 0) FROM SKL_DOK_ZAGLAVLJE WHERE SDZ_SKL_ID = " & iSkl & " AND SDZ_DOCUMENT_ID = 4 AND SDZ_ID <> " & iReturn)))
        Assert.True(New RM_Document(iReturn).DOC_ZAGLAVLJE_STORNED_BY_ID > 0)
    End Sub

    ' Without the article value list and with the code searched as typed (not in the article list), an article's code put
    ' into the article swap's add row (as the grid does when its cell is left) brings the article's line in.
    <Fact>
    Public Sub ArticleSwapTakesTheArticleOfTheCodePutIntoItsAddRow()
        Dim iSkl As Integer = NewWarehouse(), oA As New FIN_Artical(NewArticle("Tiple " & Tag(), 1, 5))
        G_Articles = Nothing
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 1
        Dim lLines As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_ZAMJENA_ARTIKALA
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkl)
                    frm.Show()
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    grd.Rows.TemplateAddRow.Cells("CODE").Value = oA.SIFRA
                    lLines.AddRange(grd.Rows.Cast(Of UltraGridRow).Where(Function(r) Not IsDBNull(r.Cells("ARTIKAL_ID").Value)).Select(Function(r) CInt(r.Cells("ARTIKAL_ID").Value) & ":" & CStr(r.Cells("NAZIV").Value)))
                End Using
            End Sub)
        G_Articles = Nothing
        Assert.Empty(lShown)
        Assert.Equal({oA.ArticleID & ":" & oA.NAZIV}, lLines)
    End Sub

    ' A receipt made from a service order (NewSkladisniDokument 1, operations on) with currency receipts on and "Primka -
    ' kalkulacija" chosen: the order has no finished-goods warehouse, so the receipt keeps the warehouse it was opened for.
    <Fact>
    Public Sub ReceiptOfAServiceOrderWithoutAFinishedGoodsWarehouseKeepsItsWarehouse()
        Dim iSkl As Integer = NewWarehouse()
        G_RM_POSTAVKE = New RM_Postavke
        G_Postavke_LOCAL.RM_PRIMKA_VALUTNA = True
        G_Postavke_DB.SER_HAVE_OPERACIJE = True
        Dim iShown As Integer = -1
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_RM_PRIMKA_ORIG)(
                    Sub(frm)
                        iShown = frm.m_DODUMENT.SKLADISTE_ID
                        frm.Close()
                    End Sub, Sub() WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c) MembershipCardTests.Choose(c, 1),
                                                                    Sub() NewSkladisniDokument(1, Nothing, Nothing, New SER_Nalog, iSkl))))
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal({"Izlaz bez snimanja promjena?"}, lShown.ToArray())
        Assert.Equal(iSkl, iShown)
    End Sub

End Class

Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Documents passed between cards and databases as .px files through ELTAREN's own forms against the SQL stand-in: an
''' offer, a seller order and a service order exported from their actions menus into a chosen folder, the file read
''' back, and imported into a new card of the same kind (Uvoz); a goods receipt's file imported into an offer; an offer
''' taken from another company's database (the offer import's option 23). Choice menus, folder and file dialogs and the
''' import's match grid are answered through WhileOpen, message boxes through MessagesOf.
''' </summary>
Public Class DocumentExchangeTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_sTag As String = Tag()
    ''' <summary>The OIBs of this test's customer and contact (the imports find both by OIB).</summary>
    Private ReadOnly m_sOIB As String = (10000000000L + New Random().Next(1, 999999999)).ToString(), m_sContactOIB As String = (20000000000L + New Random().Next(1, 999999999)).ToString()

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Prodaja_Registered = True}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    ''' <summary>An article of purchase price dNabava and VP price dVPC, tax 1 (25 %).</summary>
    Private Shared Function NewArticle(ByVal sSifra As String, ByVal sNaziv As String, ByVal dNabava As Double, ByVal dVPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = sSifra, .MJERA = "kom", .TAXES_ID = 1, .PRICE_NABAVA = dNabava, .PRICE = dVPC,
                                       .MPC = dVPC * 1.25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    ''' <summary>A customer with its OIB and address and a contact of it with hers; the contact's ID is in gContact.</summary>
    Private Function NewCustomer(ByRef gContact As Guid) As Integer
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, OIB, ADDRES_STREET, ADDRESS_CITY, ADDRES_POSTALCODE) VALUES ('Kupac " & m_sTag &
                                           "', '" & m_sOIB & "', 'Ilica 5', 'Rijeka', '51000'); SELECT LAST_INSERT_ID()"))
        gContact = Guid.NewGuid()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME, OIB, PRIMARY_ADDRESS_STREET, COMPANY_ID) VALUES ('" & gContact.ToString() &
               "', 'Ana', 'Anić " & m_sTag & "', '" & m_sContactOIB & "', 'Korzo 2', " & iComp & ")")
        Return iComp
    End Function

    ''' <summary>Runs oStep, answering the choice menu it opens with option iOption.</summary>
    Private Shared Sub Choosing(ByVal iOption As Integer, ByVal oStep As Action)
        Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c)
                                                             c.SelectOption(iOption)
                                                             c.StartActiveRowOption()
                                                         End Sub, oStep))
    End Sub

    ''' <summary>Runs oStep (an import), confirming the import's match grid; returns the grid's prices (PRICE).</summary>
    Private Shared Function Matched(ByVal oStep As Action) As List(Of Double)
        Dim lPrices As New List(Of Double)
        WhileOpen(Of DRATATO.frm_ITEM_GRID)(Sub(f)
                                                lPrices.AddRange(f.M_DT.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("PRICE"))))
                                                Press(f, "btnChose")
                                            End Sub, oStep)
        Return lPrices
    End Function

    ''' <summary>
    ''' Imports the .px file sFile into the new card frm through its import button sButton (option 2, the match grid confirmed);
    ''' lPrices gets the match grid's prices. Returns the texts of the controls sControls and the number of the card's lines.
    ''' </summary>
    Private Shared Function ImportInto(ByVal frm As Form, ByVal sButton As String, ByVal sFile As String, ByRef lPrices As List(Of Double), ParamArray sControls As String()) As String()
        lPrices = Matched(Sub() WarehouseMoreTests.PickingFile(sFile, Sub() Choosing(2, Sub() Press(frm, sButton))))
        Return sControls.Select(Function(sName) C(frm, sName).Text).Concat({CStr(Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Count)}).ToArray()
    End Function

    ''' <summary>The one box shown is the export's "File uspješno kreiran!" with the file's name.</summary>
    Private Shared Sub AssertOnlyFileCreated(ByVal lShown As List(Of String))
        Assert.True(lShown.Count = 1 AndAlso lShown(0).StartsWith("File uspješno kreiran!"), String.Join(" | ", lShown))
    End Sub

    ''' <summary>The columns sColumns of each row of the .px file sFile, joined by "|".</summary>
    Private Shared Function Rows(ByVal sFile As String, ParamArray sColumns As String()) As String()
        Return OpenDelimitedFile(sFile, True, ";", 1250).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", sColumns.Select(Function(c) GetStringValue(r, c)))).ToArray()
    End Function

    ''' <summary>An offer to customer iComp and contact gContact with note sNote and the lines (article, quantity), saved on its card.</summary>
    Private Shared Function SaveOffer(ByVal iComp As Integer, ByVal gContact As Guid, ByVal sNote As String, ParamArray aLines As (Integer, Double)()) As Integer
        Using frm As New frm_FIN_Offer(0)
            frm.Show()
            frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac", .ContactID = gContact, .ContactName = "Ana"})
            For Each a In aLines
                frm.AddArticleToGrid(a.Item1, a.Item2)
            Next
            Ctl(Of Control)(frm, "txtNapomena").Text = sNote
            frm.Recalculate()
            Press(frm, "btnSave")
            Return CInt(frm.Text.Substring(4))
        End Using
    End Function

    ' An offer of 3 × Kabel and 5 × Utičnica to a customer and its contact, exported from the offer's actions menu ("Izvezi
    ' ponudu u telravo datoteku", action 512) into a chosen folder: the file holds one row per line, with the offer's number,
    ' the customer's OIB, the contact and her OIB, the quantity and the article's purchase price as PRICE_NABAVA.
    <Fact>
    Public Sub OfferExportWritesOneRowPerLine()
        Dim gContact As Guid, iComp As Integer = NewCustomer(gContact)
        Dim iA As Integer = NewArticle("K-" & m_sTag, "Kabel", 2, 4), iB As Integer = NewArticle("U-" & m_sTag, "Utičnica", 7, 12)
        Dim oOffer As New FIN_Offer(SaveOffer(iComp, gContact, "Isporuka u roku 8 dana", (iA, 3), (iB, 5)))
        Dim sFile As String = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.LoadData(oOffer)
                    sFile = WarehouseMoreTests.Exported(Sub() Choosing(4, Sub() Press(frm, "btnAkcije")))
                End Using
            End Sub)
        AssertOnlyFileCreated(lShown)
        Assert.Equal({oOffer.OFFER_LABEL & "|" & m_sOIB & "|Ana|" & m_sContactOIB & "|K-" & m_sTag & "|3|2|Isporuka u roku 8 dana",
                      oOffer.OFFER_LABEL & "|" & m_sOIB & "|Ana|" & m_sContactOIB & "|U-" & m_sTag & "|5|7|Isporuka u roku 8 dana"},
                     Rows(sFile, "DOC_LABEL", "COMPANY_OIB", "CONTACT_FIRST_NAME", "CONTACT_OIB", "ART_SIFRA", "STAVKA_COUNT", "PRICE_NABAVA", "OFF_DESCRIPTION"))
    End Sub

    ' A seller order of 3 × Kabel to a customer and its contact, with a note, dated three days ago, exported from its actions
    ' menu (option 7, action 514): the file's row has the contact's OIB and the article's purchase price (PRICE_NABAVA, shown
    ' as the import's price); imported into a new seller order (Uvoz, "Uvoz artikala iz telravo datoteke") it gives the order
    ' the customer, the contact, the note, the line and the date (it kept today's before).
    <Fact>
    Public Sub SellerOrderExportedImportsIntoNewOrder()
        Dim gContact As Guid, iComp As Integer = NewCustomer(gContact)
        Dim iA As Integer = NewArticle("S-" & m_sTag, "Kabel " & m_sTag, 2, 4)
        Dim sFile As String = Nothing, lPrices As List(Of Double) = Nothing
        Dim sShown As String() = {}, dDate As Date
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_SellerOrder
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac", .ContactID = gContact, .ContactName = "Ana"})
                    frm.AddArticleToGrid(iA, 3)
                    Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtOrderDate").Value = Today.AddDays(-3)
                    frm.m_SellerOrder.STATUS_ID = CInt(Scalar("SELECT MIN(SOS_ID) FROM SELLERORDER_STATUSES"))
                    Ctl(Of Control)(frm, "txtDescription").Text = "Dostava petkom"
                    Press(frm, "btnSave")
                    Assert.True(frm.ISChanged, "not saved")
                    sFile = WarehouseMoreTests.Exported(Sub() Choosing(7, Sub() Press(frm, "btnAkcije")))
                End Using
                Using frm As New frm_FIN_SellerOrder
                    frm.Show()
                    frm.SetMode(3)
                    sShown = ImportInto(frm, "btnAutoImport", sFile, lPrices, "lblCompany", "lblContact", "txtDescription")
                    dDate = CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtOrderDate").Value)
                End Using
            End Sub)
        AssertOnlyFileCreated(lShown)
        Assert.Equal({m_sContactOIB & "|3|2"}, Rows(sFile, "CONTACT_OIB", "STAVKA_COUNT", "PRICE_NABAVA"))
        Assert.Equal({"Kupac " & m_sTag, "Ana Anić " & m_sTag, "Dostava petkom", "1"}, sShown)
        Assert.Equal({2.0}, lPrices.ToArray())
        Assert.Equal(Today.AddDays(-3), dDate.Date)
    End Sub

    ' A service order (subject Perilica, the customer's note of two lines and the internal one, 4 × Brtva, customer and
    ' contact, received three days ago) exported from its actions menu ("Izvezi nalog u produx datoteku", action 515): the
    ' file's one row has the contact's OIB, the own company's OIB (MAIN_OIB), the article's purchase price and each field of
    ' the order in its own column, the note's line break as "*!*" (it split the row before); imported into a new service
    ' order (Uvoz, "Uvoz artikala iz produx datoteke") it gives the subject, both notes, the contact, the line and the
    ' reception date (it kept today's before).
    <Fact>
    Public Sub ServiceOrderExportedImportsIntoNewOrder()
        Dim gContact As Guid, iComp As Integer = NewCustomer(gContact)
        Dim oNalog As New SER_Nalog With {.TIP_ID = 2, .COMPANY_ID = iComp, .CONTACT_ID = gContact, .USR_ID_CREATED = 1, .USR_ID_ODRADIO = 1, .DATE_PRIJEM = Today.AddDays(-3),
                                         .PROIZVOD_OPREMA = "Perilica", .NAPOMENA = "Kupac čeka" & vbCrLf & "do petka", .NAPOMENA_INTERNA = "Provjeriti pumpu"}
        oNalog.Insert()
        Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = NewArticle("B-" & m_sTag, "Brtva " & m_sTag, 2, 3), .COUNT = 4, .PRICE = 3,
                                                    .MPC = 3.75, .MPC_WITH_DISCOUNT = 3.75, .TAXES_ID = 1, .USER_ID = 1}
        oItem.Insert()
        Dim sFile As String = Nothing, lPrices As List(Of Double) = Nothing, sShown As String() = {}, dDate As Date
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_ServisniNalog_AUTO
                    frm.Show()
                    frm.LoadData(New SER_Nalog(oNalog.ID))
                    sFile = WarehouseMoreTests.Exported(Sub() Choosing(6, Sub() Press(frm, "btnAkcije")))
                End Using
                Using frm As New frm_SER_ServisniNalog_AUTO
                    frm.Show()
                    frm.SetMode(3)
                    sShown = ImportInto(frm, "btnImport", sFile, lPrices, "txtPredmetServisa", "txtNapomena", "txtNapomena_INTERNA", "lblContact")
                    dDate = CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDatePrijem").Value)
                End Using
            End Sub)
        AssertOnlyFileCreated(lShown)
        Assert.Equal({m_sContactOIB & "|12345678903|4|2|Perilica|Kupac čeka*!*do petka|Provjeriti pumpu"},
                     Rows(sFile, "CONTACT_OIB", "MAIN_OIB", "STAVKA_COUNT", "PRICE_NABAVA", "SN_PROIZVOD_OPREMA", "SN_NAPOMENA", "SN_NAPOMENA_INTERNAL"))
        Assert.Equal({2.0}, lPrices.ToArray())
        Assert.Equal({"Perilica", "Kupac čeka" & vbCrLf & "do petka", "Provjeriti pumpu", "Ana Anić " & m_sTag, "1"}, sShown)
        Assert.Equal(Today.AddDays(-3), dDate.Date)
    End Sub

    ' A goods receipt of a supplier saved without an OIB (the partner card does not ask for one) of 10 × Kopče and 5 × Opruge,
    ' exported from the receipt card into a chosen folder and imported into a new offer (Uvoz, "externa ponuda, primka ili
    ' izdatnica"): the offer gets that supplier, found by its name, and both lines; the import stopped silently before,
    ' adding a second company of that name, which the table refuses.
    <Fact>
    Public Sub ReceiptFileOfASupplierWithoutAnOIBImportsIntoAnOffer()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Skladište " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & m_sTag & "'); SELECT LAST_INSERT_ID()"))
        Dim oDoc As RM_Document = WarehouseTests.Receipt(oSkl.ID, iComp, NewArticle("PK-" & m_sTag, "Kopče", 2, 4), NewArticle("PO-" & m_sTag, "Opruge", 4, 6), "R-" & m_sTag)
        Dim sFile As String = Nothing, lPrices As List(Of Double) = Nothing
        Dim sShown As String() = {}
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_PRIMKA_ORIG
                    frm.Show()
                    frm.LoadData(New RM_Document(oDoc.DOC_ZAGLAVLJE_ID))
                    sFile = WarehouseMoreTests.Exported(Sub() Press(frm, "btnExport"))
                End Using
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3)
                    sShown = ImportInto(frm, "btnAutoImport", sFile, lPrices, "lblCompany")
                End Using
            End Sub)
        AssertOnlyFileCreated(lShown)
        Assert.Equal({"Dobavljač " & m_sTag, "2"}, sShown)
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM COMPANY WHERE CompanyName = 'Dobavljač " & m_sTag & "'")))
    End Sub

    ' An offer of another company's database (its customer, contact, note and 3 × Kabel, 5 × Utičnica; that database listed
    ' among the program's databases) taken into a new offer here through the import's option 23 ("Uvoz eksterne ponude"):
    ' the database picked from the list of databases, the offer found by its customer; the customer and the contact are
    ' created here with their OIBs and the offer gets the note and both lines (articles known here by code and name).
    <Fact>
    Public Sub OfferOfAnotherDatabaseIsImported()
        Dim sOther As String = StartDatabase.NewDatabase("offers_" & m_sTag)
        Dim sMain As String = G_ConString, gContact As Guid
        Dim aArticles As (String, String)() = {("K-" & m_sTag, "Kabel"), ("U-" & m_sTag, "Utičnica")}
        Try
            G_ConString = sOther
            Dim iComp As Integer = NewCustomer(gContact)
            Dim aIDs As Integer() = aArticles.Select(Function(a) NewArticle(a.Item1, a.Item2, 2, 4)).ToArray()
            SaveOffer(iComp, gContact, "Isporuka u roku 8 dana", (aIDs(0), 3), (aIDs(1), 5))
        Finally
            G_ConString = sMain
        End Try
        For Each a In aArticles
            NewArticle(a.Item1, a.Item2, 2, 4)
        Next
        Scalar("INSERT INTO APP_DATABASES (DB_NAZIV, DB_CONNECTION_STRING) VALUES ('Druga firma " & m_sTag & "', '" & sOther & "')")
        G_APP_BAZE = Nothing
        Dim sShown As String() = {}
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3)
                    Matched(Sub() WhileOpen(Of DRATATO.frm_ITEM_LIST_FIND)(SalesTests.PickCase("Kupac " & m_sTag),
                        Sub() WhileOpen(Of DRATATO.frm_ITEM_LIST)(Sub(f) ProductionOperationsTests.PickRow(f, "DB_NAZIV", "Druga firma " & m_sTag, "btnChose"),
                            Sub() Choosing(23, Sub() Press(frm, "btnAutoImport")))))
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    sShown = {C(frm, "lblCompany").Text, C(frm, "lblContact").Text, C(frm, "txtNapomena").Text,
                              String.Join(",", grd.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("CODE").Text & "=" & CDbl(r.Cells("QUANTITY").Value)))}
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({"Kupac " & m_sTag, "Ana Anić " & m_sTag, "Isporuka u roku 8 dana", "K-" & m_sTag & "=3,U-" & m_sTag & "=5"}, sShown)
        Assert.Equal(m_sOIB, Scalar("SELECT OIB FROM COMPANY WHERE CompanyName = 'Kupac " & m_sTag & "'"))
        Assert.Equal(m_sContactOIB, Scalar("SELECT OIB FROM CONTACTS WHERE LAST_NAME = 'Anić " & m_sTag & "'"))
    End Sub

End Class

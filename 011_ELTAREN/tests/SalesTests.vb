''' <summary>
''' Sales through ELTAREN's own forms against the SQL stand-in: an offer saved and turned into a seller order and a
''' wholesale (VP) bill as the offer's buttons do, an advance for an offer, a retail (MP) bill; each read back with
''' its totals.
''' </summary>
Public Class SalesTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Prodaja_Registered = True}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    ''' <summary>An article of VP price dPrice with tax 1 (25 %).</summary>
    Private Shared Function NewArticle(ByVal sNaziv As String, ByVal dPrice As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "S-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = dPrice,
                                       .MPC = dPrice * 1.25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    Private Shared Function NewCompany() As Integer
        Return CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & Tag() & "'); SELECT LAST_INSERT_ID()"))
    End Function

    ' An offer of 2 × 10.00 and 1 × 40.00 with 10 % off the second item, entered through the offer form: a validity
    ' date before the offer's date is refused; with the date corrected the offer is saved with its number and its
    ' totals (net 56.00, tax 14.00).
    <Fact>
    Public Sub OfferIsSavedWithItsTotals()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Utičnica", 40)
        Dim iComp As Integer = NewCompany()
        Dim iRefused As Integer = -1, iOffer As Integer = 0
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    frm.AddArticleToGrid(iA, 2)
                    frm.AddArticleToGrid(iB, 1, "", 0, 10)
                    frm.Recalculate()
                    Dim dtValid = Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtOfferValidity")
                    dtValid.Value = Today.AddDays(-1)
                    Press(frm, "btnSave")
                    iRefused = If(frm.ISChanged, 1, 0)
                    dtValid.Value = Today.AddDays(15)
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iOffer = CInt(frm.Text.Substring(4))
                End Using
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(0, iRefused)
        Assert.True(iOffer > 0)
        Dim oRead As New FIN_Offer(iOffer)
        Assert.NotEqual("", oRead.OFFER_LABEL)
        Assert.Equal(iComp, oRead.COMPANY_ID)
        Assert.Equal(Today.AddDays(15), oRead.DATE_VALID.Date)
        Assert.Equal(2, oRead.dtArticals.Rows.Count)
        Assert.Equal(56.0, oRead.PRICE)
        Assert.Equal(14.0, oRead.PDV)
    End Sub

    ''' <summary>Answers a card opened modally by a button: saves it and closes it; a card that did not save is dropped.</summary>
    Private Shared Sub SaveAndClose(ByVal f As Form)
        Press(f, "btnSave")
        If CType(f.GetType().GetField("ISChanged").GetValue(f), Boolean) Then Press(f, "btnClose") Else f.Dispose()
    End Sub

    ''' <summary>Answers the payment-type picker: the transfer payment type is chosen.</summary>
    Private Shared Sub PickTransfer(ByVal f As DRATATO.frm_BASE_PaymentTypeista)
        Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
        grd.ActiveRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("PAY_NAME").Value) = "Virman")
        Press(f, "btnOK")
    End Sub

    ''' <summary>Answers a bill card: the payment type is chosen from its list, then the bill is saved and closed.</summary>
    Private Shared Sub SaveBill(ByVal f As Form)
        WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(f, "btnListPaymentType"))
        SaveAndClose(f)
    End Sub

    ''' <summary>The premises and payment device bills are numbered under, wholesale and retail (the own company's OIB); the user's OIB.</summary>
    Private Shared Sub SetUpPremises()
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "VP" & Tag(),
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor(CInt(oPP.ID))
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "1", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        G_NAPLATNI_UREDJAJ_VP = New FIS_NaplatniUredjaj(oNU.ID)
        G_POSLOVNI_PROSTOR_MP = G_POSLOVNI_PROSTOR_VP
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Trgovina " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        G_MP_SKLADISTE = New RM_Skladiste(oSkl.ID)
        G_VP_SKLADISTE = New RM_Skladiste(oSkl.ID)
        G_NAPLATNI_UREDJAJ_MP = G_NAPLATNI_UREDJAJ_VP
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.ID_PoslovnogProstora_VP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_VP = oNU.ID,
            .ID_PoslovnogProstora_MP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_MP = oNU.ID, .SKLADISTE_MP_ID = oSkl.ID}
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
    End Sub

    Private Shared Sub NewTransferPaymentType()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE) SELECT 'Virman', 0, 3, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM PAYMENT_TYPES WHERE PAY_NAME = 'Virman')")
        G_PAYMENT_TYPES = Nothing
    End Sub

    ' The saved offer is turned into a seller order and then into a wholesale bill through the offer's own buttons,
    ' each card saved as it opens (the bill's payment type chosen from its list): the order and the bill carry the
    ' offer's two items and totals, the bill gets its number, and the offer shows both.
    <Fact>
    Public Sub OfferBecomesOrderAndBill()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Utičnica", 40)
        Dim iComp As Integer = NewCompany()
        G_Postavke_DB.FIN_HAVE_SELLER_ORDERS = True
        G_Postavke_LOCAL.SO_STATUS_ID_POCETNI = CInt(Scalar("INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV) VALUES ('Novi'); SELECT LAST_INSERT_ID()"))
        NewTransferPaymentType()
        SetUpPremises()
        Dim iOffer As Integer = 0, iOrders As Integer = 0, iBills As Integer = 0
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    frm.AddArticleToGrid(iA, 2)
                    frm.AddArticleToGrid(iB, 1, "", 0, 10)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    iOffer = CInt(frm.Text.Substring(4))
                    iOrders = WhileOpen(Of frm_FIN_SellerOrder)(AddressOf SaveAndClose, Sub() Press(frm, "btnSellerOrder"))
                    iBills = WhileOpen(Of frm_FIN_Bill_VP)(AddressOf SaveBill, Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iOrders)
        Assert.Equal(1, iBills)
        Dim oOffer As New FIN_Offer(iOffer)
        Assert.True(oOffer.SO_ID > 0)
        Assert.True(oOffer.BILL_ID > 0)
        Dim oOrder As New FIN_SellerOrder(oOffer.SO_ID)
        Assert.Equal(iOffer, oOrder.OFFER_ID)
        Assert.Equal(iComp, oOrder.COMPANY_ID)
        Assert.Equal(2, oOrder.dtArticals.Rows.Count)
        Assert.Equal(56.0, oOrder.PRICE)
        Dim oBill As New FIN_Bill(oOffer.BILL_ID)
        Assert.NotEqual("", oBill.BROJRACUNA)
        Assert.Equal(oOffer.BILL_BROJ, oBill.BROJRACUNA)
        Assert.Equal(iOffer, oBill.OFFER_ID)
        Assert.Equal(iComp, oBill.COMPANY_ID)
        Assert.Equal("Virman", oBill.PAYMENT_TYPE)
        Assert.Equal(2, oBill.dtArticals.Rows.Count)
        Assert.Equal(56.0, oBill.PRICE)
        Assert.Equal(14.0, oBill.PDV)
    End Sub

    ' A seller order from an offer of an article with its KPD code, a service order made for the order: a receipt made
    ' from the order (the purchase order card's Primka) shows the KPD; a bill made through the order card's Akcije
    ' (Novi račun) leaves the card showing "Radni nalozi (1)" and "Računi vezani za nalog (1)", no warehouse documents;
    ' the order list's Akcije button for that order then offers no "Kreiraj račun".
    <Fact>
    Public Sub SellerOrderCardCountsItsServiceOrdersAndBills()
        Dim iA As Integer = NewArticle("Kabel", 10)
        Scalar("UPDATE ARTIKLI SET ART_SIFRA_KPD = '27.32.13' WHERE ART_ID = " & iA)
        G_Postavke_DB.FIN_HAVE_SELLER_ORDERS = True
        G_Postavke_LOCAL.SO_STATUS_ID_POCETNI = CInt(Scalar("SELECT MIN(SOS_ID) FROM SELLERORDER_STATUSES"))
        G_LicenceStruct.IS_Robno_Registered = True
        G_RM_POSTAVKE = New RM_Postavke
        NewTransferPaymentType()
        SetUpPremises()
        Dim iSO As Integer = 0, sKPD As String = "", lButtons As List(Of String) = Nothing, lMenu As List(Of String) = Nothing
        Dim iComp As Integer = NewCompany()
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    frm.AddArticleToGrid(iA, 2)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    WhileOpen(Of frm_FIN_SellerOrder)(AddressOf SaveAndClose, Sub() Press(frm, "btnSellerOrder"))
                    iSO = New FIN_Offer(CInt(frm.Text.Substring(4))).SO_ID
                End Using
                Dim oNalog As New SER_Nalog With {.TIP_ID = 2, .SO_ID = iSO, .USR_ID_CREATED = 1, .DATE_PRIJEM = Now}
                oNalog.Insert()
                Using frm As New frm_RM_PurchaseOrder
                    frm.Show()
                    frm.LoadData(New FIN_SellerOrder(iSO))
                    WhileOpen(Of frm_RM_PRIMKA_ORIG)(Sub(f)
                                                         sKPD = CStr(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdStavke").Rows(0).Cells("KPD").Value)
                                                         f.Close()
                                                     End Sub, Sub() Press(frm, "btnPrimka"))
                End Using
                WhileOpen(Of frm_FIN_SellerOrder)(Sub(f)
                                                      WhileOpen(Of frm_FIN_Bill_VP)(AddressOf SaveBill, Sub() WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c)
                                                                                                                                                  c.SelectOption(1)
                                                                                                                                                  c.StartActiveRowOption()
                                                                                                                                              End Sub, Sub() Press(f, "btnAkcije")))
                                                      lButtons = {"btnListRN", "btnSkladisniDokumenti", "btnRacuni"}.Select(Function(s) C(f, s).Text).ToList()
                                                      f.Close()
                                                  End Sub, Sub() ShowSellerOrderDetail(iSO))
                Using frm As New frm_FIN_SellerOrderList_Administration(New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"}, False)
                    frm.Show()
                    WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c)
                                                         lMenu = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(c, "grdItems").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("NAZIV").Value)).ToList()
                                                         c.Close()
                                                     End Sub, Sub() EntryFormsTests.ClickCell(C(frm, "grdItems").Controls.OfType(Of DataGridView)().First(), 0, "AKCIJA"))
                End Using
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal(New String() {"Izlaz bez snimanja promjena?"}, lShown.ToArray())
        Assert.Equal("27.32.13", sKPD)
        Assert.Equal(New List(Of String) From {"Radni nalozi (1)", "Skladišni dokumenti", "Računi vezani za nalog (1)"}, lButtons)
        Assert.Equal(New List(Of String) From {"Izmjeni status", "Odustani"}, lMenu)
    End Sub

    ' A seller order with a bill: the card's bills button (28 pixels high: one line) has room for "Računi vezani za nalog (1)"
    ' on that line, beside whatever room its status light (a blank placeholder image here) takes.
    <Fact>
    Public Sub SellerOrderCardHasRoomForItsBillCount()
        Dim iSO As Integer = CInt(Scalar("INSERT INTO SELLERORDERS (SO_BROJ, SO_LABEL, SO_USR_ID_CREATED, SO_DATE_DOCUMENT, SO_DATE_CREATED) VALUES (1, 'PN-" & Tag() & "', 1, NOW(), NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO BILLS (BL_LABEL, BL_DATE_DOCUMENT, BL_SO_ID) VALUES ('R-" & Tag() & "', NOW(), " & iSO & ")")
        Dim sText As String = "", iRoom As Integer = 0, iWidth As Integer = 0
        WhileOpen(Of frm_FIN_SellerOrder)(Sub(f)
                                              Dim btn As Button = Ctl(Of Button)(f, "btnRacuni")
                                              sText = btn.Text
                                              iRoom = btn.ClientSize.Width - btn.Padding.Horizontal - If(btn.Image IsNot Nothing AndAlso btn.TextImageRelation <> TextImageRelation.Overlay, btn.Image.Width, 0)
                                              iWidth = TextRenderer.MeasureText(sText, btn.Font).Width
                                              f.Close()
                                          End Sub, Sub() ShowSellerOrderDetail(iSO))
        Assert.Equal("Računi vezani za nalog (1)", sText)
        Assert.True(iWidth <= iRoom, iRoom & " px for " & iWidth)
    End Sub

    ''' <summary>Answers the advance card: the payment type is chosen; an advance of 0 is refused; 125.00 gross is entered
    ''' (net and tax worked out as on leaving the field) and saved.</summary>
    Private Shared Sub SaveAdvance(ByVal f As frm_FIN_Avans)
        WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(f, "btnListPaymentType"))
        Ctl(Of Control)(f, "txtTOTAL").Text = "0"
        Press(f, "btnSave")
        If f.ISChanged Then Throw New Exception("an advance of 0 was saved")
        Ctl(Of Control)(f, "txtTOTAL").Text = "125"
        f.CalculateAvans(False)
        SaveAndClose(f)
    End Sub

    ' An advance for the saved offer through the offer's own button: an amount of 0 is refused; 125.00 gross at
    ' 25 % is saved as an advance bill (type 2) of net 100.00 and tax 25.00 with its number, linked to the offer.
    <Fact>
    Public Sub AdvanceForAnOffer()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Utičnica", 40)
        Dim iComp As Integer = NewCompany()
        NewTransferPaymentType()
        SetUpPremises()
        G_Postavke_DB.DEFAULT_TAX_ID = 1
        G_Postavke_DB.DEFAULT_TAX = 25
        Dim iOffer As Integer = 0, iAdvances As Integer = 0
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    frm.AddArticleToGrid(iA, 2)
                    frm.AddArticleToGrid(iB, 1)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    iOffer = CInt(frm.Text.Substring(4))
                    iAdvances = WhileOpen(Of frm_FIN_Avans)(AddressOf SaveAdvance, Sub() Press(frm, "btnAvans"))
                End Using
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(1, iAdvances)
        Dim oOffer As New FIN_Offer(iOffer)
        Assert.True(oOffer.AVANS_ID > 0)
        Dim oAdvance As New FIN_Bill(oOffer.AVANS_ID)
        Assert.Equal(2, oAdvance.BILL_TYPE_ID)
        Assert.Equal(oOffer.AVANS_BROJ, oAdvance.BROJRACUNA)
        Assert.NotEqual("", oAdvance.BROJRACUNA)
        Assert.Equal(iComp, oAdvance.COMPANY_ID)
        Assert.Equal(100.0, oAdvance.PRICE)
        Assert.Equal(25.0, oAdvance.PDV)
    End Sub

    ' A retail bill of 2 × 12.50 and 1 × 50.00 entered as the article list enters them: without a payment type it is
    ' refused; with the transfer type chosen from its list it is saved with its number and read back with its totals
    ' (net 60.00, tax 15.00).
    <Fact>
    Public Sub RetailBillIsSavedWithItsTotals()
        Dim iA As Integer = NewArticle("Žarulja", 10), iB As Integer = NewArticle("Grlo", 40)
        NewTransferPaymentType()
        SetUpPremises()
        Dim iBill As Integer = 0, bRefused As Boolean = False
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iA, 2)
                    frm.AddArticle(iB, 1)
                    Press(frm, "btnSave")
                    bRefused = Not frm.ISChanged
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iBill = frm.m_Bill.ID
                End Using
            End Sub)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.True(bRefused)
        Assert.True(iBill > 0)
        Dim oBill As New FIN_Bill(iBill)
        Assert.NotEqual("", oBill.BROJRACUNA)
        Assert.Equal("Virman", oBill.PAYMENT_TYPE)
        Assert.Equal(2, oBill.dtArticals.Rows.Count)
        Assert.Equal(60.0, oBill.PRICE)
        Assert.Equal(15.0, oBill.PDV)
    End Sub

    ' With "Prijava djelatnika pri zatvaranju računa" on, closing a retail bill asks for the user's code: a wrong code
    ' is refused ("Neispravna šifra!"), the code of a second user closes the bill, which is stored with that user.
    <Fact>
    Public Sub RetailBillClosedWithTheUsersCodeIsStoredWithThatUser()
        Dim iA As Integer = NewArticle("Žarulja", 10)
        NewTransferPaymentType()
        SetUpPremises()
        varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True
        Dim sCode As String = Tag()
        Dim iUser As Integer = CInt(Scalar("INSERT INTO USERS (USER_NAME, USR_SIFRA, USR_OIB, USER_ACTIVE, USR_IS_ACTIVE, USR_CAN_ADMINISTRATE_BILLS) VALUES ('blag" & sCode & "', '" & sCode & "', '69435151530', 1, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim iBill As Integer = 0, iAsked As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iA, 1)
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                    iAsked = WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned("x" & sCode), Sub() Press(frm, "btnSave"))
                    iAsked += WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned(sCode), Sub() Press(frm, "btnSave"))
                    If frm.ISChanged Then iBill = frm.m_Bill.ID
                End Using
            End Sub)
        Assert.Equal(New String() {"Neispravna šifra!"}, lShown.ToArray())
        Assert.Equal(2, iAsked)
        Assert.True(iBill > 0)
        Assert.Equal(iUser, New FIN_Bill(iBill).USR_ID_FACTURED)
    End Sub

    ' A retail bill card from an offer of two lines (the offer's Račun), closed with the user's code: a wrong code stops
    ' the first Spremi; the next, with the right code, stores the bill and the card shows it as stored (its number,
    ' Za platiti the stored total, its two lines), with no message.
    <Fact>
    Public Sub RetailBillFromAnOfferSavedAfterAWrongUsersCodeShowsTheStoredBill()
        Dim iA As Integer = NewArticle("Kava", 10), iB As Integer = NewArticle("Čaj", 16)
        NewTransferPaymentType()
        SetUpPremises()
        G_LicenceStruct.IS_Maloprodaja_Registered = True
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        Dim sCode As String = Tag()
        Scalar("INSERT INTO USERS (USER_NAME, USR_SIFRA, USR_OIB, USER_ACTIVE, USR_IS_ACTIVE, USR_CAN_ADMINISTRATE_BILLS) VALUES ('blag" & sCode & "', '" & sCode & "', '69435151530', 1, 1, 1)")
        Dim iBill As Integer = 0, sTitle As String = "", sTotal As String = "", lLines As List(Of String) = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER)
                    frm.AddArticleToGrid(iA, 1)
                    frm.AddArticleToGrid(iB, 1)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True
                    ' The card is driven as a user does, a moment after it opens and after the refused code's box: the
                    ' card's own work in between (its add row put back into edit) runs first.
                    WhileOpen(Of frm_FIN_Bill_MP)(Sub(f) Later(Sub()
                                                                   WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(f, "btnListPaymentType"))
                                                                   WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned("x" & sCode), Sub() Press(f, "btnSave"))
                                                                   Later(Sub()
                                                                             WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned(sCode), Sub() Press(f, "btnSave"))
                                                                             iBill = f.m_Bill.ID
                                                                             sTitle = C(f, "lblTitle").Text
                                                                             sTotal = C(f, "lblTotal").Text
                                                                             lLines = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdStavke").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("NAZIV").Value) & " " & r.Cells("QUANTITY").Text).ToList()
                                                                             f.Close()
                                                                         End Sub)
                                                               End Sub), Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Equal(New String() {"Neispravna šifra!"}, lShown.ToArray())
        Assert.True(iBill > 0)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal("Račun broj:" & oBill.BROJRACUNA, sTitle)
        Assert.Equal(DoubleToString(oBill.PRICE + oBill.PDV), sTotal)
        Assert.Equal(New List(Of String) From {"Kava 1.00", "Čaj 1.00"}, lLines)
    End Sub

    ' A retail bill card opened from an offer of two lines (the offer's Račun), without the articles' value list, puts
    ' the cursor on its add row once: left idle for a second it changes none of its lines (no cell update comes).
    <Fact>
    Public Sub RetailBillFromAnOfferStaysStillWhenIdle()
        Dim iA As Integer = NewArticle("Kava", 10), iB As Integer = NewArticle("Čaj", 16)
        SetUpPremises()
        G_LicenceStruct.IS_Maloprodaja_Registered = True
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        Dim iUpdates As Integer = 0, iLines As Integer = 0
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Offer(0)
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           frm.AddArticleToGrid(iA, 1)
                           frm.AddArticleToGrid(iB, 1)
                           frm.Recalculate()
                           Press(frm, "btnSave")
                           WhileOpen(Of frm_FIN_Bill_MP)(Sub(f)
                                                             Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdStavke")
                                                             Later(Sub()
                                                                       AddHandler grd.AfterCellUpdate, Sub(s, e) iUpdates += 1
                                                                       Later(Sub()
                                                                                 iLines = grd.Rows.Count
                                                                                 f.Close()
                                                                             End Sub)
                                                                   End Sub)
                                                         End Sub, Sub() Press(frm, "btnBill"))
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal(0, iUpdates)
        Assert.Equal(2, iLines)
    End Sub

    ' With bills issued together with their delivery note (FIN_HAVE_RACUN_OTPREMNICA) the offer's bill button opens the
    ' bill-and-delivery-note card: saved with the warehouse of the wholesale settings, the bill carries the offer's two
    ' items and totals (net 60.00, tax 15.00).
    <Fact>
    Public Sub OfferBilledWithDeliveryNote()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Utičnica", 40)
        Dim iComp As Integer = NewCompany()
        NewTransferPaymentType()
        SetUpPremises()
        G_Postavke_DB.FIN_HAVE_RACUN_OTPREMNICA = True
        Dim iOffer As Integer = 0, iBills As Integer = 0
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    frm.AddArticleToGrid(iA, 2)
                    frm.AddArticleToGrid(iB, 1)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    iOffer = CInt(frm.Text.Substring(4))
                    iBills = WhileOpen(Of frm_FIN_Bill_VP_Otpremnica_BS)(AddressOf SaveBill, Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iBills)
        Dim oBill As New FIN_Bill(New FIN_Offer(iOffer).BILL_ID)
        Assert.True(oBill.ID > 0)
        Assert.NotEqual("", oBill.BROJRACUNA)
        Assert.Equal(G_VP_SKLADISTE.ID, oBill.SKLADISTE_ID)
        Assert.Equal(iComp, oBill.COMPANY_ID)
        Assert.Equal(2, oBill.dtArticals.Rows.Count)
        Assert.Equal(60.0, oBill.PRICE)
        Assert.Equal(15.0, oBill.PDV)
    End Sub

    ' The saved offer is previewed through its own button (frm_Report, FIN_ISPIS_Ponuda) and then billed: the wholesale
    ' bill card, saved, is previewed through its button too (FIN_ISPIS_Racun, VP layout). Each PDF holds the document's
    ' number, its two articles and the customer; the offer's total (OFF_TOTAL_MPC) is 60.00 net with its 15.00 VAT.
    <Fact>
    Public Sub OfferAndItsWholesaleBillArePrinted()
        Dim sA As String = "Kabel " & Tag(), sB As String = "Utikac " & Tag(), sKupac As String = "Kupac " & Tag()
        Dim iA As Integer = NewArticle(sA, 10), iB As Integer = NewArticle(sB, 40)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('" & sKupac & "'); SELECT LAST_INSERT_ID()"))
        NewTransferPaymentType()
        SetUpPremises()
        Dim iOffer As Integer = 0, sOfferPdf As String = "", sBillPdf As String = ""
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = sKupac})
                    frm.AddArticleToGrid(iA, 2)
                    frm.AddArticleToGrid(iB, 1)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    iOffer = CInt(frm.Text.Substring(4))
                    Assert.Equal(1, WhileOpen(Of frm_Report)(Sub(f)
                                                                 sOfferPdf = PdfText(f)
                                                                 f.Close()
                                                             End Sub, Sub() Press(frm, "btnPrintPreview")))
                    Assert.Equal(1, WhileOpen(Of frm_FIN_Bill_VP)(
                        Sub(f)
                            WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(f, "btnListPaymentType"))
                            Press(f, "btnSave")
                            If Not f.ISChanged Then Throw New Exception("the bill was not saved")
                            Assert.Equal(1, WhileOpen(Of frm_Report)(Sub(r)
                                                                         sBillPdf = PdfText(r)
                                                                         r.Close()
                                                                     End Sub, Sub() Press(f, "btnPrintPreview")))
                            Press(f, "btnClose")
                        End Sub, Sub() Press(frm, "btnBill")))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Dim oOffer As New FIN_Offer(iOffer)
        Assert.StartsWith("%PDF", sOfferPdf)
        Assert.Contains(oOffer.OFFER_LABEL, sOfferPdf)
        Assert.Contains(sA, sOfferPdf)
        Assert.Contains(sB, sOfferPdf)
        Assert.Contains(sKupac, sOfferPdf)
        Assert.Matches("\(OFF_TOTAL_MPC\) Tj ET\s*BT [^(]*\(75\)", sOfferPdf)
        Assert.True(oOffer.BILL_ID > 0)
        Assert.StartsWith("%PDF", sBillPdf)
        Assert.Contains(New FIN_Bill(oOffer.BILL_ID).BROJRACUNA, sBillPdf)
        Assert.Contains(sA, sBillPdf)
        Assert.Contains(sB, sBillPdf)
        Assert.Contains(sKupac, sBillPdf)
    End Sub

    ' A saved retail bill of a customer printed as its transfer to wholesale (FIN_ISPIS_PRIJNOS_VELEPRODAJA, as the
    ' retail bill card prints it): the report's settings source (dtPostavkeRacun) holds the settings row.
    <Fact>
    Public Sub WholesaleTransferPrintHoldsTheSettings()
        Dim iA As Integer = NewArticle("Kabel " & Tag(), 10)
        NewTransferPaymentType()
        SetUpPremises()
        Dim iBill As Integer = 0
        Assert.Empty(MessagesOf(Sub() iBill = SavedRetailBill(iA, 1)))
        Scalar("UPDATE BILLS SET BL_COMPANY_ID = " & NewCompany() & " WHERE BL_ID = " & iBill)
        Using oRep As New frm_Report
            Dim bOK As Boolean = False
            Assert.Empty(MessagesOf(Sub() bOK = oRep.FIN_ISPIS_PRIJNOS_VELEPRODAJA(oRep.rptViewer.LocalReport, New FIN_Bill(iBill))))
            Assert.True(bOK)
            Assert.Contains("(dtPostavkeRacun \(1\))", PdfText(oRep))
        End Using
    End Sub

    ' A saved bill printed in English (FIN_ISPIS_Racun_VP, English flag) carries the foreign-language fixed description
    ' of the settings (BILL_FIX_DESC), not the domestic one.
    <Fact>
    Public Sub EnglishBillCarriesTheForeignDescription()
        Dim sTag As String = Tag()
        Dim iA As Integer = NewArticle("Kabel " & sTag, 10)
        NewTransferPaymentType()
        SetUpPremises()
        Dim iBill As Integer = 0
        Assert.Empty(MessagesOf(Sub() iBill = SavedRetailBill(iA, 1)))
        G_Postavke_DB.BILL_DESCRIPTION = "Domaci opis " & sTag
        G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR = "Foreign text " & sTag
        Using oRep As New frm_Report
            Dim bOK As Boolean = False
            Assert.Empty(MessagesOf(Sub() bOK = oRep.FIN_ISPIS_Racun_VP(oRep.rptViewer.LocalReport, New FIN_Bill(iBill), False, False, True)))
            Assert.True(bOK)
            Assert.Matches("\(BILL_FIX_DESC\) Tj ET\s*BT [^(]*\(Foreign text " & sTag & "\)", PdfText(oRep))
        End Using
    End Sub

    ''' <summary>Runs oStep, answering the save dialog it opens with sPath (the file name typed in, Save clicked).</summary>
    Private Shared Sub SavingFile(ByVal sPath As String, ByVal oStep As Action)
        Dim bPicked As Boolean = False
        WhileOpen(Of Form)(
            Sub(f)
                If Not TypeOf f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f) Is FileDialog Then Exit Sub
                AllControls(f).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = sPath
                AllControls(f).OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                bPicked = True
            End Sub, oStep)
        Assert.True(bPicked, "no file dialog")
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ' A retail bill of two articles saved through its card is found in the bill list administration by its number,
    ' opened from the list (btnDetail: the retail bill card with the saved bill) and previewed there (frm_Report, MP
    ' layout): the PDF holds the number, both articles and the buyer. The narrowed list is exported to Excel through
    ' the save dialog: the workbook holds the bill's number.
    <Fact>
    Public Sub RetailBillOpenedFromTheBillListIsPrintedAndTheListExported()
        Dim sA As String = "Zarulja " & Tag(), sB As String = "Grlo " & Tag()
        Dim iA As Integer = NewArticle(sA, 10), iB As Integer = NewArticle(sB, 40)
        Dim sKupac As String = "Kupac " & Tag()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, OIB, ADDRES_STREET) VALUES ('" & sKupac & "', '12345678903', 'Ilica 1'); SELECT LAST_INSERT_ID()"))
        NewTransferPaymentType()
        SetUpPremises()
        Dim iBill As Integer = 0, iOpened As Integer = 0, sPdf As String = "", iOpenedId As Integer = 0, iPrinted As Integer = 0
        Dim lListed As List(Of Integer) = Nothing
        Dim sXls As String = Path.Combine(Path.GetTempPath(), "racuni_" & Tag() & ".xls")
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iA, 2)
                    frm.AddArticle(iB, 1)
                    ' The buyer as the company picker sets it (the list is searched by the buyer's name).
                    frm.m_Bill.COMPANY_ID = iComp
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iBill = frm.m_Bill.ID
                End Using
                If iBill = 0 Then Exit Sub
                Dim oFilter As New BASE_FILTER With {.DateFrom = Today.AddDays(-1), .DateTo = Today.AddDays(2)}
                Using frm As New frm_FIN_BillList_Administration(oFilter, False)
                    frm.Show()
                    ' The search text (the buyer's name) narrows the list to this bill.
                    Ctl(Of Control)(frm, "txtFind").Text = sKupac
                    frm.btnFind_Click(Nothing, Nothing)
                    Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdItems")
                    lListed = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CInt(r.Cells("BL_ID").Value)).ToList()
                    grd.ActiveRow = grd.Rows(0)
                    iOpened = WhileOpen(Of frm_FIN_Bill_MP)(
                        Sub(f)
                            iOpenedId = f.m_Bill.ID
                            iPrinted = WhileOpen(Of frm_Report)(Sub(r)
                                                                    sPdf = PdfText(r)
                                                                    r.Close()
                                                                End Sub, Sub() Press(f, "btnPrintPreview"))
                            f.Close()
                        End Sub, Sub() Press(frm, "btnDetail"))
                    SavingFile(sXls, Sub() Press(frm, "btnExportExcel"))
                End Using
            End Sub)
        Assert.True(iBill > 0)
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal(New List(Of Integer) From {iBill}, lListed)
        Assert.Equal(1, iPrinted)
        Assert.Equal(1, iOpened)
        Assert.Equal(iBill, iOpenedId)
        Dim sBroj As String = New FIN_Bill(iBill).BROJRACUNA
        Assert.StartsWith("%PDF", sPdf)
        Assert.Contains(sBroj, sPdf)
        Assert.Contains(sA, sPdf)
        Assert.Contains(sB, sPdf)
        Assert.Contains(sKupac, sPdf)
        ' The workbook read back with ClosedXML (the library the Excel stand-in writes with), late bound.
        Dim lCells As New List(Of String)
        Try
            Using oFile As FileStream = File.OpenRead(sXls)
                Dim oBook As Object = Activator.CreateInstance(Type.GetType("ClosedXML.Excel.XLWorkbook, ClosedXML", True), oFile)
                For Each oCell As Object In oBook.Worksheet(1).CellsUsed()
                    lCells.Add(CStr(oCell.GetString()))
                Next
                oBook.Dispose()
            End Using
        Finally
            File.Delete(sXls)
        End Try
        Assert.Contains(sBroj, lCells)
        Assert.Contains(lCells, Function(c) c.StartsWith("Traži:") AndAlso c.Contains(sKupac))
    End Sub

    ''' <summary>Runs oStep half a second later, from the message loop, as a user's next click comes.</summary>
    Private Shared Sub Later(ByVal oStep As Action)
        Dim oTimer As New Timer With {.Interval = 500}
        AddHandler oTimer.Tick, Sub()
                                    oTimer.Dispose()
                                    oStep()
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Answers the payment-type picker with the type named sName.</summary>
    Private Shared Function PickPayment(ByVal sName As String) As Action(Of DRATATO.frm_BASE_PaymentTypeista)
        Return Sub(f)
                   Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
                   grd.ActiveRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("PAY_NAME").Value) = sName)
                   Press(f, "btnOK")
               End Sub
    End Function

    ' A retail bill of 75.00 paid by a split payment type (PAY_OPEN_MULTYPAY_FORM): saving opens the split card
    ' (frm_FIN_PaymentTypeMulty); 50.00 by transfer alone is refused (25.00 unallotted, the card stays); with the
    ' rest in cash the split is taken and the bill is saved with both parts.
    <Fact>
    Public Sub RetailBillPaidBySplitPaymentTypes()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Grlo", 40)
        NewTransferPaymentType()
        Dim sSplit As String = "Kombinirano " & Tag(), sCash As String = "Gotovina " & Tag()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE, PAY_OPEN_MULTYPAY_FORM) VALUES ('" & sSplit & "', 0, 3, 1, 1), ('" & sCash & "', 0, 1, 1, 0)")
        SetUpPremises()
        Dim iBill As Integer = 0, iSplits As Integer = 0, bRefused As Boolean = False
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iA, 2)
                    frm.AddArticle(iB, 1)
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(PickPayment(sSplit), Sub() Press(frm, "btnListPaymentType"))
                    iSplits = WhileOpen(Of frm_FIN_PaymentTypeMulty)(
                        Sub(f)
                            WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(PickPayment("Virman"), Sub() Press(f, "btnNP1"))
                            Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(f, "neIznos1").Value = 50.0
                            Press(f, "btnOK")
                            bRefused = f.Visible AndAlso f.DialogResult = DialogResult.None
                            WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(PickPayment(sCash), Sub() Press(f, "btnNP2"))
                            Press(f, "btnOK")
                        End Sub, Sub() Press(frm, "btnSave"))
                    If frm.ISChanged Then iBill = frm.m_Bill.ID
                End Using
            End Sub)
        Assert.Equal(1, iSplits)
        Assert.True(bRefused)
        Assert.True(iBill > 0)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal(75.0, oBill.PRICE + oBill.PDV)
        Assert.Equal("Virman", GetPaymentTypeNameByID(oBill.BL_NP1_ID))
        Assert.Equal(50.0, oBill.BL_TOTAL1)
        Assert.Equal(sCash, GetPaymentTypeNameByID(oBill.BL_NP2_ID))
        Assert.Equal(25.0, oBill.BL_TOTAL2)
        Assert.Equal(0.0, oBill.BL_TOTAL3)
        ' The one box: the refusal of the unallotted 25.00.
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
    End Sub

    ' A retail bill of an article carrying the special tax on motor vehicles, paid by a split payment type: Spremi asks
    ' whether to stop closing and enter the special tax; answered Yes, the special-tax card opens and the closing stops
    ' there: the split card does not open and the bill is not saved.
    <Fact>
    Public Sub RetailBillClosingStoppedForTheSpecialTaxGoesNoFurther()
        Dim iA As Integer = NewArticle("Motocikl", 1000)
        Scalar("UPDATE ARTIKLI SET ART_PP_IZNOS = 100 WHERE ART_ID = " & iA)
        Dim sSplit As String = "Kombinirano " & Tag()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE, PAY_OPEN_MULTYPAY_FORM) VALUES ('" & sSplit & "', 0, 3, 1, 1)")
        G_PAYMENT_TYPES = Nothing
        SetUpPremises()
        Dim iSpecialTax As Integer = 0, iSplits As Integer = 0, bSaved As Boolean = True
        Dim lShown As List(Of String) = BillsAdvancesProjectsTests.Answered(
            "Postiji artikli na koje bi trebalo obračunati posebni porez." & vbCrLf & "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?",
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iA, 1)
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(PickPayment(sSplit), Sub() Press(frm, "btnListPaymentType"))
                    iSplits = WhileOpen(Of frm_FIN_PaymentTypeMulty)(Sub(f) f.Close(),
                                                                     Sub() iSpecialTax = WhileOpen(Of frm_FIN_PP_BILL)(Sub(f) f.Close(), Sub() Press(frm, "btnSave")))
                    bSaved = frm.ISChanged
                End Using
            End Sub)
        Assert.Equal(1, iSpecialTax)
        Assert.Equal(0, iSplits)
        Assert.False(bSaved)
    End Sub
    ''' <summary>Answers the case list: finds sFind and takes the first case found.</summary>
    Friend Shared Function PickCase(ByVal sFind As String) As Action(Of DRATATO.frm_ITEM_LIST_FIND)
        Return Sub(f)
                   Ctl(Of TextBox)(f, "txtFind").Text = sFind
                   Press(f, "btnFind")
                   Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
                   grd.ActiveRow = grd.Rows(0)
                   Press(f, "btnChose")
               End Sub
    End Function

    ' A case of the collections program (setting EXTERN_CASE_BLUE: here this database, which holds 009's rates and
    ' holidays) imported into a retail bill through the bill's import button: a claim of 1000.00 and a cost of 100.00
    ' (no tax), both due 27.6.2025 and closed 30.9.2025, and a payment (no line). Without the fixed-code articles
    ' (CB_TRAZ, CB_TROS_0, CB_TROS_PDV, CB_KAM) the import is refused and adds nothing; with them the bill gets the
    ' claim, the cost and one interest line computed by 009 at the statutory rates for companies (11.15 % to 30.6.,
    ' 10.15 % from 1.7.; from the day after the due date to the closing date): 26.50 + 2.65 = 29.15; the case's
    ' party becomes the buyer; the bill is saved with the three lines.
    <Fact>
    Public Sub CaseImportedIntoRetailBillWithItsInterest()
        Dim sTag As String = Tag(), sOIB As String = "9" & CStr(DateTime.Now.Ticks Mod 10000000000L).PadLeft(10, "0"c)
        Dim iStr As Integer = CInt(Scalar("INSERT INTO KAM_STRANKE (STR_SIFRA, STR_NAZIV, STR_ADRESA, STR_ZIP, STR_MJESTO, STR_OIB, STR_IS_FIRMA) VALUES ('" & sTag & "', 'Dužnik " & sTag & " d.o.o.', 'Ilica 1', '10000', 'Zagreb', '" & sOIB & "', 1); SELECT LAST_INSERT_ID()"))
        Dim iCase As Integer = CInt(Scalar("INSERT INTO BC_PREDMETI (PRED_BROJ, PRED_NAZIV, PRED_STR_ID) VALUES ('P-" & sTag & "', 'Naplata', " & iStr & "); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO BC_PREDMET_STAVKE (PRED_ID, TIP, TRAZ_NAZIV, TRAZ_DATUM, TRAZ_DATUM_VALUTA, TRAZ_DATUM_ZATVARANJA, TRAZ_SALDO, TAX_VALUE) VALUES " &
               "(" & iCase & ", 1, 'R-1/2025', '2025-06-12', '2025-06-27', '2025-09-30', 1000, 0), (" & iCase & ", 2, 'Pristojba', '2025-06-12', '2025-06-27', '2025-09-30', 100, 0), " &
               "(" & iCase & ", 4, 'Uplata', '2025-08-01', '2025-08-01', '2025-08-01', 200, 0)")
        NewTransferPaymentType()
        SetUpPremises()
        G_Postavke_LOCAL.EXTERN_CASE_BLUE = G_ConString
        G_Postavke_LOCAL.ConnectionString = G_ConString
        Dim iLinesRefused As Integer = -1, iLines As Integer = 0, iBill As Integer = 0, sBuyer As String = ""
        Dim lImport As Action(Of frm_FIN_Bill_MP) =
            Sub(frm) WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c)
                                                          c.SelectOption(2)
                                                          c.StartActiveRowOption()
                                                      End Sub,
                                                      Sub() WhileOpen(Of DRATATO.frm_ITEM_LIST_FIND)(PickCase("P-" & sTag), Sub() Press(frm, "btnAutoImport")))
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    lImport(frm)
                    iLinesRefused = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows.Count
                    For Each s As String In {"CB_TRAZ", "CB_TROS_0", "CB_TROS_PDV", "CB_KAM"}
                        Dim o As New FIN_Artical With {.NAZIV = s, .SIFRA = s, .MJERA = "kom", .TAXES_ID = 4, .IS_USLUGA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
                        o.Insert()
                    Next
                    lImport(frm)
                    iLines = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows.Count
                    sBuyer = Ctl(Of Control)(frm, "lblCompany").Text
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iBill = frm.m_Bill.ID
                End Using
            End Sub)
        Assert.Equal(New String() {"Nije postavljen artikal za tražbine (šifra'CB_TRAZ')!" & vbNewLine &
                                   "Nije postavljen artikal za trroškove koji su oslobiđeni PDV-a (šifra'CB_TROS_0')!" & vbNewLine &
                                   "Nije postavljen artikal za trroškove (šifra'CB_TROS_PDV')!" & vbNewLine &
                                   "Nije postavljen artikal za kamate (šifra'CB_KAM')!"}, lShown.ToArray())
        Assert.Equal(0, iLinesRefused)
        Assert.Equal(3, iLines)
        Assert.Equal("Dužnik " & sTag & " d.o.o.", sBuyer)
        Assert.True(iBill > 0)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal(CInt(Scalar("SELECT COMPANY_ID FROM COMPANY WHERE OIB = '" & sOIB & "'")), oBill.COMPANY_ID)
        Dim lRows = oBill.dtArticals.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ART_SIFRA")) & " " & CDbl(r("TOTAL")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).ToArray()
        Assert.Equal(New String() {"CB_TRAZ 1000.00", "CB_TROS_0 100.00", "CB_KAM 29.15"}, lRows)
        Assert.Equal(1129.15, oBill.PRICE)
        Assert.Equal(0.0, oBill.PDV)
    End Sub

    ''' <summary>Opens the retail bill's case list as its import opens it (Uvoz, the cases option) and answers it with oAnswer.</summary>
    Private Shared Sub WithCaseList(ByVal oAnswer As Action(Of DRATATO.frm_ITEM_LIST_FIND))
        SetUpPremises()
        Dim iLists As Integer
        MessagesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c)
                                                         c.SelectOption(2)
                                                         c.StartActiveRowOption()
                                                     End Sub,
                                                     Sub() iLists = WhileOpen(Of DRATATO.frm_ITEM_LIST_FIND)(oAnswer, Sub() Press(frm, "btnAutoImport")))
                End Using
            End Sub)
        Assert.Equal(1, iLists)
    End Sub

    ' The case list of the retail bill's import with the collections program's database apart from this one
    ' (EXTERN_CASE_BLUE another database, as the case's lines and interest are read from it): a case of that
    ' database is found by its number.
    <Fact>
    Public Sub CaseListSearchesTheCollectionsDatabase()
        Dim sTag As String = Tag()
        Dim sCases As String = StartDatabase.NewDatabase("cases_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Using oConn As New SqlClient.SqlConnection(sCases)
            oConn.Open()
            Using oCmd As New SqlClient.SqlCommand("INSERT INTO KAM_STRANKE (STR_SIFRA, STR_NAZIV, STR_IS_FIRMA) VALUES (@s, @n, 1); " &
                                                   "INSERT INTO BC_PREDMETI (PRED_BROJ, PRED_NAZIV, PRED_STR_ID) VALUES (@b, 'Naplata', LAST_INSERT_ID())", oConn)
                oCmd.Parameters.AddWithValue("@s", sTag)
                oCmd.Parameters.AddWithValue("@n", "Dužnik " & sTag)
                oCmd.Parameters.AddWithValue("@b", "P-" & sTag)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
        G_Postavke_LOCAL.EXTERN_CASE_BLUE = sCases
        Dim lFound As New List(Of String)
        WithCaseList(Sub(f)
                         Ctl(Of TextBox)(f, "txtFind").Text = "P-" & sTag
                         Press(f, "btnFind")
                         For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems").Rows
                             lFound.Add(CStr(r.Cells("PREDMET").Value))
                         Next
                         Press(f, "btnCancel")
                     End Sub)
        Assert.Equal({"P-" & sTag & " Naplata"}, lFound)
    End Sub

    ' The same case list as the bill opens it (about 0.8 of the bill's width): Odaberi and Odustani lie inside the
    ' list's window, at its right edge.
    <Fact>
    Public Sub CaseListShowsItsButtons()
        G_Postavke_LOCAL.EXTERN_CASE_BLUE = G_ConString
        Dim lOut As New List(Of String)
        WithCaseList(Sub(f)
                         For Each sButton As String In {"btnChose", "btnCancel"}
                             Dim b As Control = C(f, sButton)
                             Dim r As Drawing.Rectangle = f.RectangleToClient(b.Parent.RectangleToScreen(b.Bounds))
                             If r.Right > f.ClientSize.Width OrElse r.Left < f.ClientSize.Width - 250 Then lOut.Add(sButton & " " & r.ToString & " of " & f.ClientSize.Width)
                         Next
                         Press(f, "btnCancel")
                     End Sub)
        Assert.Empty(lOut)
    End Sub

    ' The retail bill's import from another PRODUX (Uvoz, option 3; EXTERN_PRODUX and EXTERN_TELRAVO set to that program's
    ' database): its offer is found in its own list by number; the offer's partner, its project's label and its line
    ' come in (the article, unknown here, made from the offer's data: 2 × 50.00 at 25 %); the bill closed, that project
    ' gets the bill's income (net 80.00, tax 20.00) and the status its database gives a billed project.
    <Fact>
    Public Sub RetailBillTakesAnotherProduxsOfferAndBillsItsProject()
        Dim sTag As String = Tag()
        Dim sOther As String = StartDatabase.NewDatabase("produx_" & sTag)
        Dim Other = Function(sSql As String) As Object
                        Using oConn As New SqlClient.SqlConnection(sOther)
                            oConn.Open()
                            Using oCmd As New SqlClient.SqlCommand(sSql, oConn)
                                oCmd.Parameters.AddWithValue("@t", sTag)
                                Return oCmd.ExecuteScalar()
                            End Using
                        End Using
                    End Function
        Other("INSERT INTO COMPANY (CompanyName, OIB, ADDRES_STREET, ADDRESS_CITY) VALUES (CONCAT('Naručitelj ', @t), '94577403194', 'Riva 2', 'Split');" &
              "INSERT INTO ARTIKLI (ART_NAZIV, ART_SIFRA, ART_MJERA, ART_TAXES_ID, ART_PRICE, ART_MPC, ART_IS_ROBA, ART_DOBAVLJAC_ID, ART_PROIZVODJAC_ID, ART_UVOZNIK_ID)" &
              " SELECT CONCAT('Klupa ', @t), CONCAT('K-', @t), 'kom', 1, 40, 50, 1, COMPANY_ID, COMPANY_ID, COMPANY_ID FROM COMPANY WHERE OIB = '94577403194';" &
              "INSERT INTO OFFERS (OFF_LABEL, OFF_NAME, OFF_COMPANY_ID) SELECT CONCAT('P-', @t), 'Klupe', COMPANY_ID FROM COMPANY WHERE OIB = '94577403194';" &
              "INSERT INTO OFFERS_ARTIKLI (OA_OFF_ID, OA_ART_ID, OA_ART_OPIS, OA_COUNT, OA_PRICE, OA_TAX_ID, OA_MPC, OA_MPC_WITH_DISCOUNT) SELECT OFF_ID, ART_ID, ART_NAZIV, 2, 40, 1, 50, 50 FROM OFFERS, ARTIKLI;" &
              "INSERT INTO PROJECTS (PROJ_NAZIV, PROJ_LABEL, PROJ_OFFER_ID) SELECT 'Park', CONCAT('PR-', @t), OFF_ID FROM OFFERS;" &
              "UPDATE DB_SETTINGS SET PRO_DEFAULT_FACTURED_STATUS_ID = 5, PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION = 1")
        G_Postavke_LOCAL.EXTERN_PRODUX = sOther
        G_Postavke_LOCAL.EXTERN_TELRAVO = sOther
        NewTransferPaymentType()
        SetUpPremises()
        Dim iBill As Integer = 0, sLines As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c)
                                                         c.SelectOption(3)
                                                         c.StartActiveRowOption()
                                                     End Sub,
                                                     Sub() WhileOpen(Of DRATATO.frm_ITEM_LIST_FIND)(Sub(f)
                                                                                                      Ctl(Of TextBox)(f, "txtFind").Text = "P-" & sTag
                                                                                                      Press(f, "btnFind")
                                                                                                      Assert.Equal(1, Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems").Rows.Count)
                                                                                                      Press(f, "btnChose")
                                                                                                  End Sub, Sub() Press(frm, "btnAutoImport")))
                    sLines = String.Join(",", Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) r.Cells("CODE").Text & " " & r.Cells("QUANTITY").Text & " " & r.Cells("MPC").Text))
                    WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iBill = frm.m_Bill.ID
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("K-" & sTag & " 2.00 50.00", sLines)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal("Naručitelj " & sTag, oBill.COMPANY_NAME)
        Assert.Equal("Projekt: PR-" & sTag, oBill.DESCRIPTION)
        Assert.Equal(80.0, oBill.PRICE)
        Assert.Equal(20.0, oBill.PDV)
        Assert.Equal("Račun: " & oBill.BROJRACUNA & " 80.0000 20.0000 5", Other("SELECT CONCAT_WS(' ', i.PTI_NAME, i.PTI_PRICE_NETTO, i.PTI_PRICE_TAX, p.PROJ_STATUS_ID) FROM PROJECTTASKINCOME i JOIN PROJECTS p ON p.PROJ_ID = i.PTI_PROJ_ID"))
    End Sub

    ''' <summary>Builds stubs/sName and starts it on iPort of 127.0.0.1 with journal sJournal (its first line: on air).</summary>
    Private Shared Function StartStandIn(ByVal sName As String, ByVal iPort As Integer, ByVal sJournal As String) As Process
        Dim sOut As String = Path.Combine(Path.GetTempPath(), sName & "_" & Tag())
        Using pBuild As Process = Process.Start(New ProcessStartInfo("dotnet", "build """ & Path.Combine(StartDatabase.Root(), "stubs", sName, sName & ".csproj") & """ -o """ & sOut & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            pBuild.StandardOutput.ReadToEnd()
            Assert.True(pBuild.WaitForExit(300000), sName & " not built")
        End Using
        Dim p As Process = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(sOut, sName & ".dll") & """ " & iPort & " """ & sJournal & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
        Return p
    End Function

    ' A retail bill to a company paid by transfer is sent as an e-invoice from its card (btn_eRacun; intermediary 5,
    ' test mode; the local setting of its address points at its stand-in stubs/EracunService). With an article lacking its product
    ' classification (KPD) the send is refused and nothing goes out; with the code set, the bill reopened from the
    ' database is sent: the stand-in receives the UBL invoice with the bill's number and both OIBs, and the bill keeps
    ' the intermediary's document id; the bill list's status refresh (btnAlati) then stores its status, sent.
    <Fact>
    Public Sub RetailBillIsSentAsEInvoice()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Utičnica", 40)
        Scalar("UPDATE ARTIKLI SET ART_SIFRA_KPD = '27.32.13' WHERE ART_ID = " & iA)
        Dim sKupac As String = "Kupac " & Tag()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, OIB, ADDRES_STREET, ADDRESS_CITY, ADDRES_POSTALCODE) VALUES ('" & sKupac & "', '69435151530', 'Ilica 1', 'Zagreb', '10000'); SELECT LAST_INSERT_ID()"))
        NewTransferPaymentType()
        SetUpPremises()
        G_Postavke_DB.FIN_HAVE_ERACUN = True
        G_Postavke_DB.COMPANY_DATA_B2 = "Društvo upisano u sudski registar"
        G_Postavke_DB.COMPANY.ACCOUNT_NUMBER = "HR1723600001101234565"
        G_Postavke_LOCAL.TEST_MODE = True
        G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5
        G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN = "token-" & Tag()
        G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES = "P1"
        Dim sJournal As String = Path.Combine(Path.GetTempPath(), "eracun_" & Tag() & ".log")
        Dim iPort As Integer = PosTests.FreePort()
        G_Postavke_LOCAL.FIN_ERACUN_URL = "http://127.0.0.1:" & iPort
        Dim pService As Process = StartStandIn("EracunService", iPort, sJournal)
        Dim iBill As Integer = 0, bSentRefused As Boolean = False, iDates As Integer = 0
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Using frm As New frm_FIN_Bill_MP
                        frm.Show()
                        frm.SetMode(3)
                        ' The buyer as the company picker sets it (with it the bill becomes wholesale, type 11).
                        frm.m_Bill.COMPANY_ID = iComp
                        frm.AddArticle(iA, 2)
                        frm.AddArticle(iB, 1)
                        WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                        Press(frm, "btnSave")
                        If frm.ISChanged Then iBill = frm.m_Bill.ID
                        Press(frm, "btn_eRacun")
                        bSentRefused = Not File.Exists(sJournal)
                    End Using
                    If iBill = 0 Then Exit Sub
                    Scalar("UPDATE ARTIKLI SET ART_SIFRA_KPD = '27.33.13' WHERE ART_ID = " & iB)
                    Using frm As New frm_FIN_Bill_MP
                        frm.Show()
                        frm.LoadData(New FIN_Bill(iBill))
                        Press(frm, "btn_eRacun")
                    End Using
                    ' The bill list's status refresh from the proposed date (a week back) reads the intermediary's outbox.
                    Using frm As New frm_FIN_BillList_Administration(New BASE_FILTER With {.DateFrom = Today.AddDays(-1), .DateTo = Today.AddDays(1)}, False)
                        frm.Show()
                        iDates = WhileOpen(Of DRATATO.frm_HELP_DateTime_ENTER)(Sub(f) Press(f, "btnChose"), Sub() Press(frm, "btnAlati"))
                    End Using
                End Sub)
        Finally
            pService.Kill()
            pService.Dispose()
        End Try
        Assert.True(iBill > 0)
        Assert.True(bSentRefused)
        ' The save's question (send the e-invoice now?) is closed unanswered; then the refusal and the send's report.
        Assert.Equal(New String() {"Želite li pokrenuti opciju slanja eRačuna?", "Svaki artikl MORA imati identifikator klasifikacije artikla iz sheme Klasifikacija proizvoda po djelatnostima: KPD!", "e-Račun uspješno poslan!!"}, lShown.ToArray())
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal("1", oBill.BL_FISK2_ID)
        Assert.Equal(1, iDates)
        Assert.Equal("Poslan", oBill.BL_FISK2_STATUS)
        Dim sSent As String = File.ReadAllText(sJournal)
        File.Delete(sJournal)
        Assert.Contains("POST /api/v2/document/send", sSent)
        Assert.Contains(oBill.BROJRACUNA, sSent)
        Assert.Contains("69435151530", sSent)
        Assert.Contains(">> 200 {""id"":1}", sSent)
    End Sub

    ' A retail bill to a company paid by transfer, its card on a module's thread as the sales module opens it: with the
    ' own company's IBAN not set, "eRačun" shows the send's stored error and its wait window closes (it ran on).
    <Fact>
    Public Sub EInvoiceWithoutIbanShowsItsError()
        Dim iA As Integer = NewArticle("Prekidač", 10)
        Scalar("UPDATE ARTIKLI SET ART_SIFRA_KPD = '27.33.13' WHERE ART_ID = " & iA)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('Kupac " & Tag() & "', '69435151530'); SELECT LAST_INSERT_ID()"))
        NewTransferPaymentType()
        SetUpPremises()
        G_Postavke_DB.FIN_HAVE_ERACUN = True
        G_Postavke_DB.COMPANY_DATA_B2 = "Društvo upisano u sudski registar"
        G_Postavke_DB.COMPANY.ACCOUNT_NUMBER = ""
        G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5
        G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES = "P1"
        Dim lShown As List(Of String) = Nothing
        Dim bStuck As Boolean = False
        StockServiceJobsTests.OnModuleThread(
            Sub()
                lShown = MessagesOf(
                    Sub()
                        Using frm As New frm_FIN_Bill_MP, oGuard As New Timer With {.Interval = 20000}
                            AddHandler oGuard.Tick, Sub()
                                                        oGuard.Stop()
                                                        For Each f As Form In Application.OpenForms.OfType(Of frm_HELP_PROGRES_ROTOR).ToList()
                                                            bStuck = True
                                                            f.DialogResult = DialogResult.Cancel
                                                        Next
                                                    End Sub
                            frm.Show()
                            frm.SetMode(3)
                            frm.m_Bill.COMPANY_ID = iComp
                            frm.AddArticle(iA, 1)
                            WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                            Press(frm, "btnSave")
                            oGuard.Start()
                            Press(frm, "btn_eRacun")
                        End Using
                    End Sub)
            End Sub)
        Assert.False(bStuck)
        Assert.Equal(New String() {"Želite li pokrenuti opciju slanja eRačuna?", "Nije postavljen IBAN firme!"}, lShown.ToArray())
    End Sub

    ' A retail bill of 2 × 12.50 of an article exempt from VAT (its own tax PDV 0%, Oslobođeno) and 1 × 12.50 at 25 %,
    ' saved with fiscalisation on: the request the tax authority's stand-in receives reports 25.00 as exempt
    ' (IznosOslobPdv), nothing as not taxable (IznosNePodlOpor).
    <Fact>
    Public Sub RetailBillReportsItsExemptLineAsExempt()
        Dim iA As Integer = NewArticle("Knjiga", 10), iB As Integer = NewArticle("Olovka", 10)
        Scalar("UPDATE ARTIKLI SET ART_TAXES_ID = 4 WHERE ART_ID = " & iA)
        NewTransferPaymentType()
        SetUpPremises()
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "sales_fis_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        PosTests.MakeTestCertificate()
        G_Postavke_DB.FIN_FISKAL_ACTIVE = True
        Dim sJournal As String = G_ApplicationPath & "cis.log"
        Dim iPort As Integer = PosTests.FreePort()
        varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & iPort & "/FiskalizacijaService"
        Dim lShown As List(Of String) = Nothing
        Using pService As Process = PosTests.StartFiscalService(iPort, sJournal)
            Try
                lShown = MessagesOf(Sub() SavedRetailBill(iA, 2, iB, 1))
            Finally
                pService.Kill()
                G_Postavke_DB.FIN_FISKAL_ACTIVE = False
            End Try
        End Using
        Assert.True(lShown.Count = 0, String.Join(" | ", lShown))
        Dim sSent As String = File.ReadAllText(sJournal)
        Assert.Contains("<tns:IznosOslobPdv>25.00</tns:IznosOslobPdv>", sSent)
        Assert.DoesNotContain("IznosNePodlOpor", sSent)
    End Sub

    ''' <summary>A new retail bill card of the articles and counts given in pairs, the transfer payment type chosen from its
    ''' list, saved; returns the bill's id (0: not saved).</summary>
    Private Shared Function SavedRetailBill(ByVal ParamArray aArticleCount() As Integer) As Integer
        Using frm As New frm_FIN_Bill_MP
            frm.Show()
            frm.SetMode(3)
            For i As Integer = 0 To aArticleCount.Length - 1 Step 2
                frm.AddArticle(aArticleCount(i), aArticleCount(i + 1))
            Next
            WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
            Press(frm, "btnSave")
            Return If(frm.ISChanged, frm.m_Bill.ID, 0)
        End Using
    End Function

    ''' <summary>Runs a step answering every message box it shows with OK (the bill card's "leave without saving?"
    ''' too); returns the boxes' texts other than that question.</summary>
    Private Shared Function AnsweredOk(ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") Then
                                                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                Dim sText As String = If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
                                                If Not sText.StartsWith("Izlaz bez snimanja") Then lShown.Add(sText)
                                                f.DialogResult = DialogResult.OK
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ' An advance for the saved offer is closed on the offer's final bill as the forms run it under the fiscal rules
    ' (fiscalisation on; the transfer payment is not fiscalised): the
    ' wholesale bill that would take the open advance (125.00) is refused ("storno the advance first") and not saved;
    ' the advance, opened on its card, is storned through its button (-125.00, linked to the advance); the offer's
    ' bill, now carrying no advance, is saved paid by transfer (net 60.00, tax 15.00) and the storno gets the bill as
    ' the one that paid it.
    <Fact>
    Public Sub AdvanceIsStornedAndClosedOnTheOffersBill()
        Dim iA As Integer = NewArticle("Kabel", 10), iB As Integer = NewArticle("Utičnica", 40)
        Dim iComp As Integer = NewCompany()
        NewTransferPaymentType()
        SetUpPremises()
        G_Postavke_DB.DEFAULT_TAX_ID = 1
        G_Postavke_DB.DEFAULT_TAX = 25
        G_Postavke_DB.FIN_FISKAL_ACTIVE = True
        Dim iOffer As Integer = 0, iRefusedBill As Integer = -1, iAdvance As Integer = 0, iStorno As Integer = 0, iBills As Integer = 0
        Dim lShown As List(Of String) = AnsweredOk(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    frm.AddArticleToGrid(iA, 2)
                    frm.AddArticleToGrid(iB, 1)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    iOffer = CInt(frm.Text.Substring(4))
                    WhileOpen(Of frm_FIN_Avans)(AddressOf SaveAdvance, Sub() Press(frm, "btnAvans"))
                    WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                      WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(f, "btnListPaymentType"))
                                                      Press(f, "btnSave")
                                                      Press(f, "btnCancel")
                                                  End Sub, Sub() Press(frm, "btnBill"))
                    iRefusedBill = New FIN_Offer(iOffer).BILL_ID
                    iAdvance = New FIN_Offer(iOffer).AVANS_ID
                    Using fa As New frm_FIN_Avans
                        fa.Show()
                        fa.LoadData(New FIN_Bill(iAdvance))
                        Press(fa, "btnStorn")
                        Press(fa, "btnSave")
                        If fa.ISChanged Then iStorno = fa.m_Bill.ID
                    End Using
                    iBills = WhileOpen(Of frm_FIN_Bill_VP)(AddressOf SaveBill, Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Equal(New String() {"Unesite iznos avansa!", "Nije dozvoljeno storniranje avansa kroz završni račun kod fiskalizacije FI i F2!" & vbNewLine &
                                   "Potrebno je prethodno stornirati avans!"}, lShown.ToArray())
        Assert.Equal(0, iRefusedBill)
        Dim oOffer As New FIN_Offer(iOffer)
        Assert.True(iStorno > 0)
        Dim oStorno As New FIN_Bill(iStorno)
        Assert.Equal(2, oStorno.BILL_TYPE_ID)
        Assert.Equal(iAdvance, oStorno.BILLL_ID_STORNED)
        Assert.Equal(-100.0, oStorno.PRICE)
        Assert.Equal(-25.0, oStorno.PDV)
        Assert.Equal(1, iBills)
        Assert.True(oOffer.BILL_ID > 0)
        Dim oBill As New FIN_Bill(oOffer.BILL_ID)
        Assert.NotEqual("", oBill.BROJRACUNA)
        Assert.Equal(60.0, oBill.PRICE)
        Assert.Equal(15.0, oBill.PDV)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM BILLS_AVANSI WHERE BAV_BL_ID = " & oBill.ID)))
        Assert.Equal(oBill.ID, oStorno.BL_ID_PAIDBYAVANS)
        Assert.Equal(0, New FIN_Bill(iAdvance).BL_ID_PAIDBYAVANS)
    End Sub

    ''' <summary>Runs oStep with plant-protection sales reported (FIS_ACTIVE, test mode, an API key) to the connector's
    ''' stand-in stubs/FisSalesService, the local setting of its address pointing there, articles iA, iB, iC sold as the catalogue's
    ''' packagings 7001/8001 (everyone), 7001/8002 (professionals) and 7002/8003 (registration ended); returns the
    ''' stand-in's journal. Settings and the catalogue cache are restored after.</summary>
    Private Shared Function WithFisConnector(ByVal iA As Integer, ByVal iB As Integer, ByVal iC As Integer, ByVal oStep As Action) As String
        Scalar("INSERT INTO FIS_KATALOG (ART_ID, FISK_PPPID, FISK_PRODUCTNAME, FISK_PACKAGING_ID, FISK_PACKAGING_USAGETYPECODE) VALUES (" & iA & ", 7001, 'Fungicid A', 8001, 1), (" &
               iB & ", 7001, 'Fungicid A', 8002, 2), (" & iC & ", 7002, 'Herbicid B', 8003, 1) ON DUPLICATE KEY UPDATE ART_ID = VALUES(ART_ID)")
        Dim sJournal As String = Path.Combine(Path.GetTempPath(), "fis_" & Tag() & ".log")
        Dim iPort As Integer = PosTests.FreePort()
        Dim bTest As Boolean = G_Postavke_LOCAL.TEST_MODE, sKey As String = G_Postavke_LOCAL.FIS_API_KEY
        G_Postavke_LOCAL.TEST_MODE = True
        G_Postavke_LOCAL.FIS_API_KEY = "key-" & Tag()
        G_Postavke_LOCAL.FIS_API_URL = "http://127.0.0.1:" & iPort & "/fis/fis-sales-connector"
        G_Postavke_DB.FIS_ACTIVE = True
        G_FIS_KATALOG = Nothing
        Dim pService As Process = StartStandIn("FisSalesService", iPort, sJournal)
        Try
            oStep()
        Finally
            pService.Kill()
            pService.Dispose()
            G_Postavke_DB.FIS_ACTIVE = False
            G_Postavke_LOCAL.TEST_MODE = bTest
            G_Postavke_LOCAL.FIS_API_KEY = sKey
            G_Postavke_LOCAL.FIS_API_URL = ""
            G_FIS_KATALOG = Nothing
        End Try
        If Not File.Exists(sJournal) Then Return ""
        Dim sSent As String = File.ReadAllText(sJournal)
        File.Delete(sJournal)
        Return sSent
    End Function

    ''' <summary>Answers the customer's card scan with sOIB.</summary>
    Private Shared Function Scanned(ByVal sOIB As String) As Action(Of DRATATO.frm_HELP_EditTxt_ORIG)
        Return Sub(f)
                   Ctl(Of TextBox)(f, "txtIMPUT").Text = sOIB
                   Press(f, "btnChose")
               End Sub
    End Function

    ' Retail bills of plant-protection products under the FIS sales connector. A bill with a product whose registration
    ' has ended is refused by the connector's product check (the own company as customer) and not saved. A bill of a
    ' product in two packagings (2 × the bottle anyone may buy, 1 × the canister for professionals): the professional
    ' packaging asks for the customer's card; a scan shorter than an OIB is refused, an OIB with a wrong check digit is
    ' refused by the connector, and nothing is saved; with the customer's OIB scanned the connector verifies the
    ' customer (professional, code 2) and both packagings, the bill is saved, and its sales are reported to the
    ' connector (transaction "number-year", seller's and customer's OIB, both packagings with count and retail price):
    ' the bill is marked reported (level 2).
    <Fact>
    Public Sub PlantProtectionSaleIsVerifiedAndReportedToFis()
        Dim iA As Integer = NewArticle("Fungicid A 1 l", 10), iB As Integer = NewArticle("Fungicid A 10 l", 80), iC As Integer = NewArticle("Herbicid B", 5)
        NewTransferPaymentType()
        SetUpPremises()
        Dim iBill As Integer = 0, bRefused As Boolean = False, iScans As Integer = 0, bExpiredRefused As Boolean = False
        Dim lShown As List(Of String) = Nothing
        Dim sSent As String = WithFisConnector(iA, iB, iC,
            Sub()
                lShown = MessagesOf(
                    Sub()
                        bExpiredRefused = SavedRetailBill(iA, 1, iC, 1) = 0
                        Using frm As New frm_FIN_Bill_MP
                            frm.Show()
                            frm.SetMode(3)
                            frm.AddArticle(iA, 2)
                            frm.AddArticle(iB, 1)
                            WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(AddressOf PickTransfer, Sub() Press(frm, "btnListPaymentType"))
                            iScans = WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned("4183920"), Sub() Press(frm, "btnSave"))
                            iScans += WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned("41839206570"), Sub() Press(frm, "btnSave"))
                            bRefused = Not frm.ISChanged
                            iScans += WhileOpen(Of DRATATO.frm_HELP_EditTxt_ORIG)(Scanned("41839206575"), Sub() Press(frm, "btnSave"))
                            If frm.ISChanged Then iBill = frm.m_Bill.ID
                        End Using
                    End Sub)
            End Sub)
        Assert.Equal(New String() {"Sredstvu 7002/8003 je istekla registracija.", "Neispravan OIB. Mora inati 11 karaktera.!",
                                   "Neispravan OIB sudionika 41839206570."}, lShown.ToArray())
        Assert.True(bExpiredRefused)
        Assert.True(bRefused)
        Assert.Equal(3, iScans)
        Assert.True(iBill > 0)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal("41839206575", oBill.BL_FIS_CUST_OIB)
        Assert.Equal(2, oBill.BL_FIS_LEVEL)
        Assert.Equal(2, oBill.dtArticals.Rows.Count)
        Assert.Contains("POST /fis/fis-sales-connector/api/external/v1/verify/participant" & vbLf & "<< {""oib"":""41839206575"",""type"":""customer""}" & vbLf & ">> 200", sSent)
        Assert.Contains("<< {""customerOib"":""12345678903"",""products"":[{""pppId"":7001,""packagingId"":8001},{""pppId"":7002,""packagingId"":8003}]}" & vbLf & ">> 400", sSent)
        Assert.Contains(">> 200 []", sSent.Substring(sSent.LastIndexOf("/verify/product")))
        Dim sSales As String = sSent.Substring(sSent.IndexOf("/v1/sales"))
        Assert.Contains("""transactionId"":""" & oBill.BROJRACUNA & "-" & oBill.DATE_DOCUMENT.Year & """", sSales)
        Assert.Contains("""packagingId"":8001,""oibSeller"":""69435151530"",""oibCustomer"":""41839206575""", sSales)
        Assert.Contains("""packagingId"":8002,""oibSeller"":""69435151530"",""oibCustomer"":""41839206575""", sSales)
        Assert.Contains("""quantityPerPackage"":2,""pricePerPackage"":12.5", sSales)
        Assert.Contains("""quantityPerPackage"":1,""pricePerPackage"":100", sSales)
        Assert.Contains(">> 200 []", sSales)
    End Sub

    ' The FIS catalogue fetched from the connector as API_FIS.FIS_KATALOG_GET fetches it (no screen of the program calls
    ' it; called here from an open window): without an API key the connector refuses it and its message is shown;
    ' with the key each product packaging is saved through FIS_KATALOG_INSRT_UPDATE behind the progress window, which
    ' closes when done: an outdated row is updated and keeps its article, the others are added with their usage type
    ' and registration dates.
    <Fact>
    Public Sub FisCatalogueIsLoadedFromTheConnector()
        Dim iA As Integer = NewArticle("Fungicid A 1 l", 10)
        Dim bStuck As Boolean = False
        Dim lShown As List(Of String) = Nothing
        WithFisConnector(iA, 0, 0,
            Sub()
                Scalar("UPDATE FIS_KATALOG SET FISK_PRODUCTNAME = 'Stari naziv', FISK_PACKAGING_USAGETYPECODE = 0 WHERE FISK_PACKAGING_ID = 8001")
                Scalar("DELETE FROM FIS_KATALOG WHERE FISK_PACKAGING_ID <> 8001")
                lShown = MessagesOf(
                    Sub()
                        Using frm As New Form, oGuard As New Timer With {.Interval = 30000}
                            frm.Show()
                            AddHandler oGuard.Tick, Sub()
                                                        For Each f As Form In Application.OpenForms.OfType(Of DRATATO.frm_HELP_PROGRES).ToList()
                                                            bStuck = True
                                                            f.Close()
                                                        Next
                                                    End Sub
                            oGuard.Start()
                            G_Postavke_LOCAL.FIS_API_KEY = ""
                            Assert.False(New API_FIS().FIS_KATALOG_GET())
                            G_Postavke_LOCAL.FIS_API_KEY = "key-" & Tag()
                            Call New API_FIS().FIS_KATALOG_GET()
                        End Using
                    End Sub)
            End Sub)
        Assert.Equal(New String() {"Nedostaje API ključ."}, lShown.ToArray())
        Assert.False(bStuck)
        Dim Row = Function(iPack As Integer) CStr(Scalar("SELECT CONCAT_WS('|', FISK_PPPID, FISK_PRODUCTNAME, COALESCE(ART_ID, 0), FISK_PACKAGING_TYPE, FISK_PACKAGING_USAGETYPECODE, " &
                                                        "FISK_PACKAGING_USAGETYPES, FISK_PACKAGING_REGISTRATIONENDDATE, COALESCE(FISK_EXPIRYDATEFORSALEOFSTOCK, '-')) FROM FIS_KATALOG WHERE FISK_PACKAGING_ID = " & iPack))
        Assert.Equal("7001|Fungicid A|" & iA & "|boca|1|neprofesionalna|2030-01-15|-", Row(8001))
        Assert.Equal(3L, CLng(Scalar("SELECT COUNT(*) FROM FIS_KATALOG")))
        Assert.Equal("7001|Fungicid A|0|kanistar|2|profesionalna|2030-01-15|-", Row(8002))
        Assert.Equal("7002|Herbicid B|0|vreća|1|neprofesionalna|2020-03-01|2021-03-01", Row(8003))
    End Sub

    ' The FIS connector's four calls with nothing listening at its address (the connector down or unreachable, so the
    ' error carries no answer): each shows the connection's error and returns False, as the bill's save expects.
    <Fact>
    Public Sub FisCallsWithNoConnectorShowTheErrorAndReturnFalse()
        G_Postavke_LOCAL.FIS_API_URL = "http://127.0.0.1:" & PosTests.FreePort() & "/fis"
        Dim lResults As New List(Of Boolean)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Dim oApi As New API_FIS
                lResults.Add(oApi.FIS_VERIFIKACIJA_SUDIONIKA("41839206575", 2))
                lResults.Add(oApi.FIS_VERIFIKACIJA_PRODUCT_LIST(New FIS_VERIFIKACIJA With {.customerOib = "41839206575", .products = New List(Of FIS_PRODUCT)}))
                lResults.Add(oApi.FIS_SEND_BILL_DATA(New List(Of FIS_BILL_ITEM_SEND)))
                lResults.Add(oApi.FIS_KATALOG_GET())
            End Sub)
        Assert.Equal(New Boolean() {False, False, False, False}, lResults.ToArray())
        Assert.Equal(4, lShown.Where(Function(s) s.StartsWith("Error: ConnectFailure")).Count())
    End Sub

    ' The sales settings menu (the sales window's Postavke) on a computer with no settings yet: its fiscal settings take the premises
    ' and the device of wholesale bills, stored in the computer's settings file; the menu also opens the e-invoice page.
    <Fact>
    Public Sub SalesSettingsMenuSetsThePremisesAndDeviceOfBills()
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_sales_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        varConfig_FISKALIZACIJA = Nothing
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = "12345678903", .v_oznaka_poslovnog_prostora = "V" & Tag(), .v_radno_vrijeme = "0-24",
            .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "2", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        Dim iFis As Integer = 0, iERacun As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                ' The menu the sales window's Postavke page opens.
                Using m As New frm_ADMIN_CHOSE_VELE
                    m.Show()
                    iFis = WhileOpen(Of frm_ADMIN_FISKALIZACIJA_VEL)(
                        Sub(f)
                            CType(C(f, "fldID_PoslovnogProstora_VP"), NumericUpDown).Value = CInt(oPP.ID)
                            CType(C(f, "fldID_NaplIDatnog_Uredaja_VP"), NumericUpDown).Value = oNU.ID
                            C(f, "fldv_Oznaka_Slijednosti").Text = "P"
                            Press(f, "btnSave")
                            Press(f, "btnClose")
                        End Sub, Sub() Press(m, "btnFiskalizacija"))
                    iERacun = WhileOpen(Of frm_ADMIN_LOCAL_FINANCE)(Sub(f) f.Close(), Sub() Press(m, "btnERacun"))
                End Using
            End Sub)
        Assert.Equal({"Postavljeno!"}, lShown.ToArray())
        Assert.Equal(1, iFis)
        Assert.Equal(1, iERacun)
        Dim oFis As cls_settings_fiskalizacija = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        Assert.Equal(CInt(oPP.ID), oFis.ID_PoslovnogProstora_VP)
        Assert.Equal(oNU.ID, oFis.ID_NaplIDatnog_Uredaja_VP)
    End Sub

    ' An enquiry made from the offer's enquiry picker (Novi upit) is stored as an enquiry: the picker lists it, it is
    ' chosen for the offer, the offer saved with it shows the enquiry's number in Upit when it is opened again
    ' (ShowOfferDetail), and the enquiry opens again on the enquiry card (ShowNoteDetail: enquiry kinds 2-4).
    <Fact>
    Public Sub EnquiryMadeFromTheOfferOpensOnTheEnquiryCard()
        Dim sSubject As String = "Upit " & Tag(), iA As Integer = NewArticle("Kabel", 10)
        Dim iOffer As Integer = 0, sUpit As String = ""
        MessagesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = NewCompany(), .CompanyName = "Kupac"})
                    WhileOpen(Of DRATATO.frm_CRM_List_Upiti)(
                        Sub(l)
                            WhileOpen(Of frm_CRM_Note_Upit)(Sub(f)
                                                                C(f, "txtSubject").Text = sSubject
                                                                Press(f, "btnSave")
                                                            End Sub, Sub() Press(l, "btnNew"))
                            Press(l, "btnChose")
                        End Sub, Sub() Press(frm, "btnListUpiti"))
                    Assert.Matches("^\d+/\d{4} " & sSubject & "$", C(frm, "lblUpit").Text)
                    frm.AddArticleToGrid(iA, 1)
                    frm.Recalculate()
                    Press(frm, "btnSave")
                    iOffer = CInt(frm.Text.Substring(4))
                End Using
                WhileOpen(Of frm_FIN_Offer)(Sub(f)
                                                sUpit = C(f, "lblUpit").Text
                                                f.Close()
                                            End Sub, Sub() ShowOfferDetail(iOffer))
            End Sub)
        Assert.Matches("^\d+/\d{4}$", sUpit)
        Assert.Equal(CStr(Scalar("SELECT NOT_LABEL FROM NOTES WHERE NOT_SUBJECT = '" & sSubject & "'")), sUpit)
        Dim gNote As Guid = CType(Scalar("SELECT NOT_ID FROM NOTES WHERE NOT_SUBJECT = '" & sSubject & "'"), Guid)
        Dim sCard As String = ""
        MessagesOf(Sub() WhileOpen(Of frm_CRM_Note)(Sub(f)
                                                        sCard = f.GetType().Name
                                                        f.Close()
                                                    End Sub, Sub() ShowNoteDetail(gNote)))
        Assert.Equal("frm_CRM_Note_Upit", sCard)
    End Sub

    ' A seller order line stored without a description (SOA_ART_OPIS empty), 3 × 6.00 at 10 % off, loaded into a
    ' wholesale bill and into a delivery-note bill: each shows the line with its discounted price and total (16.20).
    <Fact>
    Public Sub SellerOrderLineWithoutDescriptionIsBilledWithItsTotal()
        Dim iA As Integer = NewArticle("Kutije", 6)
        Dim iComp As Integer = NewCompany()
        Dim iSO As Integer = CInt(Scalar("INSERT INTO SELLERORDERS (SO_BROJ, SO_LABEL, SO_COMPANY_ID, SO_USR_ID_CREATED, SO_DATE_DOCUMENT, SO_DATE_CREATED) VALUES (1, 'PN-" & Tag() & "', " & iComp & ", 1, NOW(), NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_COUNT, SOA_PRICE, SOA_DISCOUNT, SOA_TAX_ID) VALUES (" & iSO & ", " & iA & ", 3, 6, 10, 1)")
        Dim lLines As New List(Of String)
        Dim fNum = Function(o As Object) If(o Is Nothing OrElse IsDBNull(o), "-", CDbl(o).ToString())
        Dim fLines = Sub(f As Form) lLines.AddRange(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdStavke").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(
                         Function(r) fNum(r.Cells("ARTIKAL_ID").Value) & ":" & fNum(r.Cells("PRICE_RABAT").Value) & ":" & fNum(r.Cells("TOTAL").Value)))
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Bill_VP
                           frm.Show()
                           frm.LoadSellerOrderArticles(New FIN_SellerOrder(iSO))
                           fLines(frm)
                       End Using
                       Using frm As New frm_FIN_Bill_VP_Otpremnica_BS
                           frm.Show()
                           frm.LoadSellerOrderArticles(New FIN_SellerOrder(iSO))
                           fLines(frm)
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Dim sLine As String = iA & ":" & 5.4.ToString() & ":" & 16.2.ToString()
        Assert.Equal(New String() {sLine, sLine}, lLines.ToArray())
    End Sub

    ' The same seller order line without a description, 3 × 6.00 (retail 7.50) at 10 % off, loaded into a retail bill:
    ' the bill shows the line with its discounted price and totals (net 16.20, retail 20.25).
    <Fact>
    Public Sub SellerOrderLineWithoutDescriptionIsBilledWithItsTotalInARetailBill()
        Dim iA As Integer = NewArticle("Kutije", 6)
        Dim iComp As Integer = NewCompany()
        SetUpPremises()
        Dim iSO As Integer = CInt(Scalar("INSERT INTO SELLERORDERS (SO_BROJ, SO_LABEL, SO_COMPANY_ID, SO_USR_ID_CREATED, SO_DATE_DOCUMENT, SO_DATE_CREATED) VALUES (1, 'PN-" & Tag() & "', " & iComp & ", 1, NOW(), NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_COUNT, SOA_PRICE, SOA_DISCOUNT, SOA_TAX_ID) VALUES (" & iSO & ", " & iA & ", 3, 6, 10, 1)")
        Dim lLines As New List(Of String)
        Dim fNum = Function(o As Object) If(o Is Nothing OrElse IsDBNull(o), "-", CDbl(o).ToString())
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Bill_MP
                           frm.Show()
                           frm.LoadSellerOrderArticles(New FIN_SellerOrder(iSO))
                           lLines.AddRange(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(
                                           Function(r) fNum(r.Cells("ARTIKAL_ID").Value) & ":" & fNum(r.Cells("PRICE_RABAT").Value) & ":" & fNum(r.Cells("TOTAL").Value) & ":" & fNum(r.Cells("TOTAL_MPC").Value)))
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal(New String() {iA & ":" & 5.4.ToString() & ":" & 16.2.ToString() & ":" & 20.25.ToString()}, lLines.ToArray())
    End Sub

    ' A delivery note of five days ago (2 × an article at 8.00), for a customer with no payment delay, loaded into a
    ' wholesale bill: the bill's delivery date is the note's date, its document date today.
    <Fact>
    Public Sub BillOfADeliveryNoteKeepsTheNotesDeliveryDate()
        Dim iA As Integer = NewArticle("Trake", 8)
        Dim iComp As Integer = NewCompany()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        Dim iDoc As Integer = CInt(Scalar("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_LABEL, SDZ_COMPANY_ID, SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_DATE_DOCUMENT) VALUES ('OTP-" & Tag() & "', " & iComp & ", " & oSkl.ID & ", 3, DATE_ADD(CURDATE(), INTERVAL -5 DAY)); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT, SDS_PRICE_JED_PRODAJNI) VALUES (" & iDoc & ", " & iA & ", 2, 8)")
        Dim dDelivered As Date, dDocument As Date, iLines As Integer
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Bill_VP
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           frm.LoadOtpremnicaArticles(New RM_Document(iDoc))
                           dDelivered = CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDelivered").Value)
                           dDocument = CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDocument").Value)
                           iLines = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows.Count
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal(1, iLines)
        Assert.Equal(Today.AddDays(-5), dDelivered.Date)
        Assert.Equal(Today, dDocument.Date)
    End Sub

    ' A service order line of 4 × 3.00 (the order holds no purchase price) loaded into a new offer: the line's margin is
    ' its whole amount, 12.00.
    <Fact>
    Public Sub ServiceOrderLineLoadedIntoAnOfferHasItsMargin()
        Dim oNalog As New SER_Nalog With {.TIP_ID = 2, .COMPANY_ID = NewCompany(), .USR_ID_CREATED = 1, .USR_ID_ODRADIO = 1, .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = NewArticle("Brtva", 3), .COUNT = 4, .PRICE = 3,
                                                    .MPC = 3.75, .MPC_WITH_DISCOUNT = 3.75, .TAXES_ID = 1, .USER_ID = 1}
        oItem.Insert()
        Dim lMargins As New List(Of Double)
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Offer(0)
                           frm.Show()
                           frm.LoadServisniNalogArticles(New SER_Nalog(oNalog.ID))
                           lMargins.AddRange(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(
                                             Function(r) CDbl(r.Cells("RUC_TOTAL").Value)))
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal({12.0}, lMargins.ToArray())
    End Sub

    ' Tab from the Kol. cell of a new wholesale bill's line goes on to the next cell that takes input, Rabat, and edits it
    ' (each step used to leave edit mode, so Tab ran on to the last cell of the grid).
    <Fact>
    Public Sub WholesaleBillTabFromTheCountGoesToTheDiscount()
        SetUpPremises()
        Dim iA As Integer = NewArticle("Kutije", 6), iB As Integer = NewArticle("Trake", 8)
        Dim sCell As String = ""
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Bill_VP
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           frm.AddArticle(iA, 1)
                           frm.AddArticle(iB, 1)
                           Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke")
                           Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                           g.Focus()
                           EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                           PosMoreTests.Key(g, Keys.Tab)
                           sCell = grd.ActiveRow.Index & ":" & grd.ActiveCell.Column.Key & ":" & grd.ActiveCell.IsInEditMode
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal("0:RABAT:True", sCell)
    End Sub

    ' A new wholesale bill and a new delivery-note bill, with fiscalisation off and date edits not allowed in the local
    ' settings: on both the document date is read-only.
    <Fact>
    Public Sub NewBillsDateIsReadOnlyWhenDateEditsAreNotAllowed()
        SetUpPremises()
        G_Postavke_LOCAL.FIN_ALLOW_DATE_DOCUMENT_EDIT = False
        Dim lReadOnly As New List(Of Boolean)
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Bill_VP
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           lReadOnly.Add(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDocument").ReadOnly)
                       End Using
                       Using frm As New frm_FIN_Bill_VP_Otpremnica_BS
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           lReadOnly.Add(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDocument").ReadOnly)
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal({True, True}, lReadOnly.ToArray())
    End Sub

    ' A contact of a customer with 10 % off and a 45-day payment delay, picked from the contact list on a new wholesale
    ' bill, a new delivery-note bill and a new retail bill (automatic discount on): each takes the customer with its
    ' due date 45 days after delivery, and the retail bill's next line gets the 10 % (the due date stayed the default
    ' on all three, and the retail bill's discount stayed 0).
    <Fact>
    Public Sub ContactPickedOnANewBillBringsItsCustomersTerms()
        SetUpPremises()
        G_Postavke_DB.FIN_AUTO_RABAT = True
        Dim iA As Integer = NewArticle("Kutije", 6)
        Dim iComp As Integer = NewCompany()
        Scalar("UPDATE COMPANY SET COMP_RABAT = 10, COMP_ODGODA_PLACANJA = 45 WHERE COMPANY_ID = " & iComp)
        Dim sKontakt As String = "Kontakt" & Tag()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME, COMPANY_ID) VALUES ('" & Guid.NewGuid().ToString() & "', 'Ivo', '" & sKontakt & "', " & iComp & ")")
        Dim lTerms As New List(Of String)
        Dim fTerms = Sub(f As Form, oBill As FIN_Bill)
                         Assert.Equal(1, WhileOpen(Of frm_BASE_ContactList)(Sub(l)
                                                                                 C(l, "txtFind").Text = sKontakt
                                                                                 Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(l, "grdItems")
                                                                                 grd.ActiveRow = grd.Rows(0)
                                                                                 Press(l, "btnChose")
                                                                             End Sub, Sub() Press(f, "btnListContacts")))
                         Dim dDelivered As Date = CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtDateDelivered").Value)
                         Dim dDue As Date = CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtDateValuta").Value)
                         lTerms.Add(CStr(oBill.COMPANY_ID = iComp) & ":" & (dDue.Date - dDelivered.Date).TotalDays)
                     End Sub
        MessagesOf(Sub()
                       Using frm As New frm_FIN_Bill_VP
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           fTerms(frm, frm.m_Bill)
                       End Using
                       Using frm As New frm_FIN_Bill_VP_Otpremnica_BS
                           frm.Show()
                           frm.SetMode(3, New BASE_FILTER)
                           fTerms(frm, frm.m_Bill)
                       End Using
                       Using frm As New frm_FIN_Bill_MP
                           frm.Show()
                           frm.SetMode(3)
                           fTerms(frm, frm.m_Bill)
                           frm.AddArticle(iA, 1)
                           lTerms.Add(CDbl(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows(0).Cells("RABAT").Value).ToString())
                       End Using
                   End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal({"True:45", "True:45", "True:45", "10"}, lTerms.ToArray())
    End Sub

End Class

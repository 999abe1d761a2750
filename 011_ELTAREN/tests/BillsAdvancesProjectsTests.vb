Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Jobs that stopped short: an article card saved with its VAT rate, a project getting its tasks, a
''' wholesale bill printed with its VAT breakdown, reopened and storned, an advance closed on its final bill and
''' listed by the advance recapitulation; through ELTAREN's own forms against the SQL stand-in.
''' </summary>
Public Class BillsAdvancesProjectsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_Prodaja_Registered = True}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
        G_TaxGroups = Nothing
    End Sub

    ''' <summary>Runs a step answering the box asking sQuestion with Yes, any other box with OK; returns their texts.</summary>
    Friend Shared Function Answered(ByVal sQuestion As String, ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") Then
                                                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                Dim sText As String = If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
                                                lShown.Add(sText)
                                                f.DialogResult = If(sText = sQuestion, DialogResult.Yes, DialogResult.OK)
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ''' <summary>An article of VP price dPrice with tax iTax (1: 25 %, 2: 13 %).</summary>
    Private Shared Function NewArticle(ByVal sNaziv As String, ByVal dPrice As Double, ByVal iTax As Integer) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "B-" & Tag(), .MJERA = "kom", .TAXES_ID = iTax, .PRICE = dPrice,
                                       .MPC = dPrice, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    ''' <summary>A customer, the transfer payment type, the premises and device bills are numbered under, the user's OIB.</summary>
    Private Shared Function SetUpSales() As Integer
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE) SELECT 'Virman', 0, 3, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM PAYMENT_TYPES WHERE PAY_NAME = 'Virman')")
        G_PAYMENT_TYPES = Nothing
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "VP" & Tag(),
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor(CInt(oPP.ID))
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "1", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        G_NAPLATNI_UREDJAJ_VP = New FIS_NaplatniUredjaj(oNU.ID)
        G_POSLOVNI_PROSTOR_MP = G_POSLOVNI_PROSTOR_VP
        G_NAPLATNI_UREDJAJ_MP = G_NAPLATNI_UREDJAJ_VP
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.ID_PoslovnogProstora_VP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_VP = oNU.ID,
            .ID_PoslovnogProstora_MP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_MP = oNU.ID}
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
        Return CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & Tag() & "'); SELECT LAST_INSERT_ID()"))
    End Function

    ''' <summary>A saved offer of the articles and counts given in pairs; returns its id.</summary>
    Private Shared Function SavedOffer(ByVal frm As frm_FIN_Offer, ByVal iComp As Integer, ByVal ParamArray aArticleCount() As Integer) As Integer
        frm.Show()
        frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
        For i As Integer = 0 To aArticleCount.Length - 1 Step 2
            frm.AddArticleToGrid(aArticleCount(i), aArticleCount(i + 1))
        Next
        frm.Recalculate()
        Press(frm, "btnSave")
        Return CInt(frm.Text.Substring(4))
    End Function

    ''' <summary>Chooses the transfer payment type on a bill or advance card through its list.</summary>
    Private Shared Sub PickTransfer(ByVal f As Form)
        WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(Sub(p)
                                                           Dim grd = Ctl(Of UltraGrid)(p, "grdItems")
                                                           grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("PAY_NAME").Value) = "Virman")
                                                           Press(p, "btnOK")
                                                       End Sub, Sub() Press(f, "btnListPaymentType"))
    End Sub

    ' A new article on its card (frm_FIN_Article_NEW): the card's tax list holds the valid rates (the list is filtered
    ' on TAX_IS_DOCUMENT); without a name it is refused; named, with 13 % chosen, it is saved with that rate; its Close
    ' (Zatvori) then closes the card.
    <Fact>
    Public Sub ArticleIsSavedWithItsVatRate()
        Dim iSaved As Integer = 0, iRates As Integer = 0, bClosed As Boolean = False
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Article_NEW
                    frm.Show()
                    frm.SetMode(3)
                    Dim cmbTax = Ctl(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(frm, "cmbTAX")
                    iRates = cmbTax.Items.Count
                    C(frm, "txtSifra").Text = "A-" & Tag()
                    C(frm, "txtMjera").Text = "kom"
                    Press(frm, "btnSave")
                    C(frm, "txtName").Text = "Knjiga"
                    cmbTax.Value = 2
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iSaved = frm.m_Artical.ArticleID
                    Press(frm, "btnClose")
                    bClosed = Not frm.Visible
                End Using
            End Sub)
        Assert.Equal(New String() {"Unesite ime artikla!"}, lShown.ToArray())
        Assert.Equal(4, iRates)
        Assert.True(iSaved > 0)
        Dim oRead As New FIN_Artical(iSaved)
        Assert.Equal("Knjiga", oRead.NAZIV)
        Assert.Equal(2, oRead.TAXES_ID)
        Assert.True(bClosed)
    End Sub

    ' A new project on its card with the type a fresh database has (the simple kind, PRO_TYPE_ID 1): without a name it
    ' is refused; saved with its customer, it is found in the project list (the module's "Projekti") and opened from
    ' there ("Otvori"), where it gets two tasks through "Dodavanje zadatka" (the simple task card).
    <Fact>
    Public Sub ProjectFromTheListGetsTwoTasks()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Naručitelj " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim sName As String = "Prijevod ugovora " & Tag()
        Dim iProject As Integer = 0, iCards As Integer = 0, iOpened As Integer = 0
        Dim lListed As List(Of Integer) = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_PROJ_Project
                    frm.Show()
                    frm.SetMode(3)
                    frm.m_Project.COMPANY_ID = iComp
                    Press(frm, "btnSave")
                    C(frm, "txtName").Text = sName
                    Press(frm, "btnSave")
                    iProject = frm.m_Project.ID
                End Using
                Using frm As New frm_PROJ_ProjectLista
                    frm.Show()
                    C(frm, "txtFind").Text = sName
                    Dim grd = Ctl(Of UltraGrid)(frm, "grdItems")
                    lListed = grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CInt(r.Cells("PROJ_ID").Value)).ToList()
                    grd.ActiveRow = grd.Rows(0)
                    iOpened = WhileOpen(Of frm_PROJ_Project)(
                        Sub(p)
                            For Each sTask As String In New String() {"Prijevod", "Lektura"}
                                iCards += WhileOpen(Of frm_PROJ_Task1)(Sub(t)
                                                                           C(t, "txtNaslov").Text = sTask
                                                                           Press(t, "btnSave")
                                                                           t.Close()
                                                                       End Sub, Sub() Press(p, "btnADD"))
                            Next
                            p.Close()
                        End Sub, Sub() Press(frm, "btnDetail"))
                End Using
            End Sub)
        Assert.Equal(New String() {"Unesite ime projekta!"}, lShown.ToArray())
        Assert.True(iProject > 0)
        Assert.Equal(New List(Of Integer) From {iProject}, lListed)
        Assert.Equal(1, iOpened)
        Assert.Equal(2, iCards)
        Assert.Equal(1L, CLng(Scalar("SELECT PROJ_TYPE_ID FROM PROJECTS WHERE PROJ_ID = " & iProject)))
        Dim dtTasks As DataTable = New DAL_DB_PROJECT(G_ConString).PROJECTTASKS_GetByProjectID(iProject)
        Assert.Equal(New String() {"Prijevod", "Lektura"}, dtTasks.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("PT_NAZIV"))).ToArray())
    End Sub

    ' A wholesale bill of 3 × 10.00 at 25 % and 2 × 20.00 at 13 % made from its offer: its print carries the VAT
    ' breakdown 30.00 / 7.50 and 40.00 / 5.20; reopened as the bill list opens it, its grid shows both lines and 82.70 to pay; storned through its
    ' button, the storno is saved with the negated totals (-70.00 / -12.70) and both lines. The bill, to a company
    ' paid by transfer, keeps the computer's default e-invoice business process (P1) its card chose.
    <Fact>
    Public Sub WholesaleBillPrintsVatBreakdownReopensAndIsStorned()
        Dim iA As Integer = NewArticle("Kabel", 10, 1), iB As Integer = NewArticle("Knjiga", 20, 2)
        Dim iComp As Integer = SetUpSales()
        G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES = "P1"
        Dim dtTaxes As DataTable = Nothing, iBill As Integer = 0, iStorno As Integer = 0
        Dim lTotals As List(Of Double) = Nothing, sToPay As String = ""
        Dim sStorno As String = "Storniranjem računa biti će poništena sva zatvaranja ukoliko ih je bilo. Želite li nastaviti?"
        Dim lShown As List(Of String) = Answered(sStorno,
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    Dim iOffer As Integer = SavedOffer(frm, iComp, iA, 3, iB, 2)
                    WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                      PickTransfer(f)
                                                      Press(f, "btnSave")
                                                      WhileOpen(Of frm_Report)(Sub(r)
                                                                                   dtTaxes = CType(r.rptViewer.LocalReport.DataSources.First(Function(d) d.Name = "dtTaxes").Value, DataTable).Copy()
                                                                                   r.Close()
                                                                               End Sub, Sub() Press(f, "btnPrintPreview"))
                                                      Press(f, "btnClose")
                                                  End Sub, Sub() Press(frm, "btnBill"))
                    iBill = New FIN_Offer(iOffer).BILL_ID
                End Using
                WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                  lTotals = Ctl(Of UltraGrid)(f, "grdStavke").Rows.Cast(Of UltraGridRow).Select(Function(r) CDbl(r.Cells("TOTAL").Value)).ToList()
                                                  sToPay = C(f, "lblTotal").Text
                                                  Press(f, "btnStorn")
                                                  Press(f, "btnSave")
                                                  If f.ISChanged Then iStorno = f.m_Bill.ID
                                                  Press(f, "btnClose")
                                              End Sub, Sub() ELTAREN.mod_Functions.ShowBillDetail(iBill))
            End Sub)
        Assert.Equal(New String() {sStorno}, lShown.ToArray())
        Assert.True(iBill > 0)
        Assert.Equal(New String() {"25:30.00:7.50", "13:40.00:5.20"},
                     dtTaxes.Rows.Cast(Of DataRow).OrderByDescending(Function(r) CDbl(r("PDV_postotak"))).Select(
                        Function(r) CDbl(r("PDV_postotak")) & ":" & CDbl(r("PDV_osnovica")).ToString("0.00", Globalization.CultureInfo.InvariantCulture) &
                                    ":" & CDbl(r("PDV_iznos")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).ToArray())
        Assert.Equal("P1", New FIN_Bill(iBill).BL_FISK2_PROCES)
        Assert.Equal(New List(Of Double) From {30.0, 40.0}, lTotals)
        Assert.Equal(DoubleToString(82.7), sToPay)
        Assert.True(iStorno > 0)
        Dim oStorno As New FIN_Bill(iStorno)
        Assert.Equal(iBill, oStorno.BILLL_ID_STORNED)
        Assert.Equal(-70.0, oStorno.PRICE, 2)
        Assert.Equal(-12.7, oStorno.PDV, 2)
        Assert.Equal(2, oStorno.dtArticals.Rows.Count)
    End Sub

    ' An article under a margin-scheme tax (25 %), bought at 120.00 and sold at 200.00 net, on an offer to a company as
    ' the offer's import puts it: the offer is stored with the VAT on the margin of 80.00, 20.00; the wholesale bill card
    ' made from the offer shows the same VAT, then refuses to save the margin line (the sales module does not take it).
    <Fact>
    Public Sub MarginSchemeLineIsTaxedOnItsMargin()
        Dim iTax As Integer = CInt(Scalar("INSERT INTO TAXES (TAX_NAME, TAX_VALUE, TAX_IS_PP_MARZA, TAX_IS_PDV_TARIFA) VALUES ('Marža " & Tag() & "', 25, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim iA As Integer = NewArticle("Rabljeni bicikl", 200, iTax)
        Scalar("UPDATE ARTIKLI SET ART_PRICE_NABAVA = 120 WHERE ART_ID = " & iA)
        Dim iComp As Integer = SetUpSales()
        Dim iOffer As Integer = 0, sBillVat As String = ""
        Dim lShown As List(Of String) = Answered("",
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    iOffer = SavedOffer(frm, iComp, iA, 1)
                    WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                      PickTransfer(f)
                                                      sBillVat = C(f, "lblPDV").Text
                                                      Press(f, "btnSave")
                                                      Press(f, "btnCancel")
                                                  End Sub, Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Equal(20.0, New FIN_Offer(iOffer).PDV, 2)
        Assert.Equal(DoubleToString(20), sBillVat)
        Assert.Equal(New String() {"Postiji artikli s porezom na maržu za rabljena dobra. Posebni porez na maržu nije podržan u modulu 'Prodaja'!",
                                   "Izlaz bez snimanja promjena?"}, lShown.ToArray())
    End Sub

    ' An advance of 25.00 (25 %) for an offer of 40.00 at 25 % and 20.00 at 13 %, fiscalisation off: the offer's final
    ' bill takes the advance, shows 47.60 to pay (72.60 less the advance's 25.00) and is saved with net 40.00 and tax
    ' 7.60, the advance closed on it; the advance recapitulation lists the advance of 25.00 as used by that bill. The
    ' bill storned through its button (its question answered Yes), the recapitulation lists the advance open again.
    <Fact>
    Public Sub AdvanceIsClosedOnItsFinalBillAndListed()
        Dim iA As Integer = NewArticle("Kabel", 40, 1), iB As Integer = NewArticle("Knjiga", 20, 2)
        Dim iComp As Integer = SetUpSales()
        G_Postavke_DB.DEFAULT_TAX_ID = 1
        G_Postavke_DB.DEFAULT_TAX = 25
        Dim iOffer As Integer = 0, sToPay As String = ""
        Dim lShown As List(Of String) = Answered("",
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    iOffer = SavedOffer(frm, iComp, iA, 1, iB, 1)
                    WhileOpen(Of frm_FIN_Avans)(Sub(f)
                                                    PickTransfer(f)
                                                    Ctl(Of Control)(f, "txtTOTAL").Text = "25"
                                                    f.CalculateAvans(False)
                                                    Press(f, "btnSave")
                                                    Press(f, "btnClose")
                                                End Sub, Sub() Press(frm, "btnAvans"))
                    WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                      PickTransfer(f)
                                                      sToPay = C(f, "lblTotal").Text
                                                      Press(f, "btnSave")
                                                      Press(f, "btnClose")
                                                  End Sub, Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Dim oOffer As New FIN_Offer(iOffer)
        Assert.True(oOffer.AVANS_ID > 0)
        Assert.True(oOffer.BILL_ID > 0)
        Assert.Equal(DoubleToString(47.6), sToPay)
        Dim oBill As New FIN_Bill(oOffer.BILL_ID)
        Assert.Equal(40.0, oBill.PRICE, 2)
        Assert.Equal(7.6, oBill.PDV, 2)
        Assert.Equal(oOffer.AVANS_ID & ":25.00", CStr(Scalar("SELECT CONCAT(BAV_AVANS_ID, ':', ROUND(BAV_PRICE, 2)) FROM BILLS_AVANSI WHERE BAV_BL_ID = " & oBill.ID)))

        Dim frmReport As frm_IZV_REKAPITULACIJA_AVANSA = Nothing
        Try
            Assert.Empty(MessageBoxesOf(Sub()
                                            frmReport = New frm_IZV_REKAPITULACIJA_AVANSA(New BASE_FILTER With {.DateFrom = Today, .DateTo = Today.AddDays(1)}, False)
                                            frmReport.Show()
                                        End Sub))
            Dim r As DataRow = frmReport.ResultTable.Select("BL_ID = " & oOffer.AVANS_ID).Single()
            Assert.Equal(25.0, CDbl(r("IZNOS")), 2)
            Assert.Equal(oBill.BROJRACUNA, CStr(r("RACUN_ISKORISTEN")))
            Assert.Equal(25.0, CDbl(r("ISKORISTENO")), 2)
            Assert.Equal(0.0, CDbl(r("OTVORENO")), 2)
        Finally
            If frmReport IsNot Nothing Then frmReport.Dispose()
        End Try

        Dim iStorno As Integer = 0
        Answered("Storniranjem računa biti će poništena sva zatvaranja ukoliko ih je bilo. Želite li nastaviti?",
                 Sub() WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                         Press(f, "btnStorn")
                                                         Press(f, "btnSave")
                                                         If f.ISChanged Then iStorno = f.m_Bill.ID
                                                         Press(f, "btnClose")
                                                     End Sub, Sub() ELTAREN.mod_Functions.ShowBillDetail(oBill.ID)))
        Assert.True(iStorno > 0)
        Using frmStorned As New frm_IZV_REKAPITULACIJA_AVANSA(New BASE_FILTER With {.DateFrom = Today, .DateTo = Today.AddDays(1)}, False)
            frmStorned.Show()
            Dim r As DataRow = frmStorned.ResultTable.Select("BL_ID = " & oOffer.AVANS_ID).Single()
            Assert.Equal("", CStr(r("RACUN_ISKORISTEN")))
            Assert.Equal(25.0, CDbl(r("OTVORENO")), 2)
        End Using
    End Sub

    ' An advance made from the actions of a project card tied to an offer is recorded as that project's income,
    ' linked to the advance bill.
    <Fact>
    Public Sub AdvanceFromTheProjectCardIsTheProjectsIncome()
        Dim iA As Integer = NewArticle("Kabel", 40, 1)
        Dim iComp As Integer = SetUpSales()
        G_Postavke_DB.DEFAULT_TAX_ID = 1
        G_Postavke_DB.DEFAULT_TAX = 25
        Dim oProject As New PROJ_Project With {.Title = "Montaza " & Tag(), .Date_Start = Now.Date, .Date_End = Now.Date.AddDays(10), .UserAssignedID = 1, .IsActive = True, .TYPE_ID = 1}
        Dim iAvans As Integer = 0
        Dim lShown As List(Of String) = Answered("",
            Sub()
                Using frmOffer As New frm_FIN_Offer(0)
                    oProject.OFFER_ID = SavedOffer(frmOffer, iComp, iA, 1)
                End Using
                oProject.Insert()
                Using frm As New frm_PROJ_Project
                    frm.Show()
                    frm.LoadData(New PROJ_Project(oProject.ID))
                    WhileOpen(Of frm_FIN_Avans)(Sub(f)
                                                    PickTransfer(f)
                                                    Ctl(Of Control)(f, "txtTOTAL").Text = "25"
                                                    f.CalculateAvans(False)
                                                    Press(f, "btnSave")
                                                    iAvans = f.m_Bill.ID
                                                    Press(f, "btnClose")
                                                End Sub, Sub() WhileOpen(Of frm_BASE_ChoseFORM)(Sub(c) MembershipCardTests.Choose(c, 2), Sub() Press(frm, "btnAkcije")))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.True(iAvans > 0)
        Assert.Equal(iAvans, CInt(Scalar("SELECT PTI_BILL_ID FROM PROJECTTASKINCOME WHERE PTI_PROJ_ID = " & oProject.ID)))
    End Sub

    ' A wholesale bill from the offer of a buyer in Slovenija (the own company's country Hrvatska): with the default kind
    ' it is refused as not domestic; the kind for abroad picked through its "Vrsta računa" button, it is saved with it.
    <Fact>
    Public Sub BillToABuyerAbroadIsSavedWithTheKindForAbroad()
        Dim iA As Integer = NewArticle("Kabel", 100, 1)
        Dim iComp As Integer = SetUpSales()
        Scalar("UPDATE COMPANY SET ADDRES_COUNTRY = 'Slovenija' WHERE COMPANY_ID = " & iComp)
        G_Postavke_DB.COMPANY.ADDRES_COUNTRY = "Hrvatska"
        Dim iBill As Integer = 0
        Dim lShown As List(Of String) = Answered("",
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    SavedOffer(frm, iComp, iA, 1)
                    WhileOpen(Of frm_FIN_Bill_VP)(Sub(f)
                                                      PickTransfer(f)
                                                      Press(f, "btnSave")
                                                      WhileOpen(Of frm_ITEM_LIST)(Sub(l) ProductionOperationsTests.PickRow(l, "BS_NAZIV", "Račun za inozemstvo", "btnChose"), Sub() Press(f, "btnBilSpec"))
                                                      Press(f, "btnSave")
                                                      If f.ISChanged Then iBill = f.m_Bill.ID
                                                      Press(f, "btnClose")
                                                  End Sub, Sub() Press(frm, "btnBill"))
                End Using
            End Sub)
        Assert.Equal(New String() {"Firma nije tuzemna. Odaberite ispravnu vrstu računa!"}, lShown.ToArray())
        Assert.True(iBill > 0)
        Assert.Equal("Račun za inozemstvo", CStr(Scalar("SELECT bs.BS_NAZIV FROM BILLS b JOIN BILL_SPECIFICATIONS bs ON bs.BS_ID = b.BL_BS_ID WHERE b.BL_ID = " & iBill)))
    End Sub

End Class

''' <summary>Articles (FIN_Artical) through ELTAREN's own code against the SQL stand-in.</summary>
Public Class ArticleTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    <Fact>
    Public Sub Article_InsertReadUpdate_RoundTrips()
        Dim oNew As New FIN_Artical
        oNew.NAZIV = "Vijak M6"
        ' The code gets a random six-character suffix because SIFRA must be unique, which the end
        ' of this test checks, and all tests in this class share one database.
        oNew.SIFRA = "V-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        oNew.MJERA = "kom"
        oNew.TAXES_ID = 1
        oNew.PRICE = 10
        oNew.MPC = 12.5
        oNew.IS_ROBA = True
        oNew.Insert()
        ' Insert is expected to fill ArticleID with the new row's id. Every later read in this
        ' test goes through that id.
        Assert.True(oNew.ArticleID > 0)

        Dim oRead As New FIN_Artical(oNew.ArticleID)
        Assert.Equal("Vijak M6", oRead.NAZIV)
        Assert.Equal(oNew.SIFRA, oRead.SIFRA)
        Assert.Equal(12.5, oRead.MPC)
        Assert.True(oRead.IS_ROBA)
        ' ISACTIVE and ART_PAKIRANJE were never set before Insert, so these two asserts check the
        ' defaults stored for a new article: active and a packing of 1.
        Assert.True(oRead.ISACTIVE)
        Assert.Equal(1.0, oRead.ART_PAKIRANJE)

        oRead.NAZIV = "Vijak M8"
        oRead.MPC = 14
        oRead.ISACTIVE = False
        ' Update must write the changed name, retail price and inactive flag to the same row. The
        ' reload below checks that.
        oRead.Update()

        Dim oAgain As New FIN_Artical(oNew.ArticleID)
        Assert.Equal("Vijak M8", oAgain.NAZIV)
        Assert.Equal(14.0, oAgain.MPC)
        Assert.False(oAgain.ISACTIVE)
        ' The code is unique: a second article with the same code is refused.
        Dim oDup As New FIN_Artical
        oDup.NAZIV = "Drugi"
        oDup.SIFRA = oNew.SIFRA
        ' ThrowsAny accepts any exception type. Only the message is pinned: it must name the
        ' unique constraint on the code.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() oDup.Insert())
        Assert.Contains("UQ_artikal_sifra", ex.Message)
    End Sub

    ' An article stored with its account (1200 of the chart of accounts) shows it as Konto on its card opened again
    ' (ShowArticalDetail).
    <Fact>
    Public Sub Article_CardOpenedAgainShowsItsAccount()
        ' The account row is inserted and its id is read back in one batch. The article below can
        ' then point at it through KONTO_ID.
        Dim iKonto As Integer = CInt(Scalar("INSERT INTO KONTNI_PLAN (KNT_BROJ, KNT_NAZIV) VALUES ('1200', 'Kupci'); SELECT LAST_INSERT_ID()"))
        Dim oNew As New FIN_Artical With {.NAZIV = "Vijak M10", .SIFRA = "K-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .MPC = 1, .IS_ROBA = True, .KONTO_ID = iKonto}
        oNew.Insert()
        Dim sKonto As String = Nothing
        ' The card must open without showing any message box, and WhileOpen is expected to return
        ' 1.
        Assert.Empty(MessagesOf(Sub() Assert.Equal(1, WhileOpen(Of frm_FIN_Article_NEW)(Sub(f)
                                                                                           ' The label text is copied before Close. The
                                                                                           ' assertion after the card has closed then uses that
                                                                                           ' copy.
                                                                                           sKonto = C(f, "lblKonto").Text
                                                                                           f.Close()
                                                                                       End Sub, Sub() ELTAREN.mod_Functions.ShowArticalDetail(oNew.ArticleID)))))
        Assert.Equal("1200", sKonto)
    End Sub

    ' An article with the margin-scheme tax (PDV 25% marža), bought at 80 and sold at 100 net, opens on the margin card
    ' (ShowArticalDetail) with its values and the VAT on the margin (20 x 25%); a retail price changed through Izmjeni
    ' and Spremi is stored, and Zatvori closes the card.
    <Fact>
    Public Sub Article_MarginTaxCardShowsAndStoresItsValues()
        ' TAXES_ID 5 is the margin-scheme tax. With a cost of 80 and a net price of 100, the
        ' margin is 20, and 20 × 25% = 5.00 is expected in lblPDV.
        Dim oNew As New FIN_Artical With {.NAZIV = "Rabljeni bicikl", .SIFRA = "M-" & Tag(), .MJERA = "kom", .TAXES_ID = 5, .PRICE_NABAVA = 80, .PRICE = 100, .MPC = 105, .IS_ROBA = True}
        oNew.Insert()
        Dim aShown As String() = Nothing
        Assert.Empty(MessagesOf(Sub() Assert.Equal(1, WhileOpen(Of frm_FIN_Article_MARZA_PNP_PP)(Sub(f)
                                                                                                    ' The field texts are taken before Edit, so they
                                                                                                    ' show the stored values that were loaded. The
                                                                                                    ' prices are expected with two decimals.
                                                                                                    aShown = {"txtSifra", "txtName", "cmbTAX", "neDobavljacVPC", "nePriceVPC", "nePriceMPC", "lblPDV"}.Select(Function(s) C(f, s).Text).ToArray()
                                                                                                    Press(f, "btnEdit")
                                                                                                    C(f, "nePriceMPC").Text = "110"
                                                                                                    Press(f, "btnSave")
                                                                                                    ' Close is expected to hide the card while this step
                                                                                                    ' is still running.
                                                                                                    Press(f, "btnClose") : Assert.False(f.Visible)
                                                                                                End Sub, Sub() ELTAREN.mod_Functions.ShowArticalDetail(oNew.ArticleID)))))
        Assert.Equal({oNew.SIFRA, "Rabljeni bicikl", "PDV 25% marža", "80.00", "100.00", "105.00", "5.00"}, aShown)
        ' A fresh read from the database proves that Save stored the retail price of 110.
        Assert.Equal(110.0, New FIN_Artical(oNew.ArticleID).MPC)
    End Sub

    ' On an article's card (frm_FIN_Article_NEW), bought at 80 and sold at 100 net, a net price changed to 120 moves the
    ' margin to 50%; a supplier discount of 10% entered then re-prices the article from that margin: 72 x 1.5 = 108.
    <Fact>
    Public Sub Article_NetPriceChangedThenDiscountKeepsTheNewMargin()
        ' The article starts with a cost of 80 and a net price of 100, which is a margin of 25%.
        Dim oNew As New FIN_Artical With {.NAZIV = "Ključ 13", .SIFRA = "N-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE_NABAVA = 80, .PRICE = 100, .MPC = 125, .IS_ROBA = True}
        oNew.Insert()
        Dim dMarza As Double = -1
        Assert.Empty(MessagesOf(Sub() Assert.Equal(1, WhileOpen(Of frm_FIN_Article_NEW)(Sub(f)
                                                                                           Press(f, "btnEdit")
                                                                                           f.ActiveControl = C(f, "nePriceVPC")
                                                                                           C(f, "nePriceVPC").Text = "120"
                                                                                           ' Focus leaves the net price field before the margin
                                                                                           ' is read. The test expects (120 − 80) / 80 = 50%.
                                                                                           f.ActiveControl = C(f, "neDobavljacRabat")
                                                                                           dMarza = CDbl(Ctl(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor)(f, "neMarza").Value)
                                                                                           ' A 10% supplier discount lowers the cost from 80 to
                                                                                           ' 72. Keeping the 50% margin gives 72 × 1.5 = 108.
                                                                                           C(f, "neDobavljacRabat").Text = "10"
                                                                                           ' Focus moves off the discount field before Save.
                                                                                           f.ActiveControl = C(f, "nePriceMPC")
                                                                                           Press(f, "btnSave")
                                                                                           Press(f, "btnClose")
                                                                                       End Sub, Sub() ELTAREN.mod_Functions.ShowArticalDetail(oNew.ArticleID)))))
        Assert.Equal(50.0, dMarza)
        ' The stored net price must be the re-priced 108, not the 120 that was typed.
        Assert.Equal(108.0, New FIN_Artical(oNew.ArticleID).PRICE)
    End Sub
End Class

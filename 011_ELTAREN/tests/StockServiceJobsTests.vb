Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Warehouse, production and service jobs started as the program starts them: a new stock-take from its list, the
''' stock report on a day with its progress window, a purchase order refused without a status, a new normative from the
''' normatives list, the car service order's fields and lines. Cards and pickers are answered through WhileOpen,
''' message boxes through MessagesOf.
''' </summary>
Public Class StockServiceJobsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>What the splash leaves behind a good check: the local settings file (a module's start reads it again), DB_SETTINGS, a logged user.</summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "stock_service_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8, .ConnectionString = oDB.ConnString}
        G_Postavke_LOCAL.Save()
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
    End Sub

    Private Shared Function NewArticle(ByVal sNaziv As String, ByVal dNabava As Double, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "J-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE_NABAVA = dNabava,
                                       .MPC = dMPC, .PRICE = dMPC / 1.25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        G_Articles = Nothing
        Return o.ArticleID
    End Function

    ''' <summary>A warehouse holding 10 of iA and 5 of iB (a goods receipt).</summary>
    Private Shared Function StockedWarehouse(ByVal iA As Integer, ByVal iB As Integer) As Integer
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        G_SKLADISTA = Nothing
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Assert.Empty(MessageBoxesOf(Sub() Assert.NotNull(WarehouseTests.Receipt(oSkl.ID, iComp, iA, iB, "R-" & Tag()))))
        Return oSkl.ID
    End Function

    ''' <summary>Runs oStep; a progress window still open after 30 s is closed and counted as stuck.</summary>
    Friend Shared Function StuckProgress(ByVal oStep As Action) As Boolean
        Dim bStuck As Boolean = False
        Using oGuard As New Timer With {.Interval = 30000}
            AddHandler oGuard.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.OfType(Of DRATATO.frm_HELP_PROGRES).ToList()
                                            bStuck = True
                                            f.Close()
                                        Next
                                    End Sub
            oGuard.Start()
            oStep()
        End Using
        Return bStuck
    End Function

    ''' <summary>
    ''' Runs oStep on a window thread of its own, as the launcher runs each module (frm_Main_NEW's m_Thread_*), while
    ''' this thread, the program's first window thread, shows a window as the launcher's main window: under Mono every
    ''' worker's completion comes to the first window thread, whichever thread started the worker.
    ''' </summary>
    Friend Shared Sub OnModuleThread(ByVal oStep As Action)
        Dim oError As Exception = Nothing
        Dim oThread As New Threading.Thread(Sub()
                                                Try
                                                    oStep()
                                                Catch ex As Exception
                                                    oError = ex
                                                End Try
                                            End Sub)
        oThread.SetApartmentState(Threading.ApartmentState.STA)
        Using frmMain As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(100, 100)}, oTimer As New Timer With {.Interval = 100}
            AddHandler frmMain.Shown, Sub() oThread.Start()
            AddHandler oTimer.Tick, Sub()
                                        If oThread.ThreadState <> Threading.ThreadState.Unstarted AndAlso Not oThread.IsAlive Then frmMain.Close()
                                    End Sub
            oTimer.Start()
            frmMain.ShowDialog()
        End Using
        If oError IsNot Nothing Then Throw New Exception(oError.Message, oError)
    End Sub

    ' The stock on a day of a warehouse (frm_RM_IZV_SkladisteZaDan_orig) after a receipt of 10 and 5, its two articles'
    ' supplier chosen, on a module's thread as the warehouse module opens it: Find, twice, lists each article with its
    ' stock and closes its progress window each time; Print shows the report of those rows.
    <Fact>
    Public Sub StockReport_FoundTwiceAndPrinted()
        Dim s As String = Tag()
        Dim iA As Integer = NewArticle("Lampa " & s, 2, 5), iB As Integer = NewArticle("Sklopka " & s, 4, 10)
        Dim iSkl As Integer = StockedWarehouse(iA, iB)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Elektro " & s & "'); SELECT LAST_INSERT_ID()"))
        Scalar("UPDATE ARTIKLI SET ART_DOBAVLJAC_ID = " & iComp & " WHERE ART_ID IN (" & iA & ", " & iB & ")")
        ' As in a fresh run no article table is loaded yet: the report's Find loads it (frm_BASE_DB_Get 704).
        G_Articles = Nothing
        Dim lStanje As New List(Of String)
        Dim sPdf As String = Nothing
        Dim bStuck As Boolean
        Dim iReports As Integer
        Dim lShown As List(Of String) = Nothing
        OnModuleThread(
            Sub()
                lShown = MessagesOf(
                    Sub()
                        bStuck = StuckProgress(
                            Sub()
                                Using frm As New frm_RM_IZV_SkladisteZaDan_orig(New BASE_FILTER With {.SKLADISTE_ID = iSkl, .SKLADISTE = "Skladište", .CompanyID_DOBAVLJAC = iComp, .DateFrom = Now.AddMinutes(1)}, False)
                                    Ctl(Of CheckBox)(frm, "cbCompanyDobavljac").Checked = True
                                    frm.Show()
                                    For i As Integer = 1 To 2
                                        Press(frm, "btnFind")
                                        lStanje.Add(String.Join("|", Ctl(Of UltraGrid)(frm, "grdItems").Rows.Cast(Of UltraGridRow).
                                            Select(Function(r) CStr(r.Cells("ART_NAZIV").Value) & "=" & CDbl(r.Cells("STANJE").Value)).OrderBy(Function(x) x)))
                                    Next
                                    iReports = WhileOpen(Of frm_Report)(Sub(rep)
                                                                            sPdf = PdfText(rep)
                                                                            rep.Close()
                                                                        End Sub, Sub() Press(frm, "btnPrint"))
                                End Using
                            End Sub)
                    End Sub)
            End Sub)
        Assert.Empty(lShown)
        Assert.False(bStuck)
        Dim sRows As String = "Lampa " & s & "=10|Sklopka " & s & "=5"
        Assert.Equal({sRows, sRows}, lStanje)
        Assert.Equal(1, iReports)
        Assert.Contains("Lampa " & s, sPdf)
        Assert.Contains("Sklopka " & s, sPdf)
    End Sub

    ''' <summary>Picks in a list form the row whose column sColumn holds oValue, with the given button.</summary>
    Private Shared Sub PickRow(ByVal f As Form, ByVal sColumn As String, ByVal oValue As Object, ByVal sButton As String)
        Dim grd As UltraGrid = Ctl(Of UltraGrid)(f, "grdItems")
        grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) Equals(r.Cells(sColumn).Value, oValue))
        Press(f, sButton)
    End Sub

    ' A new stock-take from the stock-takes list (Nova inventura, on a module's thread as the warehouse module opens
    ' it): the choice is refused without a warehouse; the warehouse picked and zero stock left out, the card opens in
    ' add mode with the warehouse's two articles at their book stock (10, 5); counted 9 and 5 it is saved, and the
    ' list then shows it.
    <Fact>
    Public Sub StockTake_StartedFromItsList()
        Dim s As String = Tag()
        Dim iA As Integer = NewArticle("Žarulja " & s, 1, 5), iB As Integer = NewArticle("Kabel " & s, 2, 10)
        Dim iSkl As Integer = StockedWarehouse(iA, iB)
        Dim lKnjige As List(Of String) = Nothing
        Dim bSaved As Boolean
        Dim iListed As Integer
        Dim lShown As List(Of String) = Nothing
        OnModuleThread(
            Sub()
                lShown = MessagesOf(
                    Sub()
                        Using frm As New frm_RM_INVENTURA_Administration(New BASE_FILTER With {.SKLADISTE_ID = iSkl, .SKLADISTE = "Skladište"}, False)
                            frm.Show()
                            Dim iChose As Integer
                            Assert.Equal(1, WhileOpen(Of frm_RM_INVENTURA)(
                                Sub(c)
                                    Dim dt As DataTable = CType(Ctl(Of UltraGrid)(c, "grdItems").DataSource, DataView).Table
                                    lKnjige = dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NAZIV")) & "=" & CDbl(r("QUANTITY_KNJIGOVOTSTVO"))).OrderBy(Function(x) x).ToList()
                                    c.SetArtCount(iA, 9)
                                    c.SetArtCount(iB, 5)
                                    Press(c, "btnSave")
                                    bSaved = c.ISChanged
                                    c.Close()
                                End Sub,
                                Sub() iChose = WhileOpen(Of frm_RM_INVENTURA_CHOSE)(
                                    Sub(f)
                                        f.m_Filter.SKLADISTE_ID = 0
                                        Press(f, "btnChose")
                                        Assert.Equal(1, WhileOpen(Of frm_RM_SkladisteLista)(Sub(l) PickRow(l, "SKL_ID", iSkl, "btnOK"), Sub() Press(f, "btnListaSkladista")))
                                        Ctl(Of CheckBox)(f, "cb_STATE_ZERO").Checked = True
                                        Press(f, "btnChose")
                                    End Sub, Sub() Press(frm, "btnNew"))))
                            Assert.Equal(1, iChose)
                            iListed = Ctl(Of UltraGrid)(frm, "grdItems").Rows.Count
                        End Using
                    End Sub)
            End Sub)
        ' The refused choice, then the card's question whether to load purchase prices (closed: no).
        Assert.Equal({"Odaberite skladište!", "Želite li učitati nabavne cijene?"}, lShown)
        Assert.Equal({"Kabel " & s & "=5", "Žarulja " & s & "=10"}, lKnjige)
        Assert.True(bSaved)
        Assert.Equal(1, iListed)
        Dim dtInv As DataTable = WarehouseTests.RunAction(628, New BASE_FILTER With {.SKLADISTE_ID = iSkl, .DateFrom = Today, .DateTo = Now.AddMinutes(1)})
        Dim oInv As New RM_Inventura(CInt(dtInv.Rows(0)("SI_ID")))
        Assert.Equal(New Decimal() {9D, 5D}, oInv.dtStavke.Select("", "SIS_ART_ID").Select(Function(r) CDec(r("SIS_COUNT_STVARNO"))).ToArray())
    End Sub

    ''' <summary>
    ''' A new service order from a service module's main window as the launcher opens it (its New page, the module's
    ''' own settings not loaded before: varConfig_FISKALIZACIJA Nothing): partner, type, status, worker and unit as the
    ''' pickers set them, oType typing the card's own fields; Add puts in two lines (2 and 1 of two articles of the
    ''' service warehouse, through the item dialog and the article list, with a description), Save stores the order. Returns its ID.
    ''' </summary>
    Private Shared Function NewServiceOrder(Of TMain As frm_Main_Module, TCard As Form)(ByVal aArticles As Integer(), ByVal oType As Action(Of TCard), ByVal oSaved As Action(Of TCard)) As Integer
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Servis " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        ' The service warehouse as the service settings store it (the module's start reads the settings again).
        Scalar("UPDATE DB_SETTINGS SET SER_SKLADISTE_ID = " & oSkl.ID & ", SER_HAVE_OPERACIJE = 0")
        G_Postavke_DB = New BASE_Postavke_System
        G_SKLADISTA = Nothing
        G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = True
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Servis_Registered = True, .IS_Robno_Registered = True}
        varConfig_FISKALIZACIJA = Nothing
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iVrsta As Integer = CInt(Scalar("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES ('Popravak'); SELECT LAST_INSERT_ID()"))
        Dim iStatus As Integer = CInt(Scalar("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES ('Zaprimljen'); SELECT LAST_INSERT_ID()"))
        Dim iOU As Integer = CInt(Scalar("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES ('Radiona'); SELECT LAST_INSERT_ID()"))
        Dim iID As Integer
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As TMain = Activator.CreateInstance(Of TMain)()
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of TCard)(
                        Sub(crd)
                            Dim oNalog As SER_Nalog = CType(crd.GetType().GetField("m_Nalog").GetValue(crd), SER_Nalog)
                            oNalog.COMPANY_ID = iComp
                            oNalog.VRSTA_ID = iVrsta
                            oNalog.STATUS_ID = iStatus
                            oNalog.USR_ID_ODRADIO = 1
                            oNalog.OrganisationUnitID = iOU
                            oType(crd)
                            For Each a As Integer() In {New Integer() {aArticles(0), 2}, New Integer() {aArticles(1), 1}}
                                Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(
                                    WhenReady(Of frm_FIN_ArticleList)(Function(l) Ctl(Of UltraGrid)(l, "grdItems").Rows.Count > 0, Sub(l) PickRow(l, "ART_ID", a(0), "btnChose")),
                                    Sub() Assert.Equal(1, WhileOpen(Of frm_SER_NALOG_ITEM_VPC)(
                                        WhenReady(Of frm_SER_NALOG_ITEM_VPC)(Function(f) C(f, "txtArtikal").Text <> "",
                                            Sub(f)
                                                Ctl(Of NumericUpDown)(f, "neKolicina").Value = a(1)
                                                C(f, "txtOpis").Text = "Ugradnja"
                                                Press(f, "btnOK")
                                            End Sub), Sub() Press(crd, "btnAdd")))))
                            Next
                            Press(crd, "btnSave")
                            iID = oNalog.ID
                            oSaved(crd)
                            crd.Close()
                        End Sub, Sub() frm.ShowPage("NEW_SERVICE_ORDER")))
                    ' Closed as after a confirmed exit question.
                    frm.var_IsFormCLOSE_OK = True
                    frm.Close()
                End Using
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown.Where(Function(x) x <> "Izlaz bez snimanja promjena?"))
        Return iID
    End Function

    ''' <summary>The stored order's fields and its lines (article=count).</summary>
    Private Shared Function Stored(ByVal iID As Integer) As String
        Return CStr(Scalar("SELECT CONCAT_WS('|', SN_PROIZVOD_OPREMA, SN_OPIS_KVARA, SN_PROIZVOD_MODEL, SN_PROIZVOD_SERIJSKI_BROJ, DATE(SN_DATUM_PRIJEMA) = CURDATE()) FROM SERVISNINALOZI WHERE SN_ID = " & iID)) & "|" &
            CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', ROUND(x.SNA_COUNT)) ORDER BY a.ART_NAZIV SEPARATOR ',') FROM SERVISNINALOZI_ARTIKLI x JOIN ARTIKLI a ON a.ART_ID = x.SNA_ART_ID WHERE x.SNA_SN_ID = " & iID))
    End Function

    ' A service work order (Radni nalog - servis) from the service module's New page: the subject, fault, model and
    ' serial number typed on the card, two lines added, the order is stored with them.
    <Fact>
    Public Sub ServiceOrder_StoredFromTheServiceModule()
        Dim s As String = Tag()
        Dim aArt As Integer() = {NewArticle("Ležaj " & s, 8, 12), NewArticle("Remen " & s, 4, 6)}
        Dim iID As Integer = NewServiceOrder(Of frm_Main_SERVIS, frm_SER_ServisniNalog_BASE)(aArt,
            Sub(crd)
                C(crd, "txtPredmetServisa").Text = "Perilica " & s
                C(crd, "txtOpisKvara").Text = "Ne centrifugira"
                C(crd, "txtPredmetModel").Text = "WM-7"
                C(crd, "txtPredmetSerijskiBroj").Text = "SN-1"
            End Sub, Sub(crd) Return)
        Assert.True(iID > 0)
        Assert.Equal("Perilica " & s & "|Ne centrifugira|WM-7|SN-1|1|Ležaj " & s & "=2,Remen " & s & "=1", Stored(iID))
    End Sub

    ' A car service order from the car-service module's New page: the subject, fault, model and chassis number typed,
    ' two lines added through Add, the order is stored with them; its delivered-against-invoiced list (DostavljenoFact)
    ' shows an issue note of 2 of the first article for it, none invoiced.
    <Fact>
    Public Sub CarServiceOrder_StoredWithItsFieldsAndLines()
        Dim s As String = Tag()
        Dim aArt As Integer() = {NewArticle("Filter ulja " & s, 8, 12), NewArticle("Ulje 5W30 " & s, 4, 6)}
        ' The car-service kind of order, as the local service settings store it.
        G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1
        G_Postavke_LOCAL.Save()
        Dim lDostava As List(Of String) = Nothing
        Dim iID As Integer
        Try
            iID = NewServiceOrder(Of frm_Main_AUTO_SERVIS, frm_SER_ServisniNalog_AUTO)(aArt,
                Sub(crd)
                    C(crd, "txtPredmetServisa").Text = "Golf " & s
                    C(crd, "txtOpisKvara").Text = "Mali servis"
                    C(crd, "txtVoziloModel").Text = "Golf VII"
                    C(crd, "txtVoziloSasija").Text = "WVW123"
                End Sub,
                Sub(crd)
                    Dim iNalog As Integer = crd.m_Nalog.ID
                    Dim iDoc As Integer = CInt(Scalar("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_SN_ID, SDZ_DATE_DOCUMENT) VALUES (" & G_Postavke_DB.SER_SKLADISTE_ID & ", 2, " & iNalog & ", NOW()); SELECT LAST_INSERT_ID()"))
                    Scalar("INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT) VALUES (" & iDoc & ", " & aArt(0) & ", 2)")
                    Assert.Equal(1, WhileOpen(Of frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO)(WhenReady(Of frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO)(
                        Function(f) Ctl(Of UltraGrid)(f, "grdItems").Rows.Count > 0,
                        Sub(f)
                            lDostava = Ctl(Of UltraGrid)(f, "grdItems").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("ART_NAZIV").Value) & "|" &
                                CDbl(r.Cells("KOL_DOSTAVLJENO").Value) & "|" & CDbl(r.Cells("KOL_FAKTURIRANO").Value) & "|" & CDbl(r.Cells("ODSTUPANJE").Value)).ToList()
                            f.Close()
                        End Sub), Sub() Press(crd, "btnDostavljenoFacturirano")))
                End Sub)
        Finally
            G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0
            G_Postavke_LOCAL.Save()
        End Try
        Assert.Equal("Golf " & s & "|Mali servis|Golf VII|WVW123|1|Filter ulja " & s & "=2,Ulje 5W30 " & s & "=1", Stored(iID))
        Assert.Equal({"Filter ulja " & s & "|2|0|2"}, lDostava)
    End Sub

    ' A new normative from the production module's normatives list (Novi normativ, materials chosen): Save without a
    ' title is refused; the product and two materials are picked from the article list, a material's quantity is
    ' changed in the grid and it is saved with them, and the list then shows it.
    <Fact>
    Public Sub Normative_CreatedFromItsList()
        Dim s As String = Tag()
        Dim iStol As Integer = NewArticle("Stol " & s, 100, 250), iDaska As Integer = NewArticle("Daska " & s, 5, 12), iVijak As Integer = NewArticle("Vijak " & s, 0.1, 0.2)
        Dim iNorm As Integer
        Dim lListed As List(Of String) = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_NormativList(False, Nothing, False)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_Normativ_P1)(
                        Sub(n)
                            Press(n, "btnSave")
                            Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Sub(l) PickRow(l, "ART_ID", iStol, "btnChose"), Sub() Press(n, "btnListArtikal")))
                            C(n, "txtNaslov").Text = "Stol hrastov " & s
                            For Each iMat As Integer In {iDaska, iVijak}
                                Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Sub(l) PickRow(l, "ART_ID", iMat, "btnChose"), Sub() Press(n, "btnAddItem")))
                            Next
                            Dim dt As DataTable = CType(Ctl(Of UltraGrid)(n, "grdItems").DataSource, DataTable)
                            dt.Rows.Cast(Of DataRow).First(Function(r) CStr(r("NAZIV")) = "Daska " & s)("QUANTITY") = 4
                            Press(n, "btnSave")
                            iNorm = n.m_Normativ.ID
                        End Sub,
                        Sub() Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(
                            Sub(f)
                                Dim grd As UltraGrid = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), UltraGrid)
                                grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = 1)
                                f.StartActiveRowOption()
                            End Sub, Sub() Press(frm, "btnNew")))))
                    lListed = Ctl(Of UltraGrid)(frm, "grdItems").Rows.Cast(Of UltraGridRow).Where(Function(r) CInt(r.Cells("NORM_ID").Value) = iNorm).
                        Select(Function(r) CStr(r.Cells("NORM_NAME").Value) & "|" & CStr(r.Cells("ART_NAZIV").Value)).ToList()
                End Using
            End Sub)
        Assert.Equal({"Upišite naslov normativa."}, lShown)
        Assert.Equal({"Stol hrastov " & s & "|Stol " & s}, lListed)
        Dim oStored As New MAT_Nornativ(iNorm)
        Assert.Equal(1, oStored.NORM_TYPE)
        Assert.Equal({"Daska " & s & "=4", "Vijak " & s & "=1"}, oStored.DT_ARTIKLI.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NAZIV")) & "=" & CDbl(r("QUANTITY"))).OrderBy(Function(x) x).ToArray())
    End Sub

End Class

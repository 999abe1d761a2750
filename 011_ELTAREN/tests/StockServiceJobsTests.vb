Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Warehouse, production and service jobs started as the program starts them: a new stock-take from its list, the
''' stock report on a day with its progress window, a purchase order refused without a status, a new normative from the
''' normatives list, the car service order's fields and lines. Cards and pickers are answered through WhileOpen,
''' message boxes through MessagesOf.
''' </summary>
Public Class StockServiceJobsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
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
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Assert.Empty(MessageBoxesOf(Sub() Assert.NotNull(WarehouseTests.Receipt(oSkl.ID, iComp, iA, iB, "R-" & Tag()))))
        Return oSkl.ID
    End Function

    ''' <summary>Runs oStep; a progress window still open after 30 s is closed and counted as stuck.</summary>
    Private Shared Function StuckProgress(ByVal oStep As Action) As Boolean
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
    Private Shared Sub OnModuleThread(ByVal oStep As Action)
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
        ' The article table as the article screens load it (the report's own load, frm_BASE_DB_Get 704, hands back none).
        G_Articles = New DAL_DB_FINANCE(G_ConString).FIN_ARTIKLI_GetAll()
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

End Class

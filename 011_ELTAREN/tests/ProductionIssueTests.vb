Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A production order's materials issued by its normative: the issue slip's import from the order (the slip's
''' "Ponovni unos artikala iz naloga" for a production order of a database with operations).
''' </summary>
Public Class ProductionIssueTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "production_issue_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8, .ConnectionString = oDB.ConnString}
        G_Postavke_LOCAL.Save()
        G_ConString = oDB.ConnString
        G_Postavke_DB = New BASE_Postavke_System
        G_Korisnik_Logged = New BASE_User(1)
        G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = True
    End Sub

    Private Shared Function NewMaterial(ByVal sNaziv As String) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "P-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 10, .MPC = 12.5,
                                       .IS_MATERIJAL = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    ' A production order of 2 tables by a normative of 4 boards and 16 screws: the issue slip of the order takes 8 and
    ' 32 at their price (10, as a line typed on it gets) and is stored for the order; imported again after that issue
    ' it takes nothing more. The order's card, its warehouse documents list closed, counts that slip on the list's
    ' button.
    <Fact>
    Public Sub ProductionOrder_IssuesItsNormativesMaterials()
        Dim s As String = Tag()
        Dim iDaska As Integer = NewMaterial("Daska " & s), iVijak As Integer = NewMaterial("Vijak " & s)
        Dim iNorm As Integer = CInt(Scalar("INSERT INTO NORMATIVS (NORM_NAME, NORM_TYPE) VALUES ('Stol " & s & "', 1); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO NORMATIV_ARTIKALS (NA_NORM_ID, NA_ARTIKAL_ID, NA_AMOUNT) VALUES (" & iNorm & ", " & iDaska & ", 4), (" & iNorm & ", " & iVijak & ", 16)")
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .ART_NORMATIV_ID = iNorm, .ART_COUNT = 2, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim iMT As Integer = CInt(Scalar("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES ('Proizvodnja " & s & "'); SELECT LAST_INSERT_ID()"))
        Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 1")
        G_Postavke_DB = New BASE_Postavke_System
        Dim lLines As New List(Of String)
        Try
            Dim lShown As List(Of String) = MessagesOf(
                Sub()
                    For Each bFirst As Boolean In {True, False}
                        Using frm As New frm_RM_IZDATNICA_ORIG
                            frm.Show()
                            frm.SetMode(3)
                            frm.SetSkladiste(1)
                            ' The order as the slip's order picker sets it.
                            frm.m_DODUMENT.SERVISNI_NALOG_ID = oNalog.ID
                            frm.m_DODUMENT.MJESTO_TROSKA_ID = iMT
                            Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(
                                Sub(f)
                                    Dim grd As UltraGrid = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), UltraGrid)
                                    grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = 6)
                                    f.StartActiveRowOption()
                                End Sub, Sub() Press(frm, "btnAutoImport")))
                            Dim dt As DataTable = CType(Ctl(Of UltraGrid)(frm, "grdStavke").DataSource, DataView).Table
                            lLines.Add(String.Join(",", dt.Rows.Cast(Of DataRow).Where(Function(r) Not CBool(r("DELETED"))).Select(Function(r) CStr(r("NAZIV")) & "=" & CDbl(r("QUANTITY")))))
                            If bFirst Then Press(frm, "btnSave")
                        End Using
                    Next
                    Using frm As New frm_SER_ServisniNalog_OPERACIJE
                        frm.Show()
                        frm.LoadData(New SER_Nalog(oNalog.ID))
                        Assert.Equal(1, WhileOpen(Of frm_RM_SO_BL_DOCUMENTI)(Sub(f) f.Close(), Sub() Press(frm, "btnSkladisniDokumenti")))
                        lLines.Add(C(frm, "btnSkladisniDokumenti").Text)
                    End Using
                End Sub)
            Assert.Empty(lShown)
        Finally
            Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 0")
            G_Postavke_DB = New BASE_Postavke_System
        End Try
        Assert.Equal({"Daska " & s & "=8,Vijak " & s & "=32", "", "Skladišni dokumenti (1)"}, lLines)
        Assert.Equal("Daska " & s & "=8@10/10,Vijak " & s & "=32@10/10", CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', ROUND(s.SDS_COUNT), '@', ROUND(s.SDS_PRICE_JED), '/', ROUND(s.SDS_PRICE_JED_TOTAL)) ORDER BY a.ART_NAZIV SEPARATOR ',') FROM SKL_DOK_STAVKE s JOIN SKL_DOK_ZAGLAVLJE z ON z.SDZ_ID = s.SDS_SDZ_ID JOIN ARTIKLI a ON a.ART_ID = s.SDS_ART_ID WHERE z.SDZ_SN_ID = " & oNalog.ID)))
    End Sub

    ' The goods check of production orders (Radni nalozi > "Provjera ulaza / izlaza robe"): an order whose material
    ' went to the transit warehouse and was all issued from it, with its product received at the issued value, is OK;
    ' an order that left 2 of 5 on the transit warehouse is marked with what is left.
    <Fact>
    Public Sub GoodsCheckOfProductionOrdersMarksWhatIsLeftOnTheTransitWarehouse()
        Dim s As String = Tag()
        Dim iMat As Integer = NewMaterial("Lim " & s)
        Dim iTranzit As Integer = CInt(Scalar("INSERT INTO SKLADISTA (SKL_NAME) VALUES ('Tranzit " & s & "'); SELECT LAST_INSERT_ID()"))
        Dim aNalog As New List(Of Integer)
        For i As Integer = 0 To 1
            Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
            oNalog.Insert()
            aNalog.Add(oNalog.ID)
        Next
        ' Order 1: 10 at 2 to the transit warehouse, 10 issued from it, the product received for 20.
        ' Order 2: 5 at 3 to the transit warehouse, 3 issued from it.
        For Each a As Object() In {New Object() {aNalog(0), 7, 1, iTranzit, 10, 2}, New Object() {aNalog(0), 2, iTranzit, 0, 10, 2}, New Object() {aNalog(0), 1, 1, 0, 1, 20},
                                   New Object() {aNalog(1), 7, 1, iTranzit, 5, 3}, New Object() {aNalog(1), 2, iTranzit, 0, 3, 3}}
            Dim iSDZ As Integer = CInt(Scalar("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SN_ID, SDZ_DOCUMENT_ID, SDZ_SKL_ID, SDZ_SKL_ID_2, SDZ_DATE_DOCUMENT) VALUES (" &
                                              a(0) & ", " & a(1) & ", " & a(2) & ", NULLIF(" & a(3) & ", 0), NOW()); SELECT LAST_INSERT_ID()"))
            Scalar("INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT, SDS_PRICE_JED_TOTAL) VALUES (" & iSDZ & ", " & iMat & ", " & a(4) & ", " & a(5) & ")")
        Next
        Scalar("UPDATE SKL_POSTAVKE SET SER_SKLAD_ID_TRANZIT_PROIZVODNJA = " & iTranzit)
        G_RM_POSTAVKE = Nothing
        Dim dvResult As DataView = Nothing, iElsewhere As Integer = 0
        Try
            ' This month's production orders, Svi (open and closed).
            Using frm As New frm_SER_IZV_PROVJERA_UI_ROBE(New BASE_FILTER With {.DateFrom = DateSerial(Now.Year, Now.Month, 1), .DateTo = Now.AddMinutes(1), .TIP_ID = 4, .INDEX = 2}, False)
                frm.Show()
                ' The worker's results change the rows bound to the grid on the form's own thread only.
                Dim iFormThread As Integer = Threading.Thread.CurrentThread.ManagedThreadId
                AddHandler Ctl(Of UltraGrid)(frm, "grdItems").InitializeLayout,
                    Sub(o, e)
                        AddHandler CType(Ctl(Of UltraGrid)(frm, "grdItems").DataSource, DataView).ListChanged,
                            Sub(o2, e2) If Threading.Thread.CurrentThread.ManagedThreadId <> iFormThread Then Threading.Interlocked.Increment(iElsewhere)
                    End Sub
                Assert.Empty(MessagesOf(Sub() WhileOpen(Of frm_HELP_PROGRES)(
                    Sub(f)
                        ' The worker fills each order's row; the dialog is closed here if it is still up when the last row is done.
                        Dim dv As DataView = CType(Ctl(Of UltraGrid)(frm, "grdItems").DataSource, DataView)
                        Dim oWatch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
                        While aNalog.Any(Function(id) IsDBNull(dv.Table.Select("SN_ID = " & id)(0)("STATUS_DESC"))) AndAlso oWatch.ElapsedMilliseconds < 20000
                            Application.DoEvents()
                            Threading.Thread.Sleep(20)
                        End While
                        If f.Visible Then f.Close()
                    End Sub, Sub() frm.btnFind_Click(Nothing, EventArgs.Empty))))
                dvResult = CType(Ctl(Of UltraGrid)(frm, "grdItems").DataSource, DataView)
            End Using
        Finally
            Scalar("UPDATE SKL_POSTAVKE SET SER_SKLAD_ID_TRANZIT_PROIZVODNJA = NULL")
            G_RM_POSTAVKE = Nothing
        End Try
        Dim r1 As DataRow = dvResult.Table.Select("SN_ID = " & aNalog(0))(0), r2 As DataRow = dvResult.Table.Select("SN_ID = " & aNalog(1))(0)
        Assert.Equal({"OK", "0", "20", "20"}, {CStr(r1("STATUS")), CStr(r1("ODSTUPANJE_COUNT_PROL")), CStr(r1("NABAVA_IZDATNICA")), CStr(r1("NABAVA_PRIMKA"))})
        Assert.Equal({"", "Nije razdužena sva roba sa prolaznog skladišta proizvodnje!", "2", "6"},
                     {CStr(r2("STATUS")), CStr(r2("STATUS_DESC")), CStr(r2("ODSTUPANJE_COUNT_PROL")), CStr(r2("ODSTUPANJE_NAB_PRICE_PROL"))})
        Assert.Equal(0, iElsewhere)
    End Sub

    ' The goods check's Zatvoreni lists the closed order of two (one open, one with the final status Završen) and
    ' Svi both, as its combo reads (Otvoreni, Zatvoreni, Svi); a double-click on a cell opens the order once.
    <Fact>
    Public Sub GoodsCheckListsClosedOrAllOrdersAsItsComboReads()
        Dim dDay As Date = DateSerial(2003, 5, 7)
        Dim aNalog As New List(Of Integer)
        For Each sStatus As String In {"Zaprimljen", "Završen"}
            Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = dDay,
                                             .STATUS_ID = CInt(Scalar("SELECT SNS_ID FROM SERVISNINALOZI_STATUS WHERE SNS_NAME = '" & sStatus & "'"))}
            oNalog.Insert()
            aNalog.Add(oNalog.ID)
        Next
        Dim lListed As New List(Of String), iOpened As Integer = 0
        Using frm As New frm_SER_IZV_PROVJERA_UI_ROBE(New BASE_FILTER With {.DateFrom = dDay, .DateTo = dDay, .TIP_ID = 4, .INDEX = 1}, False)
            frm.Show()
            Ctl(Of DateTimePicker)(frm, "dtStart").Value = dDay
            Ctl(Of DateTimePicker)(frm, "dtEnd").Value = dDay
            For Each iIndex As Integer In {1, 2}
                Ctl(Of ComboBox)(frm, "cmbComplete").SelectedIndex = iIndex
                WhileOpen(Of frm_HELP_PROGRES)(Sub(f) If f.Visible Then f.Close(), Sub() frm.btnFind_Click(Nothing, EventArgs.Empty))
                Dim dv As DataView = CType(Ctl(Of UltraGrid)(frm, "grdItems").DataSource, DataView)
                lListed.Add(String.Join(",", aNalog.Where(Function(id) dv.Table.Select("SN_ID = " & id).Length > 0).Select(Function(id) aNalog.IndexOf(id).ToString())))
            Next
            iOpened = WhileOpen(Of frm_SER_ServisniNalog_OPERACIJE)(Sub(f) f.Close(), Sub() EntryFormsTests.DoubleClickFirstCell(Ctl(Of UltraGrid)(frm, "grdItems")))
        End Using
        Assert.Equal({"1", "0,1"}, lListed)
        Assert.Equal(1, iOpened)
    End Sub

    ' The goods check's search that finds no order, on a module's thread as the work-order module opens it, ends by
    ' itself: its progress window closes with nothing to check.
    <Fact>
    Public Sub GoodsCheckWithNoOrderClosesItsProgressWindow()
        Dim bStuck As Boolean, iRows As Integer = -1
        StockServiceJobsTests.OnModuleThread(
            Sub()
                bStuck = StockServiceJobsTests.StuckProgress(
                    Sub()
                        Using frm As New frm_SER_IZV_PROVJERA_UI_ROBE(New BASE_FILTER With {.DateFrom = Now, .DateTo = Now, .TIP_ID = 4, .INDEX = 2}, False)
                            frm.Show()
                            Ctl(Of DateTimePicker)(frm, "dtStart").Value = DateSerial(2001, 1, 1)
                            Ctl(Of DateTimePicker)(frm, "dtEnd").Value = DateSerial(2001, 1, 1)
                            frm.btnFind_Click(Nothing, EventArgs.Empty)
                            iRows = Ctl(Of UltraGrid)(frm, "grdItems").Rows.Count
                        End Using
                    End Sub)
            End Sub)
        Assert.Equal(0, iRows)
        Assert.False(bStuck)
    End Sub

End Class

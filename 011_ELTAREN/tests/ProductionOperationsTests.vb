' Drives production work orders on a database with operations switched on through their real
' forms, and checks the rows they store. The constructor points the shared globals at the fixture
' database for each test instance. Setup rows (materials, technologies, machines, normatives,
' issued documents) are written by direct SQL or entity Insert calls. Each test sets
' DB_SETTINGS.SER_HAVE_OPERACIJE to 1 and rebuilds G_Postavke_DB, then resets both in Finally so
' the flag goes back to 0 even when an assertion fails. Listed and PickRow work as a pair with
' WhenReady: the first waits for a list form to fill, the second picks a row on it.
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The operations of a production work order (a database with operations): each added from the order's card through
''' the operation card (frm_SER_OPERACIJA), listed again on the reopened order, one's status changed on its card; the
''' receipt of the order's product.
''' </summary>
Public Class ProductionOperationsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' The application path is a temp folder suffixed with Tag(), and it is created before the
    ''' local settings are saved.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "production_operations_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8, .ConnectionString = oDB.ConnString}
        G_Postavke_LOCAL.Save()
        G_ConString = oDB.ConnString
        G_Postavke_DB = New BASE_Postavke_System
        G_Korisnik_Logged = New BASE_User(1)
        ' A new fiscalisation settings object is created for each test instance, beside the other
        ' globals.
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    ''' <summary>
    ''' Readiness check passed to WhenReady: it is true once grdItems has a row, so PickRow does not
    ''' search a grid that is still empty.
    ''' </summary>
    Private Shared Function Listed(ByVal f As Form) As Boolean
        Return Ctl(Of UltraGrid)(f, "grdItems").Rows.Count > 0
    End Function

    Friend Shared Sub PickRow(ByVal f As Form, ByVal sColumn As String, ByVal oValue As Object, ByVal sButton As String)
        Dim grd As UltraGrid = Ctl(Of UltraGrid)(f, "grdItems")
        ' Both sides go through CStr, so an Integer ID matches the cell's value whatever its
        ' numeric type. First throws when no row matches, which fails the test.
        grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) Equals(CStr(r.Cells(sColumn).Value), CStr(oValue)))
        Press(f, sButton)
    End Sub

    ''' <summary>A product (goods) stored with its normative; returns the normative's ID.</summary>
    Private Shared Function ProductNormative(ByVal sNaziv As String) As Integer
        Dim oProduct As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "N-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 100, .MPC = 125,
                                              .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        oProduct.Insert()
        ' Links the normative to the product through NORM_ARTIKAL_ID. LAST_INSERT_ID in the same
        ' batch returns the new normative's key.
        Return CInt(Scalar("INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID, NORM_TYPE) VALUES ('" & sNaziv & "', " & oProduct.ArticleID & ", 1); SELECT LAST_INSERT_ID()"))
    End Function

    ' A production order (a table by its normative) gets two operations from its card (Rezanje with 3 boards of
    ' material, Lakiranje), each of the technology picked from its list, whose one machine (30 an hour) comes with it,
    ' and of the default operation status; the order opened again lists both; the second one's status set to Završena
    ' on its card (Edit, status list, Save) is shown on the order and stored; that card offers the table's documents.
    <Fact>
    Public Sub ProductionOrder_OperationsSavedListedAndStatusChanged()
        Dim s As String = Tag()
        Dim oArt As New FIN_Artical With {.NAZIV = "Daska " & s, .SIFRA = "O-" & s, .MJERA = "kom", .TAXES_ID = 1, .PRICE = 8, .MPC = 10,
                                          .IS_MATERIJAL = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        oArt.Insert()
        ' Reset after the insert, as G_TEHNOLOGIJE is after the technology below, so a list filled
        ' earlier is not reused.
        G_Articles = Nothing
        Dim iTeh As Integer = CInt(Scalar("INSERT INTO TEHNOLOGIJE (TEH_NAZIV, TEH_PRICE_USER_SAT_VPC) VALUES ('Stolarija " & s & "', 20); SELECT LAST_INSERT_ID()"))
        ' The machine is tied to the technology through the LAST_INSERT_ID of the STROJEVIOPREMA
        ' insert in the same batch. The final query expects its price of 30 on both operations.
        Scalar("INSERT INTO STROJEVIOPREMA (SO_NAZIV, SO_PRICE_SAT_VPC) VALUES ('Pila " & s & "', 30); INSERT INTO TEHNOLOGIJE_STROJEVI (TS_TEH_ID, TS_STROJ_ID) VALUES (" & iTeh & ", LAST_INSERT_ID())")
        G_TEHNOLOGIJE = Nothing
        ' The default status is set by both ID and name. Both new operations are expected to list
        ' as "U tijeku".
        G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS_ID = CInt(Scalar("SELECT SNS_ID FROM SERVISNINALOZI_STATUS WHERE SNS_NAME = 'U tijeku'"))
        G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS = "U tijeku"
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .ART_NORMATIV_ID = ProductNormative("Stol " & s), .ART_COUNT = 1, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Stol " & s,
                                         .COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        ' Operations are on from here, and settings are reloaded so the forms see the flag. The
        ' Finally block undoes both.
        Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 1")
        G_Postavke_DB = New BASE_Postavke_System
        Dim lListed As New List(Of String)
        Dim bDokumenti As Boolean = False
        Try
            Dim lShown As List(Of String) = MessagesOf(
                Sub()
                    Using frm As New frm_SER_ServisniNalog_OPERACIJE
                        frm.Show()
                        frm.LoadData(New SER_Nalog(oNalog.ID))
                        ' Each pass opens one operation card from btnAdd_Operacija. On that card
                        ' the technology is picked by TEH_ID and the description is typed. Only
                        ' Rezanje gets a material. The card is saved, then closed.
                        For Each sOpis As String In {"Rezanje", "Lakiranje"}
                            Assert.Equal(1, WhileOpen(Of frm_SER_OPERACIJA)(
                                Sub(op)
                                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(WhenReady(Of frm_ITEM_LIST)(AddressOf Listed, Sub(l) PickRow(l, "TEH_ID", iTeh, "btnChose")),
                                                                                Sub() Press(op, "btnListTehnologies")))
                                    C(op, "txtOpis").Text = sOpis
                                    If sOpis = "Rezanje" Then
                                        ' The article pick opens frm_SER_NALOG_ITEM_VPC. That
                                        ' dialog counts as ready once txtArtikal is filled, and
                                        ' then quantity 3 is confirmed with OK.
                                        Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(WhenReady(Of frm_FIN_ArticleList)(AddressOf Listed, Sub(l) PickRow(l, "ART_ID", oArt.ArticleID, "btnChose")),
                                            Sub() Assert.Equal(1, WhileOpen(Of frm_SER_NALOG_ITEM_VPC)(WhenReady(Of frm_SER_NALOG_ITEM_VPC)(Function(f) C(f, "txtArtikal").Text <> "",
                                                Sub(f)
                                                    Ctl(Of NumericUpDown)(f, "neKolicina").Value = 3
                                                    Press(f, "btnOK")
                                                End Sub), Sub() Press(op, "btnAddMaterijal")))))
                                    End If
                                    Press(op, "btnSave")
                                    Press(op, "btnClose")
                                End Sub, Sub() Press(frm, "btnAdd_Operacija")))
                        Next
                    End Using
                    Using frm As New frm_SER_ServisniNalog_OPERACIJE
                        frm.Show()
                        frm.LoadData(New SER_Nalog(oNalog.ID))
                        Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdOperacije")
                        ' Each row is recorded as description=status. The first snapshot must be
                        ' "Rezanje=U tijeku,Lakiranje=U tijeku".
                        lListed.Add(String.Join(",", grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("SNO_OPIS").Value) & "=" & CStr(r.Cells("SNS_NAME").Value))))
                        ' Lakiranje is made the active row so btnDetail_Operacija opens that
                        ' operation's card.
                        grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SNO_OPIS").Value) = "Lakiranje")
                        Assert.Equal(1, WhileOpen(Of frm_SER_OPERACIJA)(
                            Sub(op)
                                Press(op, "btnEdit")
                                Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(WhenReady(Of frm_SER_StatusLista)(AddressOf Listed, Sub(l) PickRow(l, "SNS_NAME", "Završena", "btnOK")), Sub() Press(op, "btnListStatus")))
                                Press(op, "btnSave")
                                ' Read after Save, while the card is still open.
                                bDokumenti = C(op, "btnDokumentiArtikal").Enabled
                            End Sub, Sub() Press(frm, "btnDetail_Operacija")))
                        ' The grid is fetched again after the card closes. This second snapshot
                        ' must show Lakiranje as Završena.
                        grd = Ctl(Of UltraGrid)(frm, "grdOperacije")
                        lListed.Add(String.Join(",", grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("SNO_OPIS").Value) & "=" & CStr(r.Cells("SNS_NAME").Value))))
                    End Using
                End Sub)
            Assert.Empty(lShown)
        Finally
            Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 0")
            G_Postavke_DB = New BASE_Postavke_System
        End Try
        Assert.Equal({"Rezanje=U tijeku,Lakiranje=U tijeku", "Rezanje=U tijeku,Lakiranje=Završena"}, lListed)
        Assert.True(bDokumenti)
        ' Each operation gives description|technology|worker hour price (20 from
        ' TEH_PRICE_USER_SAT_VPC)|machine|machine hour price (30)|materials. IFNULL turns a
        ' missing material list into an empty string, which CONCAT_WS keeps, so Lakiranje ends in
        ' a trailing "|".
        Assert.Equal("Rezanje|Stolarija " & s & "|20.0000|Pila " & s & "|30.0000|Daska " & s & "=3;Lakiranje|Stolarija " & s & "|20.0000|Pila " & s & "|30.0000|",
                     CStr(Scalar("SELECT GROUP_CONCAT(CONCAT_WS('|', o.SNO_OPIS, t.TEH_NAZIV, o.SNO_PRICE_SAT_VPC_RADNIK, so.SO_NAZIV, o.SNO_PRICE_SAT_VPC_STROJ, " &
                                 "IFNULL((SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', ROUND(x.SNOA_COUNT))) FROM SERVISNINALOZI_OPERACIJE_ARTIKLI x JOIN ARTIKLI a ON a.ART_ID = x.SNOA_ART_ID WHERE x.SNOA_SNO_ID = o.SNO_ID), '')) " &
                                 "ORDER BY o.SNO_ID SEPARATOR ';') FROM SERVISNINALOZI_OPERACIJE o JOIN TEHNOLOGIJE t ON t.TEH_ID = o.SNO_TEH_ID LEFT JOIN STROJEVIOPREMA so ON so.SO_ID = o.SNO_STROJ_ID WHERE o.SNO_SN_ID = " & oNalog.ID)))
    End Sub

    ' The product receipt of a production order of 2 tables by the table's normative, whose materials were issued for
    ' 90 (9 pieces at 10): the order's lines loaded into a new receipt (as its order list loads them) are one line, 2
    ' tables at 45.
    <Fact>
    Public Sub ProductionOrder_ProductReceivedAtTheCostOfTheIssuedMaterials()
        Dim s As String = Tag()
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .ART_NORMATIV_ID = ProductNormative("Stol " & s), .ART_COUNT = 2, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        ' Issued material for the order: a document 2 header with one line of 9 pieces at
        ' SDS_PRICE_JED_TOTAL 10 on the lowest ART_ID, so 90 in all.
        Scalar("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SN_ID, SDZ_DOCUMENT_ID, SDZ_SKL_ID, SDZ_DATE_DOCUMENT) VALUES (" & oNalog.ID & ", 2, 1, NOW()); " &
               "INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT, SDS_PRICE_JED_TOTAL) VALUES (LAST_INSERT_ID(), (SELECT MIN(ART_ID) FROM ARTIKLI), 9, 10)")
        Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 1")
        G_Postavke_DB = New BASE_Postavke_System
        Dim sLines As String = Nothing
        Try
            Assert.Empty(MessagesOf(
                Sub()
                    Using frm As New frm_RM_PRIMKA_ORIG
                        frm.Show()
                        frm.SetMode(3)
                        frm.SetSkladiste(1)
                        frm.LoadSN_Articles(New SER_Nalog(oNalog.ID), False)
                        ' Each receipt line is read as name=quantity@price.
                        sLines = String.Join(",", CType(Ctl(Of UltraGrid)(frm, "grdStavke").DataSource, DataView).Table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NAZIV")) & "=" & CDbl(r("QUANTITY")) & "@" & CDbl(r("PRICE"))))
                    End Using
                End Sub))
        Finally
            Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 0")
            G_Postavke_DB = New BASE_Postavke_System
        End Try
        ' 9 × 10 = 90 spread over ART_COUNT 2 gives 45 per table, on a single product line.
        Assert.Equal("Stol " & s & "=2@45", sLines)
    End Sub

End Class

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' More service-area jobs through ELTAREN's own forms against a fresh database (StartDatabase): the salon work order
''' (frm_FRIZ_Nalog) with its articles, billed through the retail bill form as its Bill button does it; production
''' normatives (frm_NormativList / frm_Normativ_P1); the operations order's Edit / Cancel / Save; the base, car and
''' optometry orders billed from their actions menus, a template without its file picked from the optometry order's actions menu, the base order's intake receipt printed, a billed order's prints; a prescription (frm_Recept), one taken from another branch's database, and its list; the equipment card and an equipment action's card; the machine editor (frm_SER_Stroj) from the machines list; a base order's status changed on its card, and the final status refused while its goods are not issued; the status
''' changed on the car, operations and optometry cards; the issue document of an order from its normatives; an operations
''' normative (frm_Normativ_P2_Operacije) from an order's subject; a production work order from a seller order; the car order's history. Pickers
''' and cards the steps open are answered through WhileOpen, message boxes through MessagesOf.
''' </summary>
Public Class ServiceMoreTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Maloprodaja_Registered = True}
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_ser_" & m_sTag) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    ''' <summary>
    ''' The closing question of a card left in edit mode: FormDriving.MessagesOf answers it OK, so a card closed
    ''' after its job (or after a failed answer) leaves its ShowDialog; every other box is closed (Cancel / No).
    ''' </summary>
    Private ReadOnly m_sAccept As String = "Izlaz bez snimanja promjena?"

    ''' <summary>
    ''' An answer for WhileOpen that cannot leave a modal form open: a failure is noted in m_lErrors and the form is
    ''' closed, its closing question answered OK (Close ends its ShowDialog; a Dispose inside the modal loop would not
    ''' under Mono).
    ''' </summary>
    Private ReadOnly m_lErrors As New List(Of String)
    Private Function Safe(Of T As Form)(ByVal oAnswer As Action(Of T)) As Action(Of T)
        Return Sub(f As T)
                   Try
                       oAnswer(f)
                   Catch ex As Exception
                       m_lErrors.Add(GetType(T).Name & ": " & ex.Message)
                       f.Close()
                   End Try
               End Sub
    End Function

    ''' <summary>
    ''' For a form that loads its data through frm_BASE_DB_Get while it opens (WhileOpen sees it already then): the
    ''' answer runs once that query's dialog is gone and bLoaded says the data is there (at most ~20 s later), from a
    ''' timer of its own.
    ''' </summary>
    Private Function WhenLoaded(Of T As Form)(ByVal bLoaded As Func(Of T, Boolean), ByVal oAnswer As Action(Of T)) As Action(Of T)
        Return Sub(f As T)
                   Dim iTicks As Integer = 0
                   Dim oWait As New Timer With {.Interval = 100}
                   AddHandler oWait.Tick, Sub()
                                              iTicks += 1
                                              If (Application.OpenForms.OfType(Of frm_BASE_DB_Get).Any() OrElse Not bLoaded(f)) AndAlso iTicks < 200 Then Exit Sub
                                              oWait.Dispose()
                                              Safe(oAnswer)(f)
                                          End Sub
                   oWait.Start()
               End Sub
    End Function

    Friend Shared Function Exec(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To args.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function NewArticle(ByVal sNaziv As String, ByVal dMPC As Double, ByVal bUsluga As Boolean) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "S-" & Guid.NewGuid().ToString("N").Substring(0, 8),
                                       .MJERA = "kom", .TAXES_ID = 1, .PRICE = dMPC / 1.25, .MPC = dMPC, .IS_ROBA = Not bUsluga, .IS_USLUGA = bUsluga}
        o.Insert()
        G_Articles = Nothing
        Return o.ArticleID
    End Function

    ''' <summary>The retail settings a bill needs: its warehouse, cash, premises and payment device.</summary>
    Private Sub SetUpRetail()
        Exec("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES (@p0, 1, 1)", "Gotovina " & m_sTag)
        Dim iCash As Integer = CInt(Exec("SELECT MAX(PAY_ID) FROM PAYMENT_TYPES WHERE PAY_NAME = @p0", "Gotovina " & m_sTag))
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Salon " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {
            .SKLADISTE_MP_ID = oSkl.ID, .MP_NACIN_PLACANJA_ID = iCash, .MP_NACIN_PLACANJA = "Gotovina " & m_sTag,
            .MP_NACIN_PLACANJA_PTF = "G", .MP_ISPIS_INDEX = 1, .POVRAT_NOVCA = False}
        G_MP_SKLADISTE = New RM_Skladiste(oSkl.ID)
        G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "S" & m_sTag,
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        G_POSLOVNI_PROSTOR_MP = New FIS_PoslovniProstor(CInt(oPP.ID))
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "1", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        G_NAPLATNI_UREDJAJ_MP = New FIS_NaplatniUredjaj(oNU.ID)
        G_PAYMENT_TYPES = Nothing
        Exec("UPDATE USERS SET USR_OIB = @p0 WHERE USR_ID = 1", "69435151530")
        G_AllUsers = Nothing
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ''' <summary>Picks the first row of a list form whose search box finds sFind, with the given button.</summary>
    Private Shared Sub PickIn(ByVal f As Form, ByVal sFind As String, ByVal sButton As String)
        C(f, "txtFind").Text = sFind
        Dim grd As UltraGrid = CType(C(f, "grdItems"), UltraGrid)
        Assert.True(grd.Rows.Count > 0, f.GetType().Name & ": nothing found for " & sFind)
        grd.ActiveRow = grd.Rows(0)
        Press(f, sButton)
    End Sub

    ' A salon order: the contact list opens with the new order and a contact is picked; Save without a status is
    ' refused; with the status it is stored; two articles are added from the article list (2 and 1 pieces); its Bill
    ' button opens the retail bill with them, saved for cash; a second Bill only offers to open that bill; the client's
    ' visit history (the salon's report) lists the items with their bill, and a double-click on one opens the order once.
    <Fact>
    Public Sub SalonOrder_StoredWithItems()
        Dim sKontakt As String = "Klijentica" & m_sTag
        Dim sKontaktID As String = Guid.NewGuid().ToString()
        Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Ana', @p1)", sKontaktID, sKontakt)
        Dim sStatus As String = "Otvoren " & m_sTag
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0)", sStatus)
        Dim sSisanje As String = "Šišanje " & m_sTag, sSampon As String = "Šampon " & m_sTag
        NewArticle(sSisanje, 15, True)
        NewArticle(sSampon, 8.5, False)

        SetUpRetail()
        Dim iBillsBefore As Integer = CInt(Exec("SELECT COUNT(*) FROM BILLS"))
        Dim frm As frm_FRIZ_Nalog = Nothing
        Dim lHistory As List(Of String) = Nothing, iOpened As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                frm = New frm_FRIZ_Nalog
                Try
                    frm.SetMode(3)
                    Assert.Equal(1, WhileOpen(Of frm_BASE_ContactList)(Safe(Of frm_BASE_ContactList)(Sub(f) PickIn(f, sKontakt, "btnChose")), Sub() frm.Show()))
                    Press(frm, "btnSave")
                    Assert.False(frm.ISChanged)
                    Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sStatus, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                    CType(C(frm, "txtOpisKvara"), Object).Text = "Šišanje i pranje"
                    Press(frm, "btnSave")
                    Assert.True(frm.ISChanged)
                    Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Safe(Of frm_FIN_ArticleList)(
                                 Sub(f)
                                     CType(C(f, "neCount"), Object).Value = 2
                                     PickIn(f, sSampon, "btnChose")
                                     CType(C(f, "neCount"), Object).Value = 1
                                     PickIn(f, sSisanje, "btnChose")
                                     Press(f, "btnClose")
                                 End Sub), Sub() Press(frm, "btnArticleList")))
                    Assert.Equal(1, WhileOpen(Of frm_FIN_Bill_MP)(Safe(Of frm_FIN_Bill_MP)(
                                 Sub(f)
                                     Press(f, "btnSave")
                                     Assert.True(f.ISChanged)
                                     If C(f, "btnClose").Visible Then
                                         Press(f, "btnClose")
                                     Else
                                         ' The stored bill is left in edit mode (frm_FIN_Bill_MP.Modes.vb):
                                         ' its closing question is answered OK.
                                         f.Close()
                                     End If
                                 End Sub), Sub() Press(frm, "btnBill")))
                    Assert.Empty(m_lErrors)
                    ' Billed once: the Bill button now only offers to open that bill (answered No); no second bill form opens.
                    Assert.Equal(0, WhileOpen(Of frm_FIN_Bill_MP)(Sub(f)
                                                                     f.Close()
                                                                 End Sub, Sub() Press(frm, "btnBill")))
                    ' The client's visit history (the salon's report of work done) lists both items with the bill.
                    Assert.Equal(1, WhileOpen(Of frm_IZV_FRIZ_RADNJE)(WhenLoaded(Of frm_IZV_FRIZ_RADNJE)(Function(f) CType(C(f, "grdItems"), UltraGrid).DataSource IsNot Nothing,
                                 Sub(f)
                                     Dim grd As UltraGrid = CType(C(f, "grdItems"), UltraGrid)
                                     lHistory = grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("ART_NAZIV").Value) & "|" & CStr(r.Cells("BL_LABEL").Value)).ToList()
                                     ' A double-click on a cell of the history opens its order once.
                                     WhileOpen(Of frm_FRIZ_Nalog)(Sub(n)
                                                                     If n IsNot frm Then iOpened += 1 : n.Close()
                                                                 End Sub, Sub() EntryFormsTests.DoubleClickFirstCell(grd))
                                     f.Close()
                                 End Sub), Sub() Press(frm, "btnHistoryVisit")))
                Finally
                    frm.Dispose()
                End Try
            End Sub, m_sAccept)
        Dim iNalog As Integer = CInt(Exec("SELECT MAX(SN_ID) FROM SERVISNINALOZI WHERE SN_CONTACT_ID = @p0", sKontaktID))
        Dim oNalog As New SER_Nalog(iNalog)
        Assert.Equal(sKontakt, oNalog.CONTACT_NAME.Split(" "c).Last())
        Assert.Equal(3, oNalog.TIP_ID)
        Assert.Equal(2, oNalog.dtArticals.Rows.Count)
        Assert.Equal({"Odaberite status naloga!", "Iz naloga je već kreiran račun " & oNalog.BILL_LABEL & "!" & vbCrLf & "Želite li ga otvoriti?"},
                     lShown.Where(Function(s) s <> m_sAccept))
        Assert.True(oNalog.BILL_ID > 0)
        Assert.Equal(iBillsBefore + 1, CInt(Exec("SELECT COUNT(*) FROM BILLS")))
        Dim oBill As New FIN_Bill(oNalog.BILL_ID)
        Assert.Equal(iNalog, oBill.SERVICE_NALOG_ID)
        Assert.Equal(2 * 8.5 + 15, oBill.Fisk_total, 2)
        Assert.Equal({sSampon & "|" & oNalog.BILL_LABEL, sSisanje & "|" & oNalog.BILL_LABEL}, lHistory.OrderBy(Function(x) x).ToArray())
        Assert.Equal(1, iOpened)
    End Sub

    ' A stored salon order gets a service line through "Dodavanje stavke" (btnAdd): the item dialog's article list
    ' picks the service, 2 of it are typed, OK; the line is stored on the order and its grid shows it reloaded.
    <Fact>
    Public Sub SalonOrder_LineAddedIsStored()
        Dim sKontakt As String = "Klijent" & m_sTag
        Dim sKontaktID As String = Guid.NewGuid().ToString()
        Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Iva', @p1)", sKontaktID, sKontakt)
        Dim sStatus As String = "Naručen " & m_sTag
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0)", sStatus)
        Dim sFen As String = "Feniranje " & m_sTag
        NewArticle(sFen, 12, True)
        Dim iRows As Integer
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FRIZ_Nalog
                    frm.SetMode(3)
                    Assert.Equal(1, WhileOpen(Of frm_BASE_ContactList)(Safe(Of frm_BASE_ContactList)(Sub(f) PickIn(f, sKontakt, "btnChose")), Sub() frm.Show()))
                    Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sStatus, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                    Press(frm, "btnSave")
                    Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Safe(Of frm_FIN_ArticleList)(Sub(f) PickIn(f, sFen, "btnChose")),
                        Sub() Assert.Equal(1, WhileOpen(Of frm_SER_NALOG_ITEM_MPC)(WhenLoaded(Of frm_SER_NALOG_ITEM_MPC)(Function(f) C(f, "txtArtikal").Text <> "",
                            Sub(f)
                                Ctl(Of NumericUpDown)(f, "neKolicina").Value = 2
                                Press(f, "btnOK")
                            End Sub), Sub() Press(frm, "btnAdd")))))
                    iRows = Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Count
                    frm.ISChanged = False
                End Using
            End Sub, m_sAccept)
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal(sFen & "=2", CStr(Exec("SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', ROUND(x.SNA_COUNT))) FROM SERVISNINALOZI_ARTIKLI x JOIN ARTIKLI a ON a.ART_ID = x.SNA_ART_ID JOIN SERVISNINALOZI n ON n.SN_ID = x.SNA_SN_ID WHERE n.SN_CONTACT_ID = @p0", sKontaktID)))
        Assert.Equal(1, iRows)
    End Sub

    ' The operations order (its joined handlers): partner, kind, status and worker picked through its list
    ' buttons and saved; Edit then Cancel restores the stored subject; Edit then Save stores the new one.
    <Fact>
    Public Sub OperationsOrder_ListsEditCancelAndSave()
        Dim sFirma As String = "Pilana " & m_sTag, sVrsta As String = "Izrada " & m_sTag, sStatus As String = "U radu " & m_sTag
        Exec("INSERT INTO COMPANY (CompanyName) VALUES (@p0)", sFirma)
        Exec("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES (@p0)", sVrsta)
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0)", sStatus)
        Dim bOK As Boolean
        MessagesOf(Sub() bOK = LoadPostavkeDB())
        Dim iID As Integer
        Dim sCancelled As String = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_ServisniNalog_OPERACIJE
                    frm.Show()
                    frm.SetMode(3)
                    C(frm, "txtPredmetServisa").Text = "Ormar"
                    Assert.Equal(1, WhileOpen(Of frm_BASE_CompanyList)(Safe(Of frm_BASE_CompanyList)(Sub(f) PickIn(f, sFirma, "btnChose")), Sub() Press(frm, "btnListComp")))
                    Assert.Equal(1, WhileOpen(Of frm_SER_VrstaLista_ORG)(Safe(Of frm_SER_VrstaLista_ORG)(Sub(f) PickIn(f, sVrsta, "btnOK")), Sub() Press(frm, "btnListNalogType")))
                    Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sStatus, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                    Assert.Equal(1, WhileOpen(Of frm_BASE_UserList_1)(Safe(Of frm_BASE_UserList_1)(Sub(f) PickIn(f, "admin", "btnChose")), Sub() Press(frm, "btnListUsers")))
                    Assert.Empty(m_lErrors)
                    Press(frm, "btnSave")
                    Assert.True(frm.ISChanged)
                    iID = frm.m_Nalog.ID
                    Press(frm, "btnEdit")
                    C(frm, "txtPredmetServisa").Text = "Komoda"
                    Press(frm, "btnCancel")
                    sCancelled = C(frm, "txtPredmetServisa").Text
                    Press(frm, "btnEdit")
                    C(frm, "txtPredmetServisa").Text = "Ormar s policama"
                    Press(frm, "btnSave")
                    Press(frm, "btnClose")
                    Assert.False(frm.Visible)
                End Using
            End Sub, m_sAccept)
        Assert.Empty(lShown)
        Assert.Equal("Ormar", sCancelled)
        Dim oNalog As New SER_Nalog(iID)
        Assert.Equal("Ormar s policama", oNalog.PROIZVOD_OPREMA)
        Assert.Equal(sVrsta, oNalog.VRSTA)
        Assert.Equal(sStatus, oNalog.STATUS)
        Assert.Equal(1, oNalog.USR_ID_ODRADIO)
        Assert.Equal(sFirma, oNalog.COMPANY_NAME)
    End Sub

    ' A stored operations order with two items, opened as the program opens it (ShowServisniNalogDetail), billed from
    ' its actions menu ("Novi račun"): the retail bill takes both items, the goods with its barcode, and is saved with
    ' the barcode check on; the order shows the bill.
    <Fact>
    Public Sub OperationsOrder_BilledFromItsActionsMenu()
        SetUpRetail()
        Dim iRad As Integer = NewArticle("Rad stolara " & m_sTag, 40, True)
        Dim iLak As Integer = NewArticle("Lak " & m_sTag, 9.6, False)
        Exec("UPDATE ARTIKLI SET ART_BAR_KOD = @p0 WHERE ART_ID = @p1", "385" & m_sTag, iLak)
        G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT = True
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Gotov " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Vrata",
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        For Each a In {(iRad, 3.0, 40.0), (iLak, 2.0, 9.6)}
            Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = a.Item1, .ARTIKAL_OPIS = New FIN_Artical(a.Item1).NAZIV, .COUNT = a.Item2, .PRICE = a.Item3 / 1.25,
                                                        .MPC = a.Item3, .MPC_WITH_DISCOUNT = a.Item3, .TAXES_ID = 1, .USER_ID = 1}
            oItem.Insert()
        Next
        Dim iBills As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_OPERACIJE)(Safe(Of frm_SER_ServisniNalog_OPERACIJE)(
                    Sub(frm)
                        WhileOpen(Of frm_BASE_ChoseFORM)(Safe(Of frm_BASE_ChoseFORM)(
                            Sub(f)
                                Dim grd As UltraGrid = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), UltraGrid)
                                grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = 1)
                                f.StartActiveRowOption()
                            End Sub),
                            Sub() iBills = WhileOpen(Of frm_FIN_Bill_MP)(Safe(Of frm_FIN_Bill_MP)(
                                Sub(f)
                                    Assert.Equal(2, CType(C(f, "grdStavke"), UltraGrid).Rows.Count)
                                    Press(f, "btnSave")
                                    Assert.True(f.ISChanged)
                                    f.Close()
                                End Sub), Sub() Press(frm, "btnAkcije")))
                        Press(frm, "btnClose")
                    End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
            End Sub, m_sAccept)
        G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT = False
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal(1, iBills)
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Dim oBilled As New SER_Nalog(oNalog.ID)
        Assert.True(oBilled.BILL_ID > 0, String.Join(" | ", lShown))
        Dim oBill As New FIN_Bill(oBilled.BILL_ID)
        Assert.Equal(3 * 40 + 2 * 9.6, oBill.Fisk_total, 2)
    End Sub

    ' A stored operations order with a worker and two items, duplicated from its actions menu ("Dupliciraj nalog"):
    ' the new order takes both items and, with no default worker set, shows no worker rather than the copied one's.
    <Fact>
    Public Sub OperationsOrder_DuplicatedFromItsActionsMenu()
        Dim sRad As String = "Brušenje " & m_sTag, sVosak As String = "Vosak " & m_sTag
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Zaprimljen " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Stol",
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        For Each a In {(NewArticle(sRad, 30, True), 2.0, 30.0), (NewArticle(sVosak, 6, False), 1.0, 6.0)}
            Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = a.Item1, .ARTIKAL_OPIS = New FIN_Artical(a.Item1).NAZIV, .COUNT = a.Item2, .PRICE = a.Item3 / 1.25,
                                                        .MPC = a.Item3, .MPC_WITH_DISCOUNT = a.Item3, .TAXES_ID = 1, .USER_ID = 1}
            oItem.Insert()
        Next
        Dim sViewed As String = Nothing, sCopied As String = Nothing, lItems As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_OPERACIJE)(Safe(Of frm_SER_ServisniNalog_OPERACIJE)(
                    Sub(frm)
                        sViewed = C(frm, "lblUserAssigned").Text
                        WhileOpen(Of frm_BASE_ChoseFORM)(Safe(Of frm_BASE_ChoseFORM)(
                            Sub(f)
                                MembershipCardTests.Choose(f, 4)
                            End Sub), Sub() Press(frm, "btnAkcije"))
                        sCopied = C(frm, "lblUserAssigned").Text
                        lItems = Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NAZIV").Value) & "=" & CDbl(r.Cells("QUANTITY").Value)).ToList()
                        frm.Close()
                    End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
            End Sub, m_sAccept)
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Assert.NotEqual("", sViewed)
        Assert.Equal("", sCopied)
        Assert.Equal({sRad & "=2", sVosak & "=1"}, lItems.OrderBy(Function(x) x).ToArray())
    End Sub

    ' The service journal list finds the work entries of an order's operation (two entries of one worker).
    <Fact>
    Public Sub ServiceJournal_ListsTheOperationsEntries()
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Rad " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Stolica",
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim iTeh As Integer = CInt(Exec("INSERT INTO TEHNOLOGIJE (TEH_NAZIV) VALUES (@p0); SELECT LAST_INSERT_ID()", "Brušenje " & m_sTag))
        Dim iSno As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_OPERACIJE (SNO_SN_ID, SNO_TEH_ID, SNO_OPIS) VALUES (@p0, @p1, 'Sjedalo'); SELECT LAST_INSERT_ID()", oNalog.ID, iTeh))
        For Each sOpis As String In {"Prvi prolaz " & m_sTag, "Drugi prolaz " & m_sTag}
            Exec("INSERT INTO SERVISNINALOZI_OPERACIJE_JOURNALS (SNOJ_SNO_ID, SNOJ_DATE_START, SNOJ_DATE_STOP, SNOJ_DATE_CREATED, SNOJ_HOURS, SNOJ_DESCRIPTION, SNOJ_USER_ID, SNOJ_USER_ID_CREATED) " &
                 "VALUES (@p0, NOW(), NOW(), NOW(), 1.5, @p1, 1, 1)", iSno, sOpis)
        Next
        Dim lFound As List(Of String) = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_JOURNAL_Lista
                    frm.Show()
                    Press(frm, "btnFind")
                    Dim grd As UltraGrid = CType(C(frm, "grdItems"), UltraGrid)
                    lFound = grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("SNOJ_DESCRIPTION").Value) & "|" & CStr(r.Cells("TEH_NAZIV").Value)).
                        Where(Function(x) x.Contains(m_sTag & "|")).OrderBy(Function(x) x).ToList()
                End Using
            End Sub, m_sAccept)
        Assert.Empty(lShown)
        Assert.Equal({"Drugi prolaz " & m_sTag & "|Brušenje " & m_sTag, "Prvi prolaz " & m_sTag & "|Brušenje " & m_sTag}, lFound)
    End Sub

    ' A stored normative opened on its card as ShowNormativDetail opens it: the materials grid shows code, name, unit
    ' and quantity under their captions, the rest hidden, and only the quantity can be edited.
    <Fact>
    Public Sub NormativeCard_MaterialsGridShowsCaptionsAndEditsOnlyQuantity()
        Dim oNorm As New MAT_Nornativ With {.NORM_TYPE = 1, .NASLOV = "Polica " & m_sTag}
        oNorm.Insert()
        Dim oItem As New PRO_NormativArticalItem With {.NORNATIV_ID = oNorm.ID, .ARTIKAL_ID = NewArticle("Letva " & m_sTag, 3, False), .COUNT = 2}
        oItem.Insert()
        Using frm As New frm_Normativ_P1(New MAT_Nornativ(oNorm.ID), 2)
            frm.Show()
            Dim lCols As List(Of UltraGridColumn) = CType(C(frm, "grdItems"), UltraGrid).DisplayLayout.Bands(0).Columns.Cast(Of UltraGridColumn).Where(Function(c) Not c.Hidden).OrderBy(Function(c) c.Header.VisiblePosition).ToList()
            Assert.Equal({"Šifra", "Naziv", "Jed.", "Kol."}, lCols.Select(Function(c) c.Header.Caption))
            Dim g As DataGridView = C(frm, "grdItems").Controls.OfType(Of DataGridView)().First()
            Assert.Equal({"QUANTITY"}, lCols.Where(Function(c) c.CellActivation = Activation.AllowEdit).Select(Function(c) c.Key))
            For Each sCol As String In {"NAZIV", "QUANTITY"}
                EntryFormsTests.ClickCell(g, 0, sCol)
                Assert.Equal(sCol = "QUANTITY", g.BeginEdit(True))
            Next
        End Using
    End Sub

    ' A product's normative on its card: Save without a title is refused; the product and two materials are picked
    ' from the article list, a material's quantity is changed in the grid and saved. The normative list of the
    ' product then offers it, and an order for 3 pieces by it asks for 3 x the materials.
    <Fact>
    Public Sub ProductNormative_SavedAndUsed()
        Dim sStol As String = "Stol " & m_sTag, sDaska As String = "Daska " & m_sTag, sVijak As String = "Vijak " & m_sTag
        Dim iStol As Integer = NewArticle(sStol, 250, False)
        NewArticle(sDaska, 12, False)
        NewArticle(sVijak, 0.1, False)
        Dim oNorm As New MAT_Nornativ With {.NORM_TYPE = 1}
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_Normativ_P1(oNorm, 3)
                    frm.Show()
                    Press(frm, "btnSave")
                    Assert.False(frm.ISChanged)
                    Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Safe(Of frm_FIN_ArticleList)(Sub(f) PickIn(f, sStol, "btnChose")), Sub() Press(frm, "btnListArtikal")))
                    C(frm, "txtNaslov").Text = "Stol hrastov " & m_sTag
                    For Each sMat As String In {sDaska, sVijak}
                        Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(Safe(Of frm_FIN_ArticleList)(Sub(f) PickIn(f, sMat, "btnChose")), Sub() Press(frm, "btnAddItem")))
                    Next
                    Assert.Empty(m_lErrors)
                    Dim dt As DataTable = CType(CType(C(frm, "grdItems"), UltraGrid).DataSource, DataTable)
                    Assert.Equal(2, dt.Rows.Count)
                    Dim drDaska As DataRow = dt.Rows.Cast(Of DataRow).First(Function(r) CStr(r("NAZIV")) = sDaska)
                    drDaska("QUANTITY") = 4
                    Press(frm, "btnSave")
                    Assert.True(frm.ISChanged)
                End Using
            End Sub, m_sAccept)
        Assert.Equal({"Upišite naslov normativa."}, lShown)
        Assert.True(oNorm.ID > 0)
        Dim oStored As New MAT_Nornativ(oNorm.ID)
        Assert.Equal(iStol, oStored.ARTIKAL_ID)
        Assert.Equal(4.0, CDbl(oStored.DT_ARTIKLI.Rows.Cast(Of DataRow).First(Function(r) CStr(r("NAZIV")) = sDaska)("QUANTITY")))

        ' The product's normative list offers it.
        Dim iChosen As Integer
        Using frmList As New frm_NormativList(True, New FIN_Artical(iStol), True)
            frmList.Show()
            Dim grd As UltraGrid = CType(C(frmList, "grdItems"), UltraGrid)
            Assert.Equal(1, grd.Rows.Count)
            Press(frmList, "btnOK")
            iChosen = frmList.CHOSED_ID
        End Using
        Assert.Equal(oNorm.ID, iChosen)

        ' Given to the product, it is used: an order of 3 tables calls for 12 boards and 3 screws.
        Dim oStol As New FIN_Artical(iStol)
        oStol.NORMATIV_ID = iChosen
        oStol.Update()
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES ('Norm'); SELECT LAST_INSERT_ID()"))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 3, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = iStol, .COUNT = 3, .PRICE = 200, .MPC = 250,
                                                    .MPC_WITH_DISCOUNT = 250, .TAXES_ID = 1, .USER_ID = 1}
        oItem.Insert()
        Dim dtMat As DataTable = Nothing
        Assert.Empty(MessagesOf(Sub() dtMat = oNalog.GET_MATERIJAL_BY_NORMATIV()))
        Assert.Equal({sDaska & "=12", sVijak & "=3"}, dtMat.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ART_NAZIV")) & "=" & CDbl(r("ART_AMOUNT"))).ToArray())
    End Sub

    ''' <summary>
    ''' Bills a stored order of the given variant as the program opens it (ShowServisniNalogDetail -> form T, its actions
    ''' menu "Novi račun" -> the retail bill, saved). First the order has no responsible worker while the settings ask
    ''' for one: refused with its box, no bill form; with the worker assigned it is billed with its two items.
    ''' </summary>
    Private Sub BillFromActionsMenu(Of T As Form)(ByVal iTip As Integer)
        SetUpRetail()
        Dim iRad As Integer = NewArticle("Servis " & m_sTag, 30, True)
        Dim iDio As Integer = NewArticle("Dio " & m_sTag, 12.4, False)
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Gotov " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = iTip, .STATUS_ID = iStatus, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Uređaj " & m_sTag,
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        For Each a In {(iRad, 2.0, 30.0), (iDio, 3.0, 12.4)}
            Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = a.Item1, .ARTIKAL_OPIS = New FIN_Artical(a.Item1).NAZIV, .COUNT = a.Item2, .PRICE = a.Item3 / 1.25,
                                                        .MPC = a.Item3, .MPC_WITH_DISCOUNT = a.Item3, .TAXES_ID = 1, .USER_ID = 1}
            oItem.Insert()
        Next
        Dim lBills As New List(Of Integer)
        Dim oBillIt As Action = Sub()
                                    Assert.Equal(1, WhileOpen(Of T)(Safe(Of T)(
                                        Sub(frm)
                                            WhileOpen(Of frm_BASE_ChoseFORM)(Safe(Of frm_BASE_ChoseFORM)(
                                                Sub(f)
                                                    Dim grd As UltraGrid = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), UltraGrid)
                                                    grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = 1)
                                                    f.StartActiveRowOption()
                                                End Sub),
                                                Sub() lBills.Add(WhileOpen(Of frm_FIN_Bill_MP)(Safe(Of frm_FIN_Bill_MP)(
                                                    Sub(f)
                                                        Assert.Equal(2, CType(C(f, "grdStavke"), UltraGrid).Rows.Count)
                                                        Press(f, "btnSave")
                                                        Assert.True(f.ISChanged)
                                                        f.Close()
                                                    End Sub), Sub() Press(frm, "btnAkcije"))))
                                            Press(frm, "btnClose")
                                            If frm.Visible Then
                                                frm.Close()
                                            End If
                                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                                End Sub
        Dim lShown As List(Of String)
        G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = True
        Try
            lShown = MessagesOf(oBillIt, m_sAccept)
            oNalog.USR_ID_ODRADIO = 1
            oNalog.Update()
            lShown.AddRange(MessagesOf(oBillIt, m_sAccept))
        Finally
            G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = False
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({0, 1}, lBills)
        Assert.Equal({"Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!"}, lShown.Where(Function(s) s <> m_sAccept))
        Dim oBilled As New SER_Nalog(oNalog.ID)
        Assert.True(oBilled.BILL_ID > 0, String.Join(" | ", lShown))
        Dim oBill As New FIN_Bill(oBilled.BILL_ID)
        Assert.Equal(oNalog.ID, oBill.SERVICE_NALOG_ID)
        Assert.Equal(2 * 30 + 3 * 12.4, oBill.Fisk_total, 2)
    End Sub

    ' The base service order (type 1) billed from its actions menu; refused first without a responsible worker.
    <Fact>
    Public Sub BaseOrder_BilledFromItsActionsMenu()
        BillFromActionsMenu(Of frm_SER_ServisniNalog_BASE)(1)
    End Sub

    ' A base order's actions menu, a (non-report) document template chosen whose file the order's folder already holds:
    ' the document there is kept as it is and no second record is written; a template whose file is missing writes no
    ' record either.
    <Fact>
    Public Sub BaseOrder_TemplateKeepsTheOrdersDocument()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "nalozi_" & m_sTag)
        Directory.CreateDirectory(sDir)
        Dim sTpl As String = Path.Combine(sDir, "Zapisnik_" & m_sTag & ".txt")
        File.WriteAllText(sTpl, "predložak")
        Dim iVrsta As Integer = CInt(Exec("INSERT INTO EVIDENCIJE_VRSTE (EV_NAZIV) VALUES (@p0); SELECT LAST_INSERT_ID()", "Zapisnik " & m_sTag))
        Dim iTpl As Integer = CInt(Exec("INSERT INTO PREDLOSCI (PRE_NAZIV, PRE_PATH, PRE_TYPE, PRE_EVID_VRSTA_ID) VALUES (@p0, @p1, 7, @p2); SELECT LAST_INSERT_ID()", "Zapisnik " & m_sTag, sTpl, iVrsta))
        Dim iGone As Integer = CInt(Exec("INSERT INTO PREDLOSCI (PRE_NAZIV, PRE_PATH, PRE_TYPE, PRE_EVID_VRSTA_ID) VALUES (@p0, @p1, 7, @p2); SELECT LAST_INSERT_ID()", "Nema " & m_sTag, Path.Combine(sDir, "nema.txt"), iVrsta))
        G_PREDLOSCI = Nothing
        Dim oNalog As New SER_Nalog With {.TIP_ID = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Uređaj " & m_sTag, .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim sDoc As String = Path.Combine(sDir, oNalog.ID.ToString(), Path.GetFileName(sTpl))
        Directory.CreateDirectory(Path.GetDirectoryName(sDoc))
        File.WriteAllText(sDoc, "uređeno")
        Dim sPath As String = G_Postavke_DB.SER_NALOZI_PATH, oAuth As BASE_User = G_Korisnik_Autentificated
        G_Postavke_DB.SER_NALOZI_PATH = sDir
        G_Korisnik_Autentificated = New BASE_User(1)
        Dim lShown As New List(Of String)
        Try
            For Each iChosen As Integer In {iTpl, iGone}
                lShown.AddRange(MessagesOf(
                    Sub()
                        Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_BASE)(Safe(Of frm_SER_ServisniNalog_BASE)(
                            Sub(frm)
                                WhileOpen(Of frm_BASE_ChoseFORM)(Safe(Of frm_BASE_ChoseFORM)(
                                    Sub(f)
                                        MembershipCardTests.Choose(f, 1000 + iChosen)
                                    End Sub), Sub() Press(frm, "btnAkcije"))
                                Press(frm, "btnClose")
                            End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                    End Sub, m_sAccept))
            Next
        Finally
            G_Postavke_DB.SER_NALOZI_PATH = sPath
            G_Korisnik_Autentificated = oAuth
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal("Datoteka već postoji u sistemu!", lShown.First())
        Assert.Equal("uređeno", File.ReadAllText(sDoc))
        Assert.Equal(0, CInt(Exec("SELECT COUNT(*) FROM EVIDENCIJE WHERE EVID_SN_ID = @p0", oNalog.ID)))
    End Sub

    ' The car service order (type 2, no vehicle) billed the same way.
    <Fact>
    Public Sub AutoOrder_BilledFromItsActionsMenu()
        BillFromActionsMenu(Of frm_SER_ServisniNalog_AUTO)(2)
    End Sub

    ' The optometry order (type 6) billed the same way.
    <Fact>
    Public Sub OptometryOrder_BilledFromItsActionsMenu()
        BillFromActionsMenu(Of frm_SER_ServisniNalog_OPTOMETRIJA)(6)
    End Sub

    ' A document template (a record kind, not RDLC) picked from a stored optometry order's actions menu while its
    ' file is gone: the copy's error is shown and no record is written for the order.
    <Fact>
    Public Sub OptometryOrder_TemplateWithoutItsFileWritesNoRecord()
        Dim iVrsta As Integer = CInt(Exec("INSERT INTO EVIDENCIJE_VRSTE (EV_NAZIV) VALUES (@p0); SELECT LAST_INSERT_ID()", "Nalaz " & m_sTag))
        Dim iPredlozak As Integer = CInt(Exec("INSERT INTO PREDLOSCI (PRE_NAZIV, PRE_PATH, PRE_TYPE, PRE_EVID_VRSTA_ID) VALUES (@p0, @p1, 7, @p2); SELECT LAST_INSERT_ID()",
                                              "Obrazac " & m_sTag, Path.Combine(G_ApplicationPath, "obrazac.docx"), iVrsta))
        G_PREDLOSCI = Nothing
        G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI = G_ApplicationPath
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Pregled " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 6, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Naočale " & m_sTag,
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim lShown As List(Of String)
        G_Korisnik_Autentificated = G_Korisnik_Logged
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_OPTOMETRIJA)(Safe(Of frm_SER_ServisniNalog_OPTOMETRIJA)(
                        Sub(frm)
                            Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(Safe(Of frm_BASE_ChoseFORM)(
                                Sub(f)
                                    MembershipCardTests.Choose(f, 1000 + iPredlozak)
                                End Sub), Sub() Press(frm, "btnAkcije")))
                            Press(frm, "btnClose")
                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                End Sub, m_sAccept)
        Finally
            G_Korisnik_Autentificated = Nothing
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Single(lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal(0L, CLng(Exec("SELECT COUNT(*) FROM EVIDENCIJE WHERE EVID_SN_ID = @p0", oNalog.ID)))
    End Sub

    ' A prescription (recept) for two aids: the patient is picked from the contact list, the aids from the aids list
    ' (2 x and 1 x, their amounts asked), the branch comes from the settings; a confirmation number of the wrong form is
    ' refused, the right one is stored with its items and the split of the total; the prescription list shows it.
    <Fact>
    Public Sub Prescription_SavedWithItsAidsAndListed()
        Dim sKontakt As String = "Pacijent" & m_sTag
        Dim sKontaktID As String = Guid.NewGuid().ToString()
        Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Iva', @p1)", sKontaktID, sKontakt)
        Dim sNaocale As String = "Naočale " & m_sTag, sLeca As String = "Leća " & m_sTag
        Exec("INSERT INTO RECEPTI_POMAGALA (PMG_NAZIV, PMG_SIFRA, PMG_CIJENA_VPC, PMG_TAX_ID) VALUES (@p0, @p1, 40, 1)", sNaocale, "N" & m_sTag)
        Exec("INSERT INTO RECEPTI_POMAGALA (PMG_NAZIV, PMG_SIFRA, PMG_CIJENA_VPC, PMG_TAX_ID) VALUES (@p0, @p1, 10, 1)", sLeca, "L" & m_sTag)
        G_Postavke_DB.RCPT_DEFAULT_ISPOSTAVA_ID = CInt(Exec("INSERT INTO COMPANY (CompanyName) VALUES (@p0); SELECT LAST_INSERT_ID()", "Ispostava " & m_sTag))
        G_Postavke_DB.RCPT_DEFAULT_ISPOSTAVA_NAME = "Ispostava " & m_sTag
        Dim iID As Integer
        Dim lListed As List(Of String) = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                ' Opened as its callers open it (ShowDialog), the steps run once its Load is done. Its Load reads the
                ' application's databases (G_APP_BAZE) through frm_BASE_DB_Get action 9910 when they are not loaded yet.
                G_APP_BAZE = Nothing
                Using frmR As New frm_Recept
                    frmR.SetMode(3)
                    Assert.Equal(1, WhileOpen(Of frm_Recept)(WhenLoaded(Of frm_Recept)(Function(f) True,
                        Sub(frm)
                            Assert.Equal(1, WhileOpen(Of frm_BASE_ContactList)(Safe(Of frm_BASE_ContactList)(Sub(f) PickIn(f, sKontakt, "btnChose")), Sub() Press(frm, "btnListContacts")))
                            For Each a In {(sLeca, 2), (sNaocale, 1)}
                                Dim sAid As String = a.Item1, iCount As Integer = a.Item2
                                Assert.Equal(1, WhileOpen(Of frm_HELP_NUMERIC_orig)(Safe(Of frm_HELP_NUMERIC_orig)(
                                    Sub(f)
                                        CType(C(f, "numValue"), NumericUpDown).Value = iCount
                                        Press(f, "btnChose")
                                    End Sub),
                                    Sub() Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(WhenLoaded(Of frm_ITEM_LIST)(Function(f) CType(C(f, "grdItems"), UltraGrid).Rows.Count > 0,
                                        Sub(f)
                                            Dim grd As UltraGrid = CType(C(f, "grdItems"), UltraGrid)
                                            Dim r As UltraGridRow = grd.Rows.Cast(Of UltraGridRow).First(Function(x) CStr(x.Cells("PMG_NAZIV").Value) = sAid)
                                            grd.ActiveRow = r
                                            r.Selected = True
                                            Press(f, "btnChose")
                                        End Sub), Sub() Press(frm, "btnAdd")))))
                            Next
                            Assert.Empty(m_lErrors)
                            C(frm, "txtMATICNI_BROJ_OSIURANIKA").Text = "123456789"
                            C(frm, "txtPOTVRDA_BROJ").Text = "1234/5"
                            Press(frm, "btnSave")
                            Assert.Equal(0, CInt(Exec("SELECT COUNT(*) FROM RECEPTI WHERE RCPT_CONTACT_ID = @p0", sKontaktID)))
                            C(frm, "txtPOTVRDA_BROJ").Text = "12/345"
                            Press(frm, "btnSave")
                            iID = CInt(Exec("SELECT MAX(RCPT_ID) FROM RECEPTI WHERE RCPT_CONTACT_ID = @p0", sKontaktID))
                            frm.Close()
                        End Sub), Sub() frmR.ShowDialog()))
                    Assert.Empty(m_lErrors)
                End Using
                Using frmList As New frm_Recepti_Lista(Nothing, False, False, True)
                    frmList.Show()
                    lListed = CType(C(frmList, "grdItems"), UltraGrid).Rows.Cast(Of UltraGridRow).Where(Function(r) CInt(r.Cells("RCPT_ID").Value) = iID).
                        Select(Function(r) CStr(r.Cells("RCPT_POTVRDA_BROJ").Value)).ToList()
                End Using
            End Sub, m_sAccept)
        Assert.Equal({"Neispravan broj potvrde!" & vbNewLine & "N(max3) +  /  + N(max10)"}, lShown.Where(Function(s) s <> m_sAccept))
        Dim oRecept As New FIN_Recept(iID)
        Assert.Equal(sKontaktID, oRecept.CONTACT_ID.ToString())
        Assert.Equal(G_Postavke_DB.RCPT_DEFAULT_ISPOSTAVA_ID, oRecept.ISPOSTAVA_ID)
        Assert.Equal("Ispostava " & m_sTag, oRecept.ISPOSTAVA_NAME)
        Assert.Equal(2, oRecept.dtStavke.Rows.Count)
        Assert.Equal(2 * 10 * 1.25 + 40 * 1.25, CDbl(oRecept.IZNOS_TOTAL), 2)
        Assert.Equal(15.0, CDbl(oRecept.IZNOS_OSIURANE_OSOBE), 2)
        Assert.Equal(60.0, CDbl(oRecept.IZNOS_OSNOVNO), 2)
        Assert.Equal({"12/345"}, lListed)
    End Sub

    ' An aid picked for a prescription whose quantity prompt is then cancelled adds no line (it was added with 0 pieces).
    <Fact>
    Public Sub Prescription_AidNotAddedWhenItsQuantityIsCancelled()
        Dim sAid As String = "Uložak " & m_sTag
        Exec("INSERT INTO RECEPTI_POMAGALA (PMG_NAZIV, PMG_SIFRA, PMG_CIJENA_VPC, PMG_TAX_ID) VALUES (@p0, @p1, 40, 1)", sAid, "U" & m_sTag)
        G_POMAGALA = Nothing
        Dim iLines As Integer = -1
        MessagesOf(
            Sub()
                G_APP_BAZE = Nothing
                Using frmR As New frm_Recept
                    frmR.SetMode(3)
                    Assert.Equal(1, WhileOpen(Of frm_Recept)(WhenLoaded(Of frm_Recept)(Function(f) True,
                        Sub(frm)
                            Assert.Equal(1, WhileOpen(Of frm_HELP_NUMERIC_orig)(Safe(Of frm_HELP_NUMERIC_orig)(Sub(f) Press(f, "btnCancel")),
                                Sub() Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(WhenLoaded(Of frm_ITEM_LIST)(Function(f) CType(C(f, "grdItems"), UltraGrid).Rows.Count > 0,
                                    Sub(f)
                                        Dim grd As UltraGrid = CType(C(f, "grdItems"), UltraGrid)
                                        Dim r As UltraGridRow = grd.Rows.Cast(Of UltraGridRow).First(Function(x) CStr(x.Cells("PMG_NAZIV").Value) = sAid)
                                        grd.ActiveRow = r
                                        r.Selected = True
                                        Press(f, "btnChose")
                                    End Sub), Sub() Press(frm, "btnAdd")))))
                            iLines = Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Count
                            frm.Close()
                        End Sub), Sub() frmR.ShowDialog()))
                End Using
            End Sub, m_sAccept)
        Assert.Empty(m_lErrors)
        Assert.Equal(0, iLines)
    End Sub

    ' A prescription of another branch's database (its patient, confirmation number, note and 3 × an aid; that database
    ' listed among the program's databases) taken into a new prescription through "Uvoz iz druge poslovnice": the database
    ' picked from the list of databases, the prescription found by its confirmation number; the new one gets its fields,
    ' the patient (known here by the same ID) and the line of the aid known here by its code.
    <Fact>
    Public Sub Prescription_ImportedFromAnotherBranch()
        Dim sOther As String = StartDatabase.NewDatabase("recepti_" & m_sTag), sMain As String = G_ConString
        Dim sKontaktID As String = Guid.NewGuid().ToString(), sSifra As String = "P" & m_sTag
        For Each sDB As String In {sOther, sMain}
            G_ConString = sDB
            Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Iva', @p1)", sKontaktID, "Pacijent" & m_sTag)
            Exec("INSERT INTO RECEPTI_POMAGALA (PMG_NAZIV, PMG_SIFRA, PMG_CIJENA_VPC, PMG_TAX_ID) VALUES ('Pomagalo', @p0, 40, 1)", sSifra)
        Next
        G_ConString = sOther
        Dim iRcpt As Object = Exec("INSERT INTO RECEPTI (RCPT_CONTACT_ID, RCPT_POTVRDA_BROJ, RCPT_NAPOMENA) VALUES (@p0, @p1, 'Druga poslovnica'); SELECT LAST_INSERT_ID()", sKontaktID, "77/" & m_sTag)
        Exec("INSERT INTO RECEPTI_STAVKE (RS_RCPT_ID, RS_POMAGALO_ID, RS_TAX_ID, RS_KOLICINA) VALUES (@p0, (SELECT PMG_ID FROM RECEPTI_POMAGALA), 1, 3)", iRcpt)
        G_ConString = sMain
        Exec("INSERT INTO APP_DATABASES (DB_NAZIV, DB_CONNECTION_STRING) VALUES (@p0, @p1)", "Poslovnica " & m_sTag, sOther)
        G_APP_BAZE = Nothing
        Dim sShown As String() = {}
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frmR As New frm_Recept
                    frmR.SetMode(3)
                    Assert.Equal(1, WhileOpen(Of frm_Recept)(WhenLoaded(Of frm_Recept)(Function(f) True,
                        Sub(frm)
                            WhileOpen(Of DRATATO.frm_ITEM_LIST_FIND)(SalesTests.PickCase("77/" & m_sTag),
                                Sub() WhileOpen(Of DRATATO.frm_ITEM_LIST)(Sub(f) ProductionOperationsTests.PickRow(f, "DB_NAZIV", "Poslovnica " & m_sTag, "btnChose"),
                                    Sub() Press(frm, "btnAutoImport")))
                            sShown = {C(frm, "txtPOTVRDA_BROJ").Text, C(frm, "txtNapomena").Text, C(frm, "lblContact").Text,
                                      String.Join(",", Ctl(Of UltraGrid)(frm, "grdStavke").Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("POMAGALO_SIFRA").Text & "=" & CDbl(r.Cells("KOLICINA").Value)))}
                            frm.Close()
                        End Sub), Sub() frmR.ShowDialog()))
                End Using
            End Sub, m_sAccept)
        Assert.Empty(m_lErrors)
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal({"77/" & m_sTag, "Druga poslovnica", "Pacijent" & m_sTag & " Iva", sSifra & "=3"}, sShown)
    End Sub

    ' The aids list as the prescription opens it: the aid whose cell is clicked is the one Odaberi hands back (a click
    ' on a cell did not select its row, so the prescription's CHOSED_ROWS(0) failed with "Index was out of range").
    <Fact>
    Public Sub PrescriptionAidsList_ClickedRowIsChosen()
        For Each sAid As String In {"Okvir ", "Staklo "}
            Exec("INSERT INTO RECEPTI_POMAGALA (PMG_NAZIV, PMG_SIFRA, PMG_CIJENA_VPC, PMG_TAX_ID) VALUES (@p0, @p1, 40, 1)", sAid & m_sTag, sAid(0) & m_sTag)
        Next
        G_POMAGALA = Nothing
        Using f As New frm_ITEM_LIST(True, 40, True, 750, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            f.Show()
            Application.DoEvents()
            Dim g As DataGridView = C(f, "grdItems").Controls.OfType(Of DataGridView)().First()
            For i As Integer = 0 To 1
                EntryFormsTests.ClickCell(g, i, "PMG_NAZIV")
                Press(f, "btnChose")
                Assert.Equal(CStr(g.Rows(i).Cells("PMG_NAZIV").Value), CStr(Assert.Single(f.CHOSED_ROWS.Cast(Of UltraGridRow)).Cells("PMG_NAZIV").Value))
            Next
        End Using
        G_POMAGALA = Nothing
    End Sub

    ' The equipment card of a stored piece (template with two properties), opened as the program opens it
    ' (ShowEquipmentDetail): an order that is not a whole number is refused; the additional name, order and both
    ' property values typed into its grid are stored by Save, which closes the card.
    <Fact>
    Public Sub EquipmentCard_StoresNameOrderAndPropertyValues()
        Dim gTemplate As Guid = Guid.NewGuid(), gSnaga As Guid = Guid.NewGuid(), gSerija As Guid = Guid.NewGuid(), gEQ As Guid = Guid.NewGuid()
        Exec("INSERT INTO EQUIPMENT_TEMPLATES (ET_ID, ET_NAME, ET_TYPE_ID) VALUES (@p0, @p1, 1)", gTemplate.ToString(), "Motor " & m_sTag)
        Exec("INSERT INTO EQUIPMENT_TEMPLATE_PROPERTIES (ETP_ID, ETP_ET_ID, ETP_NAME, ETP_ORDER) VALUES (@p0, @p1, 'Snaga', 1), (@p2, @p1, 'Serijski broj', 2)",
             gSnaga.ToString(), gTemplate.ToString(), gSerija.ToString())
        Exec("INSERT INTO EQUIPMENT (EQ_ID, EQ_ET_ID, EQ_NAME_ADITIONAL, EQ_USER_ID_CREATED, EQ_DATE_CREATED) VALUES (@p0, @p1, 'lijevi', 1, NOW())", gEQ.ToString(), gTemplate.ToString())
        Dim bChanged As Boolean
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_EQ_EQUIPMENT)(Safe(Of frm_SER_EQ_EQUIPMENT)(
                    Sub(f)
                        Dim grd As UltraGrid = CType(C(f, "grdProperties"), UltraGrid)
                        Assert.Equal({"Snaga", "Serijski broj"}, grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("PROPERTY_NAME").Value)))
                        C(f, "txtOrder").Text = "dva"
                        Press(f, "btnSave")
                        Assert.True(f.Visible)
                        C(f, "txtOrder").Text = "2"
                        C(f, "txtNaziv").Text = "lijevi glavni"
                        grd.Rows(0).Cells("PROPERTY_VALUE").Value = "450 kW"
                        grd.Rows(1).Cells("PROPERTY_VALUE").Value = "SN-" & m_sTag
                        Press(f, "btnSave")
                        Assert.False(f.Visible)
                    End Sub), Sub() bChanged = ShowEquipmentDetail(gEQ)))
            End Sub, m_sAccept)
        Assert.Empty(m_lErrors)
        Assert.Equal({"Redoslijed nije cijeli broj."}, lShown)
        Assert.True(bChanged)
        Dim oEQ As New EQ_Equipment(gEQ)
        Assert.Equal("lijevi glavni", oEQ.NAME_ADITIONAL)
        Assert.Equal(2, oEQ.ORDER)
        Assert.Equal({"Snaga=450 kW", "Serijski broj=SN-" & m_sTag}, oEQ.dtPROPERTIES.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("PROPERTY_NAME")) & "=" & CStr(r("PROPERTY_VALUE"))))
    End Sub

    ' An action on a piece of equipment saved by its card (frm_RADNJA_DETAIL, as the equipment's action list adds it)
    ' and opened again as that list opens it (ShowRadnjaDetail) carries its equipment; saved again, the stored action
    ' keeps it.
    <Fact>
    Public Sub EquipmentAction_OpenedAgainKeepsItsEquipment()
        Dim gTemplate As Guid = Guid.NewGuid(), gEQ As Guid = Guid.NewGuid(), gRad As Guid, gOpened As Guid
        Exec("INSERT INTO EQUIPMENT_TEMPLATES (ET_ID, ET_NAME, ET_TYPE_ID) VALUES (@p0, @p1, 1)", gTemplate.ToString(), "Pumpa " & m_sTag)
        Exec("INSERT INTO EQUIPMENT (EQ_ID, EQ_ET_ID, EQ_USER_ID_CREATED, EQ_DATE_CREATED) VALUES (@p0, @p1, 1, NOW())", gEQ.ToString(), gTemplate.ToString())
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using f As New frm_RADNJA_DETAIL
                    f.SetMode(3)
                    f.Load_Equipment_Data(gEQ)
                    f.Show()
                    C(f, "txtTitle").Text = "Zamjena brtve"
                    Press(f, "btnSave")
                    gRad = f.m_Radnja.ID_UQ
                End Using
                Assert.Equal(1, WhileOpen(Of frm_RADNJA_DETAIL)(Safe(Of frm_RADNJA_DETAIL)(
                    Sub(f)
                        gOpened = f.m_Radnja.EQUIPMENT_ID
                        C(f, "txtOpis").Text = "Brtva zamijenjena."
                        Press(f, "btnSave")
                    End Sub), Sub() ShowRadnjaDetail(gRad)))
            End Sub, m_sAccept)
        Assert.Empty(m_lErrors)
        Assert.Empty(lShown)
        Assert.Equal(gEQ, gOpened)
        Assert.Equal(gEQ.ToString(), Exec("SELECT RAD_EQ_ID FROM SRV_RADNJE WHERE RAD_ID = @p0", gRad.ToString()).ToString())
    End Sub

    ' A stored base service order printed from its card as its intake receipt ("Servisna primka", shown before
    ' printing): the report window gets the order's header, and its PDF names the received subject and the status.
    <Fact>
    Public Sub BaseOrder_IntakeReceiptPrinted()
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Zaprimljen " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 1, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Perilica " & m_sTag,
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim sPdf As String = Nothing
        Dim iReports As Integer = 0
        G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK = False
        G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = True
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_BASE)(Safe(Of frm_SER_ServisniNalog_BASE)(
                        Sub(frm)
                            iReports = WhileOpen(Of frm_Report)(Safe(Of frm_Report)(
                                Sub(oRep)
                                    Dim sMime As String = "", sEnc As String = "", sExt As String = ""
                                    Dim aStreams As String() = Nothing
                                    Dim aWarn As Microsoft.Reporting.WinForms.Warning() = Nothing
                                    sPdf = Text.Encoding.GetEncoding(28591).GetString(oRep.rptViewer.LocalReport.Render("PDF", Nothing, sMime, sEnc, sExt, aStreams, aWarn))
                                    oRep.Close()
                                End Sub), Sub() Press(frm, "btnPrintPreviewPrimka"))
                            Press(frm, "btnClose")
                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                End Sub, m_sAccept)
        Finally
            G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = False
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal(1, iReports)
        Assert.Contains("Perilica " & m_sTag, sPdf)
        Assert.Contains("Zaprimljen " & m_sTag, sPdf)
    End Sub

    ' A base order of a partner with an e-mail, billed with VAT, as its prints read it: the order print of a company
    ' outside VAT still says VAT (IS_IN_PDV True: the bill has some); the intake print's QR link carries the mail.
    <Fact>
    Public Sub BaseOrder_PrintsCarryTheBillsVatAndThePartnersMail()
        Dim iComp As Integer = CInt(Exec("INSERT INTO COMPANY (CompanyName, EMAIL) VALUES (@p0, 'kupac@primjer.hr'); SELECT LAST_INSERT_ID()", "Kupac " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 1, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Perilica " & m_sTag, .COMPANY_ID = iComp, .DATE_PRIJEM = Now}
        oNalog.Insert()
        Exec("INSERT INTO BILLS (BL_SN_ID, BL_COMPANY_ID, BL_PRICE, BL_PDV) VALUES (@p0, @p1, 100, 25)", oNalog.ID, iComp)
        G_Postavke_DB.FIN_IS_IN_PDV = False
        G_Postavke_DB.SER_STATUS_CHECK_URL = "https://status.primjer.hr/nalog"
        Dim oRead As New SER_Nalog(oNalog.ID)
        Using oRep As New frm_Report
            Assert.True(oRep.SER_ISPIS_ServisniNalog(oRep.rptViewer.LocalReport, oRead))
            Assert.Matches("\(IS_IN_PDV\) Tj ET\nBT [^(]*\(True\)", PdfText(oRep))
        End Using
        Assert.Equal("https://status.primjer.hr/nalog?mail=kupac@primjer.hr&bsn=" & oRead.BROJNALOGA, oRead.Get_QR_CODE_TXT())
    End Sub

    ' The machine editor (frm_SER_Stroj) as the machines list (frm_ITEM_LIST 16) opens it: Add, a name without a type
    ' is refused ("Odaberite vrstu!"), the type is picked from the types list (18) and Save stores the machine, which
    ' the list then shows and selects; Detail reopens it read-only with its stored values, Edit / Save changes it and
    ' keeps it active.
    <Fact>
    Public Sub Machine_CreatedFromItsListReopenedAndChanged()
        Exec("INSERT INTO STROJEVIOPREMA_TIP (SOT_NAZIV) VALUES (@p0)", "Tokarilica " & m_sTag)
        Dim sNaziv As String = "Stroj " & m_sTag
        Dim lSeen As New List(Of String)
        Dim iSelected As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frmList As New frm_ITEM_LIST(False, 16, True)
                    frmList.Show()
                    Assert.Equal(1, WhileOpen(Of frm_SER_Stroj)(Safe(Of frm_SER_Stroj)(
                        Sub(f)
                            C(f, "txtNaziv").Text = sNaziv
                            C(f, "txtSerijskiBroj").Text = "SB-1"
                            C(f, "txtOznaka").Text = "T1"
                            CType(C(f, "cbAktivnost"), CheckBox).Checked = True
                            Press(f, "btnSave")
                            Assert.True(f.Visible)
                            WhileOpen(Of frm_ITEM_LIST)(Sub(p)
                                                            If p Is frmList Then Exit Sub
                                                            CType(C(p, "grdItems"), UltraGrid).ActiveRow = CType(C(p, "grdItems"), UltraGrid).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SOT_NAZIV").Value) = "Tokarilica " & m_sTag)
                                                            Press(p, "btnChose")
                                                        End Sub, Sub() Press(f, "btnListVrsta"))
                            CType(C(f, "nePriceNabava"), Infragistics.Win.UltraWinEditors.UltraNumericEditor).Value = 1250.5
                            Press(f, "btnSave")
                            lSeen.Add(C(f, "labVrsta").Text)
                            Press(f, "btnClose")
                        End Sub), Sub() Press(frmList, "btnAdd")))
                    iSelected = CInt(CType(C(frmList, "grdItems"), UltraGrid).ActiveRow.Cells("SO_ID").Value)
                    Assert.Equal(1, WhileOpen(Of frm_SER_Stroj)(Safe(Of frm_SER_Stroj)(
                        Sub(f)
                            lSeen.Add(C(f, "txtNaziv").Text & "|" & C(f, "txtSerijskiBroj").Text & "|" & C(f, "labVrsta").Text & "|" & C(f, "btnSave").Visible)
                            Press(f, "btnEdit")
                            C(f, "txtNapomena").Text = "servis svakih 500 h"
                            C(f, "txtSerijskiBroj").Text = "SB-2"
                            Press(f, "btnSave")
                            Press(f, "btnClose")
                        End Sub), Sub() Press(frmList, "btnDetail")))
                End Using
            End Sub, m_sAccept)
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({"Odaberite vrstu!"}, lShown)
        Assert.Equal({"Tokarilica " & m_sTag, sNaziv & "|SB-1|Tokarilica " & m_sTag & "|False"}, lSeen)
        Dim oStroj As New SER_STROJEVIOPREMA(iSelected)
        Assert.Equal(sNaziv, oStroj.SO_NAZIV)
        Assert.Equal("SB-2", oStroj.SO_SERIJSKI_BROJ)
        Assert.Equal("T1", oStroj.SO_OZNAKA)
        Assert.Equal("servis svakih 500 h", oStroj.SO_NAPOMENA)
        Assert.Equal("Tokarilica " & m_sTag, oStroj.SOT_NAZIV)
        Assert.Equal(1250.5, CDbl(oStroj.SO_PRICE_NABAVA), 2)
        Assert.True(oStroj.SO_ACTIVE)
    End Sub

    ' The work orders' settings menu (frm_ADMIN_ServisChose1) opens the technologies and the machines lists with their
    ' Add buttons (the operation card only chooses from them, so a fresh database had no way to get either): a
    ' technology added there is listed; the machines list offers Add too.
    <Fact>
    Public Sub SettingsMenu_OpensTheTechnologiesAndMachinesListsToAddTo()
        Dim sNaziv As String = "Lakiranje " & m_sTag
        Dim lSeen As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frmMenu As New frm_ADMIN_ServisChose1
                    frmMenu.Show()
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(Safe(Of frm_ITEM_LIST)(
                        Sub(l)
                            Assert.Equal(1, WhileOpen(Of frm_SER_Tehnologija)(Safe(Of frm_SER_Tehnologija)(
                                Sub(t)
                                    C(t, "txtNaziv").Text = sNaziv
                                    Press(t, "btnSave")
                                End Sub), Sub() Press(l, "btnAdd")))
                            lSeen.Add(l.Text & "|" & CType(C(l, "grdItems"), UltraGrid).Rows.Cast(Of UltraGridRow).Any(Function(r) CStr(r.Cells("TEH_NAZIV").Value) = sNaziv))
                            l.Close()
                        End Sub), Sub() Press(frmMenu, "btnTehnologije")))
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(Safe(Of frm_ITEM_LIST)(
                        Sub(l)
                            lSeen.Add(l.Text & "|" & C(l, "btnAdd").Visible)
                            l.Close()
                        End Sub), Sub() Press(frmMenu, "btnStrojevi")))
                End Using
            End Sub, m_sAccept)
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Empty(lShown)
        Assert.Equal({"Tehnologije|True", "Strojevi i oprema|True"}, lSeen)
    End Sub

    ' The status of a stored base order changed on its card (ShowServisniNalogDetail): Edit, a status picked from the
    ' status list and Cancel leave the stored status; picked again and saved, the card shows the new status with
    ' today's status date and the order stores both; a later Save that keeps the status keeps its date.
    <Fact>
    Public Sub BaseOrder_StatusChangedOnItsCard()
        Dim sStari As String = "Zaprimljen " & m_sTag, sNovi As String = "Na čekanju " & m_sTag
        Dim iStari As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", sStari))
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0)", sNovi)
        Dim iVrsta As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Popravak " & m_sTag))
        Dim iOU As Integer = CInt(Exec("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Servis " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 1, .STATUS_ID = iStari, .VRSTA_ID = iVrsta, .OrganisationUnitID = iOU, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .PROIZVOD_OPREMA = "Bušilica " & m_sTag, .OPIS_KVARA = "ne radi", .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Exec("UPDATE SERVISNINALOZI SET SN_DATUM_STATUSA = @p0 WHERE SN_ID = @p1", Today.AddDays(-3).AddHours(9), oNalog.ID)
        Dim lSeen As New List(Of String)
        Dim dStatus As Date
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_BASE)(Safe(Of frm_SER_ServisniNalog_BASE)(
                    Sub(frm)
                        lSeen.Add(C(frm, "lblNalogStatus").Text & "|" & C(frm, "lblOrganizationUnit").Text)
                        Press(frm, "btnEdit")
                        Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sNovi, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                        lSeen.Add(C(frm, "lblNalogStatus").Text)
                        Press(frm, "btnCancel")
                        lSeen.Add(C(frm, "lblNalogStatus").Text)
                        Assert.Equal(iStari, New SER_Nalog(oNalog.ID).STATUS_ID)
                        Press(frm, "btnEdit")
                        Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sNovi, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                        Press(frm, "btnSave")
                        Assert.True(frm.ISChanged)
                        lSeen.Add(C(frm, "lblNalogStatus").Text & "|" & C(frm, "lblStatusDate").Text.Contains(Today.ToString("dd.MM.yyyy")) & "|" & C(frm, "btnEdit").Visible)
                        dStatus = New SER_Nalog(oNalog.ID).DATE_STATUSA
                        Press(frm, "btnEdit")
                        C(frm, "txtOpisKvara").Text = "ne radi, mijenja se prekidač"
                        Press(frm, "btnSave")
                        Press(frm, "btnClose")
                    End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
            End Sub, m_sAccept)
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal({sStari & "|Servis " & m_sTag, sNovi, sStari, sNovi & "|True|True"}, lSeen)
        Assert.Equal(Today, dStatus.Date)
        Dim oStored As New SER_Nalog(oNalog.ID)
        Assert.Equal(sNovi, oStored.STATUS)
        Assert.Equal("ne radi, mijenja se prekidač", oStored.OPIS_KVARA)
        Assert.Equal(dStatus, oStored.DATE_STATUSA)
    End Sub

    ' With the setting that all goods must leave the warehouse before a final status (SER_CHECK_ROBA_ON_FINAL_STATUS), a
    ' stored base order with 2 pieces of goods and a service cannot be saved in its final status while only 1 piece was
    ' issued on its documents (refused with its box, the old status stays stored); once the second piece is issued, the
    ' same Save stores the final status. The service item is not counted.
    <Fact>
    Public Sub BaseOrder_FinalStatusRefusedUntilItsGoodsAreIssued()
        Dim sStari As String = "U radu " & m_sTag, sKraj As String = "Završen " & m_sTag
        Dim iStari As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", sStari))
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME, SNS_IS_FINAL) VALUES (@p0, 1)", sKraj)
        Dim iVrsta As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Popravak " & m_sTag))
        Dim iOU As Integer = CInt(Exec("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Servis " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 1, .STATUS_ID = iStari, .VRSTA_ID = iVrsta, .OrganisationUnitID = iOU, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .PROIZVOD_OPREMA = "Pumpa " & m_sTag, .OPIS_KVARA = "curi", .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim iBrtva As Integer = NewArticle("Brtva " & m_sTag, 4, False)
        For Each a In {(NewArticle("Rad " & m_sTag, 30, True), 1.0, 30.0), (iBrtva, 2.0, 4.0)}
            Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = a.Item1, .ARTIKAL_OPIS = New FIN_Artical(a.Item1).NAZIV, .COUNT = a.Item2, .PRICE = a.Item3 / 1.25,
                                                        .MPC = a.Item3, .MPC_WITH_DISCOUNT = a.Item3, .TAXES_ID = 1, .USER_ID = 1}
            oItem.Insert()
        Next
        Dim iSkl As Integer = CInt(Exec("INSERT INTO SKLADISTA (SKL_NAME, SKL_IS_ROBNO) VALUES (@p0, 1); SELECT LAST_INSERT_ID()", "Servisno " & m_sTag))
        Dim oIssue As Action = Sub()
                                   Dim iDoc As Integer = CInt(Exec("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_SN_ID, SDZ_DATE_DOCUMENT) VALUES (@p0, 2, @p1, NOW()); SELECT LAST_INSERT_ID()", iSkl, oNalog.ID))
                                   Exec("INSERT INTO SKL_DOK_STAVKE (SDS_SDZ_ID, SDS_ART_ID, SDS_COUNT) VALUES (@p0, @p1, 1)", iDoc, iBrtva)
                               End Sub
        oIssue()
        Dim iRefused As Integer = -1
        Dim lShown As List(Of String)
        G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS = True
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_BASE)(Safe(Of frm_SER_ServisniNalog_BASE)(
                        Sub(frm)
                            Press(frm, "btnEdit")
                            Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sKraj, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                            Press(frm, "btnSave")
                            Assert.False(frm.ISChanged)
                            iRefused = New SER_Nalog(oNalog.ID).STATUS_ID
                            oIssue()
                            Press(frm, "btnSave")
                            Assert.True(frm.ISChanged)
                            Press(frm, "btnClose")
                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                End Sub, m_sAccept)
        Finally
            G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS = False
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({"Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa skladišta!"}, lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal(iStari, iRefused)
        Assert.Equal(sKraj, New SER_Nalog(oNalog.ID).STATUS)
    End Sub

    ' The issue document (izdatnica) of a stored base order from its articles' normatives, through the card's Izdatnica
    ' button: 2 cabinets whose normative asks for 4 boards and 10 screws each (and a service, which has none) give the
    ' issue note 8 boards and 20 screws in the service warehouse; Save without a cost centre is refused, with one
    ' picked it stores the note for the order; the button then opens that note instead of making a second one.
    <Fact>
    Public Sub BaseOrder_IssueDocumentFromItsNormatives()
        Dim sDaska As String = "Daska " & m_sTag, sVijak As String = "Vijak " & m_sTag, sMT As String = "Radiona " & m_sTag
        Dim iOrmar As Integer = NewArticle("Ormar " & m_sTag, 300, False)
        Dim iDaska As Integer = NewArticle(sDaska, 12, False), iVijak As Integer = NewArticle(sVijak, 0.1, False)
        Dim iNorm As Integer = CInt(Exec("INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID, NORM_TYPE) VALUES (@p0, @p1, 1); SELECT LAST_INSERT_ID()", "Ormar " & m_sTag, iOrmar))
        Exec("INSERT INTO NORMATIV_ARTIKALS (NA_NORM_ID, NA_ARTIKAL_ID, NA_AMOUNT) VALUES (@p0, @p1, 4), (@p0, @p2, 10)", iNorm, iDaska, iVijak)
        Exec("UPDATE ARTIKLI SET ART_NORMATIV_ID = @p0 WHERE ART_ID = @p1", iNorm, iOrmar)
        Exec("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES (@p0)", sMT)
        G_MJESTA_TROSKA = Nothing
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Servisno " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "U izradi " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 1, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Ormari " & m_sTag,
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        For Each a In {(iOrmar, 2.0, 300.0), (NewArticle("Montaža " & m_sTag, 50, True), 1.0, 50.0)}
            Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = a.Item1, .ARTIKAL_OPIS = New FIN_Artical(a.Item1).NAZIV, .COUNT = a.Item2, .PRICE = a.Item3 / 1.25,
                                                        .MPC = a.Item3, .MPC_WITH_DISCOUNT = a.Item3, .TAXES_ID = 1, .USER_ID = 1}
            oItem.Insert()
        Next
        Dim lItems As List(Of String) = Nothing
        Dim iOpened As Integer = -1
        Dim lShown As List(Of String)
        Dim iSklOld As Integer = G_Postavke_DB.SER_SKLADISTE_ID
        Dim bRobno As Boolean = G_LicenceStruct.IS_Robno_Registered
        G_Postavke_DB.SER_SKLADISTE_ID = oSkl.ID
        G_LicenceStruct.IS_Robno_Registered = True
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_BASE)(Safe(Of frm_SER_ServisniNalog_BASE)(
                        Sub(frm)
                            Assert.Equal(1, WhileOpen(Of frm_RM_IZDATNICA_ORIG)(Safe(Of frm_RM_IZDATNICA_ORIG)(
                                Sub(f)
                                    lItems = CType(C(f, "grdStavke"), UltraGrid).Rows.Cast(Of UltraGridRow).Where(Function(r) Not r.IsAddRow).
                                        Select(Function(r) CStr(r.Cells("NAZIV").Value) & "=" & CDbl(r.Cells("QUANTITY").Value)).ToList()
                                    Press(f, "btnSave")
                                    Assert.False(f.ISChanged)
                                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(WhenLoaded(Of frm_ITEM_LIST)(Function(p) CType(C(p, "grdItems"), UltraGrid).Rows.Count > 0,
                                        Sub(p)
                                            Dim grd As UltraGrid = CType(C(p, "grdItems"), UltraGrid)
                                            grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("MT_NAZIV").Value) = sMT)
                                            Press(p, "btnChose")
                                        End Sub), Sub() Press(f, "btnListMjestoTroska")))
                                    Press(f, "btnSave")
                                    Assert.True(f.ISChanged)
                                    f.Close()
                                End Sub), Sub() Press(frm, "btnIzdatnica")))
                            ' Stored: the button opens the order's note (read through frm_BASE_DB_Get 610), no second one.
                            iOpened = WhileOpen(Of frm_RM_IZDATNICA_ORIG)(WhenLoaded(Of frm_RM_IZDATNICA_ORIG)(Function(f) True, Sub(f) f.Close()), Sub() Press(frm, "btnIzdatnica"))
                            Press(frm, "btnClose")
                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                End Sub, m_sAccept)
        Finally
            G_Postavke_DB.SER_SKLADISTE_ID = iSklOld
            G_LicenceStruct.IS_Robno_Registered = bRobno
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({"Unesite mjesto troška!"}, lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal({sDaska & "=8", sVijak & "=20"}, lItems)
        Assert.Equal(1, iOpened)
        Dim oStored As New SER_Nalog(oNalog.ID)
        Assert.True(oStored.IZDATNICA_ID > 0)
        Assert.Equal(1, CInt(Exec("SELECT COUNT(*) FROM SKL_DOK_ZAGLAVLJE WHERE SDZ_SN_ID = @p0 AND SDZ_DOCUMENT_ID = 2", oNalog.ID)))
        Dim oDoc As New RM_Document(oStored.IZDATNICA_ID)
        Assert.Equal(oSkl.ID, oDoc.SKLADISTE_ID)
        Assert.Equal(sDaska & "=8|" & sVijak & "=20", CStr(Exec("SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', ROUND(s.SDS_COUNT)) ORDER BY a.ART_NAZIV SEPARATOR '|') " &
                                                               "FROM SKL_DOK_STAVKE s JOIN ARTIKLI a ON a.ART_ID = s.SDS_ART_ID WHERE s.SDS_SDZ_ID = @p0", oStored.IZDATNICA_ID)))
    End Sub

    ''' <summary>
    ''' The status of a stored order of the given variant changed on its card (ShowServisniNalogDetail -> form T) while
    ''' the final status needs all goods issued (SER_CHECK_ROBA_ON_FINAL_STATUS): Edit, the final status picked and
    ''' Save is refused with sRefusal (2 pieces of goods not issued) and stores nothing; Cancel shows the stored status
    ''' again; Edit, another status picked and Save stores it with today's status date (it was 3 days old).
    ''' </summary>
    Private Sub StatusChangedOnCard(Of T As Form)(ByVal iTip As Integer, ByVal sRefusal As String)
        Dim sStari As String = "Zaprimljen " & m_sTag, sNovi As String = "Na čekanju " & m_sTag, sKraj As String = "Zatvoren " & m_sTag
        Dim iStari As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", sStari))
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0)", sNovi)
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME, SNS_IS_FINAL) VALUES (@p0, 1)", sKraj)
        Dim iVrsta As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Popravak " & m_sTag))
        Dim iOU As Integer = CInt(Exec("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Servis " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = iTip, .STATUS_ID = iStari, .VRSTA_ID = iVrsta, .OrganisationUnitID = iOU, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .PROIZVOD_OPREMA = "Predmet " & m_sTag, .OPIS_KVARA = "ne radi", .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim iDio As Integer = NewArticle("Dio " & m_sTag, 8, False)
        Dim oItem As New SER_NalogArticleItem With {.NALOG_ID = oNalog.ID, .ArticleID = iDio, .ARTIKAL_OPIS = "Dio " & m_sTag, .COUNT = 2, .PRICE = 8 / 1.25,
                                                    .MPC = 8, .MPC_WITH_DISCOUNT = 8, .TAXES_ID = 1, .USER_ID = 1}
        oItem.Insert()
        Exec("UPDATE SERVISNINALOZI SET SN_DATUM_STATUSA = @p0 WHERE SN_ID = @p1", Today.AddDays(-3).AddHours(9), oNalog.ID)
        Dim lSeen As New List(Of String)
        Dim iRefused As Integer = -1
        Dim lShown As List(Of String)
        G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS = True
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of T)(Safe(Of T)(
                        Sub(frm)
                            lSeen.Add(C(frm, "lblNalogStatus").Text)
                            Press(frm, "btnEdit")
                            Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sKraj, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                            lSeen.Add(C(frm, "lblNalogStatus").Text)
                            Press(frm, "btnSave")
                            iRefused = New SER_Nalog(oNalog.ID).STATUS_ID
                            Press(frm, "btnCancel")
                            lSeen.Add(C(frm, "lblNalogStatus").Text)
                            Press(frm, "btnEdit")
                            Assert.Equal(1, WhileOpen(Of frm_SER_StatusLista)(Safe(Of frm_SER_StatusLista)(Sub(f) PickIn(f, sNovi, "btnOK")), Sub() Press(frm, "btnListNalogStatus")))
                            Press(frm, "btnSave")
                            lSeen.Add(C(frm, "lblNalogStatus").Text & "|" & C(frm, "btnEdit").Visible)
                            Press(frm, "btnClose")
                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                End Sub, m_sAccept)
        Finally
            G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS = False
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({sRefusal}, lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal(iStari, iRefused)
        Assert.Equal({sStari, sKraj, sStari, sNovi & "|True"}, lSeen)
        Dim oStored As New SER_Nalog(oNalog.ID)
        Assert.Equal(sNovi, oStored.STATUS)
        Assert.Equal(Today, oStored.DATE_STATUSA.Date)
    End Sub

    ' The car order's status on its card: the final status refused while its goods are not issued, Cancel, another saved.
    <Fact>
    Public Sub AutoOrder_StatusChangedOnItsCard()
        StatusChangedOnCard(Of frm_SER_ServisniNalog_AUTO)(2, "Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa skladišta!")
    End Sub

    ' The operations order's status on its card, the same way.
    <Fact>
    Public Sub OperationsOrder_StatusChangedOnItsCard()
        StatusChangedOnCard(Of frm_SER_ServisniNalog_OPERACIJE)(4, "Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa skladišta!")
    End Sub

    ' The optometry order's status on its card, the same way.
    <Fact>
    Public Sub OptometryOrder_StatusChangedOnItsCard()
        StatusChangedOnCard(Of frm_SER_ServisniNalog_OPTOMETRIJA)(6, "Kod prebacivanja u krajnji status sav materijal mora biti razdužen sa skladišta!")
    End Sub

    ' A product's operations normative (type 2) opened from an operations order that makes it, as the card's subject
    ' label opens it (ShowNormativDetail -> frm_Normativ_P2_Operacije): two technologies are added as operations through
    ' the technologies list, one's worker hours and workers are changed in the grid; Save with the title cleared is
    ' refused; with it, the operations are stored with their hours and the technology's hourly price.
    <Fact>
    Public Sub OperationsNormative_FromTheOrdersSubject()
        Dim sRezanje As String = "Rezanje " & m_sTag, sLakiranje As String = "Lakiranje " & m_sTag, sNaslov As String = "Ormar po mjeri " & m_sTag
        Exec("INSERT INTO TEHNOLOGIJE (TEH_NAZIV, TEH_PRICE_USER_SAT_VPC) VALUES (@p0, 20), (@p1, 35)", sRezanje, sLakiranje)
        G_TEHNOLOGIJE = Nothing
        Dim iOrmar As Integer = NewArticle("Ormar " & m_sTag, 400, False)
        Dim iNorm As Integer = CInt(Exec("INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID, NORM_TYPE) VALUES (@p0, @p1, 2); SELECT LAST_INSERT_ID()", sNaslov, iOrmar))
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "U izradi " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .ART_NORMATIV_ID = iNorm, .ART_COUNT = 2,
                                         .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim bChanged As Boolean = False
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_OPERACIJE)(Safe(Of frm_SER_ServisniNalog_OPERACIJE)(
                    Sub(frm)
                        Assert.Equal(1, WhileOpen(Of frm_Normativ_P2_Operacije)(Safe(Of frm_Normativ_P2_Operacije)(
                            Sub(f)
                                For Each sTeh As String In {sRezanje, sLakiranje}
                                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(Safe(Of frm_ITEM_LIST)(
                                        Sub(p)
                                            Dim grdT As UltraGrid = CType(C(p, "grdItems"), UltraGrid)
                                            grdT.ActiveRow = grdT.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("TEH_NAZIV").Value) = sTeh)
                                            Press(p, "btnChose")
                                        End Sub), Sub() Press(f, "btnAddItem")))
                                Next
                                Dim dt As DataTable = CType(CType(C(f, "grdItems"), UltraGrid).DataSource, DataTable)
                                Dim drRez As DataRow = dt.Rows.Cast(Of DataRow).First(Function(r) CStr(r("TEH_NAZIV")) = sRezanje)
                                drRez("NO_HOURS_RADNIK") = 2.5
                                drRez("NO_USERS_COUNT") = 2
                                C(f, "txtNaslov").Text = ""
                                Press(f, "btnSave")
                                Assert.True(f.Visible)
                                C(f, "txtNaslov").Text = sNaslov
                                Press(f, "btnSave")
                                Assert.False(f.Visible)
                                bChanged = f.ISChanged
                            End Sub), Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C(frm, "lblPredmetServisa"), {EventArgs.Empty})))
                        Press(frm, "btnClose")
                    End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
            End Sub, m_sAccept)
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({"Upišite naslov normativa."}, lShown.Where(Function(s) s <> m_sAccept))
        Assert.True(bChanged)
        Dim oStored As New MAT_Nornativ(iNorm)
        Assert.Equal({sRezanje & "|2.5|2|20", sLakiranje & "|1|1|35"},
                     oStored.DT_OPERACIJE.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TEH_NAZIV")) & "|" & CDbl(r("NO_HOURS_RADNIK")) & "|" & CDbl(r("NO_USERS_COUNT")) & "|" & CDbl(r("NO_PRICE_SAT_VPC_RADNIK"))))

        ' The normatives list finds it by its whole title (Enter in the search box), not a namesake of the same start.
        Exec("INSERT INTO NORMATIVS (NORM_NAME, NORM_TYPE) VALUES (@p0, 1)", "Ormar klizni " & m_sTag)
        Dim lFound As List(Of Integer) = Nothing
        Assert.Empty(MessagesOf(
            Sub()
                Using frmList As New frm_NormativList(True, Nothing, False)
                    frmList.Show()
                    C(frmList, "txtFind").Text = sNaslov
                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C(frmList, "txtFind"), {New KeyEventArgs(Keys.Enter)})
                    lFound = CType(C(frmList, "grdItems"), UltraGrid).Rows.Cast(Of UltraGridRow).Select(Function(r) CInt(r.Cells("NORM_ID").Value)).ToList()
                End Using
            End Sub, m_sAccept))
        Assert.Equal({iNorm}, lFound)
    End Sub

    ' A production work order from a seller order, through the order card's work-order button (frm_FIN_SellerOrder ->
    ' frm_WO_WorkOrder2): the card takes the order's partner and both articles; Save with the name cleared is refused;
    ' the status is picked from the work-order statuses, a quantity changed in the grid, and Save stores the work order
    ' for the seller order with its articles and their total; a second press finds it and makes no other.
    <Fact>
    Public Sub WorkOrder_FromASellerOrder()
        Dim sFirma As String = "Kupac " & m_sTag, sStatus As String = "Lansiran " & m_sTag
        Dim iComp As Integer = CInt(Exec("INSERT INTO COMPANY (CompanyName) VALUES (@p0); SELECT LAST_INSERT_ID()", sFirma))
        Exec("INSERT INTO WO_WORKORDERSTATUS (WOS_NAZIV) VALUES (@p0)", sStatus)
        Dim iStol As Integer = NewArticle("Stol " & m_sTag, 250, False), iStolica As Integer = NewArticle("Stolica " & m_sTag, 60, False)
        Dim iSO As Integer = CInt(Exec("INSERT INTO SELLERORDERS (SO_BROJ, SO_LABEL, SO_COMPANY_ID, SO_USR_ID_CREATED, SO_DATE_DOCUMENT, SO_DATE_CREATED) VALUES (1, @p0, @p1, 1, NOW(), NOW()); SELECT LAST_INSERT_ID()", "NK-" & m_sTag, iComp))
        Exec("INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_ART_OPIS, SOA_COUNT, SOA_PRICE, SOA_MJERA, SOA_TAX_ID) VALUES (@p0, @p1, 'hrast', 1, 200, 'kom', 1), (@p0, @p2, '', 4, 48, 'kom', 1)", iSO, iStol, iStolica)
        Dim lSeen As New List(Of String)
        Dim lShown As List(Of String)
        Dim bProizvodnja As Boolean = G_LicenceStruct.IS_Proizvodnja_Registered
        G_LicenceStruct.IS_Proizvodnja_Registered = True
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_FIN_SellerOrder)(Safe(Of frm_FIN_SellerOrder)(
                        Sub(frm)
                            Assert.Equal(1, WhileOpen(Of frm_WO_WorkOrder2)(Safe(Of frm_WO_WorkOrder2)(
                                Sub(f)
                                    Dim grd As UltraGrid = CType(C(f, "grdStavke"), UltraGrid)
                                    lSeen.Add(C(f, "txtPartner").Text & "|" & String.Join(",", grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NAZIV").Value) & "=" & CDbl(r.Cells("QUANTITY").Value))))
                                    C(f, "txtNaziv").Text = ""
                                    Press(f, "btnSave")
                                    Assert.True(f.Visible)
                                    C(f, "txtNaziv").Text = "Blagovaonica " & m_sTag
                                    Assert.Equal(1, WhileOpen(Of frm_WO_WorkOrderStatusLista)(Safe(Of frm_WO_WorkOrderStatusLista)(Sub(p) PickIn(p, sStatus, "btnOK")), Sub() Press(f, "btnListStatus")))
                                    grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ARTIKAL_ID").Value) = iStolica).Cells("QUANTITY").Value = 6
                                    grd.UpdateData()
                                    Press(f, "btnSave")
                                    Assert.False(f.Visible)
                                End Sub), Sub() Press(frm, "btnWO")))
                            frm.Close()
                        End Sub), Sub() ShowSellerOrderDetail(iSO)))
                End Sub, m_sAccept)
        Finally
            G_LicenceStruct.IS_Proizvodnja_Registered = bProizvodnja
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Equal({"Upišite naziv radnog naloga."}, lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal({sFirma & "|Stol " & m_sTag & "=1,Stolica " & m_sTag & "=4"}, lSeen)
        Dim iWO As Integer = CInt(Exec("SELECT MAX(WO_ID) FROM WO_WORKORDERS WHERE WO_SO_ID = @p0", iSO))
        Dim oWO As New WO_WorkOrder(iWO)
        Assert.Equal("Blagovaonica " & m_sTag, oWO.NAME)
        Assert.Equal(sStatus, oWO.STATUS)
        Assert.Equal(iComp, CInt(oWO.COMPANY_ID))
        Assert.Equal({"Stol " & m_sTag & "=1", "Stolica " & m_sTag & "=6"}, oWO.DT_ARTIKLI.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ART_NAZIV")) & "=" & CDbl(r("WOA_COUNT"))))
        Assert.Equal(200 + 6 * 48, CDbl(Exec("SELECT WO_PRICE FROM WO_WORKORDERS WHERE WO_ID = @p0", iWO)), 2)
        ' A second press finds the stored work order (asks to open it; No) and makes none.
        Dim lAgain As List(Of String)
        G_LicenceStruct.IS_Proizvodnja_Registered = True
        Try
            lAgain = MessagesOf(Sub() WhileOpen(Of frm_FIN_SellerOrder)(Safe(Of frm_FIN_SellerOrder)(
                                                    Sub(frm)
                                                        Press(frm, "btnWO")
                                                        frm.Close()
                                                    End Sub), Sub() ShowSellerOrderDetail(iSO)), m_sAccept)
        Finally
            G_LicenceStruct.IS_Proizvodnja_Registered = bProizvodnja
        End Try
        Assert.True(lAgain.Any(Function(s) s.StartsWith("Već je kreiran radni nalog!")), String.Join(" | ", m_lErrors.Concat(lAgain)))
        Assert.Equal(1, CInt(Exec("SELECT COUNT(*) FROM WO_WORKORDERS WHERE WO_SO_ID = @p0", iSO)))
    End Sub
    ' The car order's history (Povijest): two orders of a vehicle and one of another vehicle; the history of the
    ' vehicle's newer order lists the items of its older one, and nothing of the other vehicle.
    <Fact>
    Public Sub AutoOrder_HistoryListsTheVehiclesOtherOrders()
        Dim iVozilo As Integer = CInt(Exec("INSERT INTO VOZILA (VZ_REGISTRACIJA) VALUES (@p0); SELECT LAST_INSERT_ID()", "ZG-" & m_sTag))
        Dim iDrugo As Integer = CInt(Exec("INSERT INTO VOZILA (VZ_REGISTRACIJA) VALUES (@p0); SELECT LAST_INSERT_ID()", "ST-" & m_sTag))
        Dim aNalozi As New List(Of SER_Nalog)
        For Each iV As Integer In {iVozilo, iDrugo, iVozilo}
            Dim oNalog As New SER_Nalog With {.TIP_ID = 2, .VOZILO_ID = iV, .USR_ID_CREATED = 1, .DATE_PRIJEM = Now}
            oNalog.Insert()
            aNalozi.Add(oNalog)
        Next
        Exec("INSERT INTO SERVISNINALOZI_ARTIKLI (SNA_SN_ID, SNA_ART_ID, SNA_ART_OPIS, SNA_COUNT, SNA_MPC_WITH_DISCOUNT) VALUES (@p0, @p2, 'Ulje', 4, 12), (@p0, @p2, 'Filtar', 1, 9), (@p1, @p2, 'Guma', 2, 80)",
             aNalozi(0).ID, aNalozi(1).ID, NewArticle("Dio " & m_sTag, 10, False))
        Dim lRows As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_AUTO)(Safe(Of frm_SER_ServisniNalog_AUTO)(
                    Sub(frm)
                        Assert.Equal(1, WhileOpen(Of frm_ITEM_GRID)(Safe(Of frm_ITEM_GRID)(
                            Sub(f)
                                For Each r As UltraGridRow In CType(C(f, "grdItems"), UltraGrid).Rows
                                    lRows.Add(CStr(r.Cells("SN_LABEL").Value) & "|" & CStr(r.Cells("ART_NAZIV").Value) & "=" & CDbl(r.Cells("SNA_COUNT").Value))
                                Next
                                f.Close()
                            End Sub), Sub() Press(frm, "btnHistory")))
                        Press(frm, "btnClose")
                    End Sub), Sub() ShowServisniNalogDetail(aNalozi(2).ID)))
            End Sub, m_sAccept)
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Dim sLabel As String = New SER_Nalog(aNalozi(0).ID).BROJNALOGA
        Assert.Equal({sLabel & "|Ulje=4", sLabel & "|Filtar=1"}, lRows)
    End Sub

    ' An article chosen for a new car service order becomes one line of its grid, with its quantity; no blank line is
    ' added beside it.
    <Fact>
    Public Sub CarOrderArticleAddsOneLine()
        Dim iArt As Integer = NewArticle("Filtar " & m_sTag, 10, False)
        Dim lLines As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_ServisniNalog_AUTO
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iArt, 2)
                    Dim o As Object = CType(C(frm, "grdStavke"), UltraGrid).DataSource
                    Dim dt As DataTable = If(TypeOf o Is DataView, CType(o, DataView).Table, CType(o, DataTable))
                    For Each r As DataRow In dt.Rows
                        lLines.Add(r("ARTIKAL_ID").ToString() & "/" & r("QUANTITY").ToString())
                    Next
                End Using
            End Sub, m_sAccept)
        Assert.Empty(lShown.Where(Function(s) s <> m_sAccept))
        Assert.Equal({iArt & "/2"}, lLines)
    End Sub

    ' A car order duplicated (Dupliciraj nalog) from an order one of whose lines fails to copy (it has no tax): the
    ' new order's grid holds no partly filled line (no tax, no delete flag, saved as it is); the other line is copied
    ' whole.
    <Fact>
    Public Sub CarOrderDuplicateLeavesNoHalfFilledLine()
        Dim iArt As Integer = NewArticle("Filtar " & m_sTag, 10, False)
        Dim oNalog As New SER_Nalog With {.TIP_ID = 2, .USR_ID_CREATED = 1, .DATE_PRIJEM = Now}
        oNalog.Insert()
        Exec("INSERT INTO SERVISNINALOZI_ARTIKLI (SNA_SN_ID, SNA_ART_ID, SNA_ART_OPIS, SNA_COUNT, SNA_PRICE, SNA_TAX_ID, SNA_MPC, SNA_MPC_WITH_DISCOUNT) VALUES (@p0, @p1, 'Ulje', 2, 8, 1, 10, 10), (@p0, @p1, 'Filtar', 1, 8, NULL, 10, 10)",
             oNalog.ID, iArt)
        Dim lLines As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_ServisniNalog_AUTO
                    frm.Show()
                    frm.DuplicateNalog(New SER_Nalog(oNalog.ID))
                    Dim o As Object = CType(C(frm, "grdStavke"), UltraGrid).DataSource
                    Dim dt As DataTable = If(TypeOf o Is DataView, CType(o, DataView).Table, CType(o, DataTable))
                    For Each r As DataRow In dt.Rows
                        lLines.Add(r("OPIS").ToString() & "/" & r("QUANTITY").ToString() & "/" & r("DELETED").ToString())
                    Next
                End Using
            End Sub, m_sAccept)
        Assert.Contains("Ulje/2/False", lLines)
        Assert.All(lLines, Sub(s) Assert.EndsWith("/False", s))
    End Sub

    ' A car order's template (Akcije, a template of type 7 with a record kind) whose file is gone: the copy fails with a
    ' message and no record pointing at the missing file is linked to the order.
    <Fact>
    Public Sub CarOrderTemplateNotCopiedAddsNoRecord()
        Dim oKind As New cls_EVIDENCIJA_VRSTA With {.NAZIV = "Zapisnik " & m_sTag, .TIP_ID = 2}
        oKind.Insert()
        Dim iPre As Integer = CInt(Exec("INSERT INTO PREDLOSCI (PRE_NAZIV, PRE_PATH, PRE_TYPE, PRE_EVID_VRSTA_ID) VALUES (@p0, @p1, 7, @p2); SELECT LAST_INSERT_ID()",
                                        "Zapisnik " & m_sTag, Path.Combine(G_ApplicationPath, "nema_" & m_sTag & ".docx"), oKind.ID))
        G_PREDLOSCI = Nothing
        Dim oNalog As New SER_Nalog With {.TIP_ID = 2, .USR_ID_CREATED = 1, .DATE_PRIJEM = Now}
        oNalog.Insert()
        G_Postavke_DB.SER_NALOZI_PATH = G_ApplicationPath
        ' The record's author is the user signed in at start (frm_BASE_User sets it).
        G_Korisnik_Autentificated = G_Korisnik_Logged
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_AUTO)(Safe(Of frm_SER_ServisniNalog_AUTO)(
                        Sub(frm)
                            WhileOpen(Of frm_BASE_ChoseFORM)(Safe(Of frm_BASE_ChoseFORM)(
                                Sub(f)
                                    MembershipCardTests.Choose(f, 1000 + iPre)
                                End Sub), Sub() Press(frm, "btnAkcije"))
                            Press(frm, "btnClose")
                        End Sub), Sub() ShowServisniNalogDetail(oNalog.ID)))
                End Sub, m_sAccept)
        Finally
            G_Korisnik_Autentificated = Nothing
        End Try
        Assert.True(m_lErrors.Count = 0, String.Join(" | ", m_lErrors.Concat(lShown)))
        Assert.Contains(lShown, Function(s) s.Contains("nema_" & m_sTag))
        Assert.Equal(0, CInt(Exec("SELECT COUNT(*) FROM EVIDENCIJE WHERE EVID_SN_ID = @p0", oNalog.ID)))
    End Sub
End Class

Imports System.Diagnostics

''' <summary>
''' The tills as the retail and cash-desk windows open them, with the settings a user saved on this computer (the fiscal
''' and certificate settings files) and DB_SETTINGS as a fresh database has them (currency EUR): the classic till, the
''' fiscal marks of its bill, premises registered right after fiscalisation is switched on, and the daily report.
''' </summary>
Public Class RetailTillsTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_sTag As String = Tag()

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Maloprodaja_Registered = True, .IS_Blagajna_Registered = True}
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_tills_" & m_sTag) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.ConnectionString = oDB.ConnString}
        G_Postavke_LOCAL.Save()
        ' A program just started: nothing of the computer's settings loaded yet.
        varConfig_FISKALIZACIJA = Nothing
        varConfig_CERTIFIKAT = Nothing
        varConfig_BARCODE_SCANNER = Nothing
        varConfig_InfoObjPrintMain = Nothing
        G_CERTIFIKAT = Nothing
        G_POSLOVNI_PROSTOR_MP = Nothing
        G_NAPLATNI_UREDJAJ_MP = Nothing
        G_MP_SKLADISTE = Nothing
        G_PAYMENT_TYPES = Nothing
        G_Articles = Nothing
    End Sub

    Private Function NewArticle(ByVal sNaziv As String, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "T-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = dMPC / 1.25, .MPC = dMPC, .IS_ROBA = True}
        o.Insert()
        Return o.ArticleID
    End Function

    ''' <summary>
    ''' What a user set up before: cash, a warehouse, premises (named, sequence P) with a device, the cashier's OIB, and the
    ''' fiscal settings file (bills on the POS printer, the fiscal service at sHost) as the settings screens save it.
    ''' </summary>
    Private Function SaveTillSettings(ByVal sHost As String) As cls_settings_fiskalizacija
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('Gotovina " & m_sTag & "', 1, 1)")
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Dućan " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = "12345678903", .v_oznaka_poslovnog_prostora = "T" & m_sTag, .NAZIV_POSLOVNOG_PROSTORA = "Trgovina " & m_sTag,
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "3", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
        G_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString).MAT_SKLADISTE_GetAll()
        Dim oFis As New cls_settings_fiskalizacija With {.v_HostName = sHost, .v_Oznaka_Slijednosti = "P", .ID_PoslovnogProstora_MP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_MP = oNU.ID,
            .SKLADISTE_MP_ID = oSkl.ID, .MP_NACIN_PLACANJA_ID = CInt(Scalar("SELECT MAX(PAY_ID) FROM PAYMENT_TYPES")), .MP_ISPIS_INDEX = 1, .POVRAT_NOVCA = False, .MP_POS_HEADER = "Trgovina " & m_sTag}
        modFile_SaveObject_Serialized(oFis, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        Return oFis
    End Function

    ''' <summary>The company certificate file and its settings file with the password, as the fiscal settings screen saves it.</summary>
    Private Shared Sub SaveCertificate()
        PosTests.MakeTestCertificate()
        modFile_SaveObject_Serialized(varConfig_CERTIFIKAT, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_CertifikatSettings)
        varConfig_CERTIFIKAT = Nothing
    End Sub

    ' The classic till opened from the retail window (Blagajna (POS)): its header shows the settings (fiscalisation off,
    ' the certificate, the premises and device marks, the premises' name), two articles of 2.00 and 5.00 total 7.00
    ' without discount, and the bill closed with F5 (a key that passes the barcode scanner's handler) under the fresh
    ' database's currency is stored with both lines; no box shows on the way but the till's exit question.
    <Fact>
    Public Sub ClassicTillOfTheRetailWindowSells()
        Assert.Equal("EUR", G_Postavke_DB.BASE_VALUTA_ISO)
        SaveTillSettings("")
        SaveCertificate()
        Dim iA As Integer = NewArticle("Kava " & m_sTag, 2), iB As Integer = NewArticle("Čaj " & m_sTag, 5)
        Dim sHeader As String = "", sTotals As String = "", iTills As Integer = 0
        G_LAST_BILL_ID = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frmMain As New frm_Main_Maloprodaja
                    iTills = WhileOpen(Of frm_POS)(
                        Sub(f)
                            sHeader = String.Join(" | ", {"lbl_fiskalizacija_settings", "lbl_certifikat_settings", "lbl_nap_posl_prostor_settings", "lbl_nap_uredaj_settings", "lbl_Maloprodaja_Name", "lblCompany"}.Select(Function(s) C(f, s).Text))
                            f.AddArticle(iA, 1)
                            f.AddArticle(iB, 1)
                            sTotals = C(f, "lbl_Price_BezPopusta").Text & " " & C(f, "lbl_discount").Text & " " & C(f, "lblTotal").Text
                            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F5)})
                            f.Close()
                        End Sub, Sub() frmMain.ShowPage("POS"))
                End Using
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Equal(1, iTills)
        Assert.Equal({"Izlaz bez snimanja promjena?"}, lShown.ToArray())
        Assert.Equal("Fiskalizacija: NE | Certifikat: OK | Posl.prostor: T" & m_sTag & " | Nap.uređaj: 3    Slij.: P | Trgovina " & m_sTag & " | ", sHeader)
        Assert.Equal(DoubleToString(7) & " " & DoubleToString(0) & " " & DoubleToString(7), sTotals)
        Assert.True(G_LAST_BILL_ID > 0)
        Dim oBill As New FIN_Bill(G_LAST_BILL_ID)
        Assert.Equal(2, oBill.dtArticals.Rows.Count)
        Assert.Equal(7.0, Math.Round(oBill.Fisk_total, 2))
    End Sub

    ' The classic till's LOGIN key (F12) of the retail window: the till closes after its exit question, the user is logged
    ' off and the window shows its login page.
    <Fact>
    Public Sub ClassicTillLoginKeyLogsOffToTheLoginPage()
        SaveTillSettings("")
        SaveCertificate()
        Dim lShown As List(Of String) = Nothing, bLogin As Boolean = False
        Using frmMain As New frm_Main_Maloprodaja
            lShown = MessagesOf(Sub()
                                    Assert.Equal(1, WhileOpen(Of frm_POS)(Sub(f)
                                                                              GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F12)})
                                                                              Application.DoEvents()
                                                                              If f.Visible Then f.Close()
                                                                          End Sub, Sub() frmMain.ShowPage("POS")))
                                End Sub, "Izlaz bez snimanja promjena?")
            bLogin = frmMain.GetIstance(GetType(frm_Login)) IsNot Nothing
        End Using
        Assert.Equal({"Izlaz bez snimanja promjena?"}, lShown.ToArray())
        Assert.Null(G_Korisnik_Logged)
        Assert.True(bLogin)
    End Sub

    ' Fiscalisation switched on in the retail fiscal settings of a program just started: the screen shows the saved
    ' settings (the warehouse), takes the certificate's password and saves; new premises registered at once from its
    ' premises list are sent to the fiscal service's stand-in signed, without error; the next bill of the till is
    ' signed with the premises', device's and sequence marks of the settings in its request.
    <Fact>
    Public Sub FiscalisationSwitchedOnRegistersPremisesAndSignsWithTheMarks()
        Dim sJournal As String = G_ApplicationPath & "cis.log"
        Dim iPort As Integer = PosTests.FreePort()
        Dim oFis As cls_settings_fiskalizacija = SaveTillSettings("http://127.0.0.1:" & iPort & "/FiskalizacijaService")
        PosTests.MakeTestCertificate()
        varConfig_CERTIFIKAT = Nothing
        Dim iA As Integer = NewArticle("Kava " & m_sTag, 2), iB As Integer = NewArticle("Čaj " & m_sTag, 5)
        Dim sOznaka As String = "S" & m_sTag, iShownWarehouse As Integer = 0, iLists As Integer = 0, iBill As Integer = 0
        Dim lShown As New List(Of String)
        Try
            Using pService As Process = PosTests.StartFiscalService(iPort, sJournal)
                Try
                    lShown = MessagesOf(
                        Sub()
                            Using frm As New frm_ADMIN_FISKALIZACIJA_MP
                                frm.Show()
                                iShownWarehouse = CInt(Ctl(Of NumericUpDown)(frm, "fldSKLADISTE_MP_ID").Value)
                                Ctl(Of CheckBox)(frm, "fldFIN_FISKAL_ACTIVE").Checked = True
                                C(frm, "fldv_Password").Text = "tajna"
                                Press(frm, "btnSave")
                                iLists = WhileOpen(Of frm_FIS_PoslovniProstorLista)(
                                    Sub(l)
                                        WhileOpen(Of frm_FIS_PoslovniProstor)(
                                            Sub(card)
                                                For Each oField In {("txtOznaka", sOznaka), ("txtOIB", "12345678903"), ("txtUlica", "Ilica"), ("txtKucniBroj", "5"), ("txtNaselje", "Zagreb"), ("txtRadnoVrijeme", "8-20")}
                                                    C(card, oField.Item1).Text = oField.Item2
                                                Next
                                                Press(card, "btnSave")
                                            End Sub, Sub() Press(l, "btnNew"))
                                        Press(l, "btnCANCEL")
                                    End Sub, Sub() Press(frm, "btnPoslovniprostor..."))
                                Press(frm, "btnClose")
                            End Using
                            iBill = PosTests.Sell({(iA, 1.0), (iB, 1.0)})
                        End Sub)
                Finally
                    pService.Kill()
                End Try
            End Using
        Finally
            Scalar("UPDATE DB_SETTINGS SET FIN_FISKAL_ACTIVE = 0")
            G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        End Try
        Assert.Equal(oFis.SKLADISTE_MP_ID, iShownWarehouse)
        Assert.Equal(1, iLists)
        Assert.Equal({"Postavljeno!"}, lShown.Where(Function(m) Not m.StartsWith("U P O Z O R E N J E!")).ToArray())
        Dim sSent As String = File.ReadAllText(sJournal)
        Assert.Matches("<< .*PoslovniProstorZahtjev.*<tns:OznPoslProstora>" & sOznaka & "</tns:OznPoslProstora>.*SignatureValue", sSent)
        Assert.DoesNotContain("Greska", sSent)
        Assert.True(iBill > 0)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Matches("^[0-9a-f]{8}-[0-9a-f]{4}-", oBill.Fisk_fis_jir)
        Assert.Contains("<tns:OznSlijed>P</tns:OznSlijed>", sSent)
        Assert.Contains("<tns:OznPosPr>T" & m_sTag & "</tns:OznPosPr><tns:OznNapUr>3</tns:OznNapUr>", sSent)
    End Sub

    ' The daily cash report from the cash-desk window for today: its grid shows the premises' two cash bills as one
    ' payment-type line with their count, as its print does.
    <Fact>
    Public Sub DailyReportOfTheCashDeskWindowShowsItsRows()
        SaveTillSettings("")
        Load_Postavke_FINANCE(True)
        Dim iA As Integer = NewArticle("Kava " & m_sTag, 2), iB As Integer = NewArticle("Čaj " & m_sTag, 5)
        Dim iBills As Integer() = Nothing, iReports As Integer = 0, lRows As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                iBills = {PosTests.Sell({(iA, 1.0), (iB, 1.0)}), PosTests.Sell({(iB, 2.0)})}
                Using frmMain As New frm_Main_Blagajna
                    WhileOpen(Of frm_HELP_Date_ENTER)(
                        Sub(d) Press(d, "btnChose"),
                        Sub() iReports = WhileOpen(Of frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG)(
                            Sub(r)
                                ' what the grid's table shows on screen: the cells of its visible columns
                                For Each oRow As DataGridViewRow In C(r, "grdItems").Controls.OfType(Of DataGridView).First().Rows
                                    lRows.Add(String.Join(" ", {"PAY_NAME", "BROJ_RACUNA"}.Where(Function(k) oRow.Cells(k).Visible).Select(Function(k) oRow.Cells(k).FormattedValue.ToString())))
                                Next
                                r.Close()
                            End Sub, Sub() frmMain.ShowPage("DNEVNI_IZVJESTAJ")))
                End Using
            End Sub)
        Assert.True(iBills.All(Function(i) i > 0), String.Join(" | ", lShown))
        Assert.Equal(1, iReports)
        Assert.Equal({"Gotovina " & m_sTag & " 2"}, lRows.ToArray())
    End Sub

End Class

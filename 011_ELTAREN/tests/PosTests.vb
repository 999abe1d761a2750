Imports System.Diagnostics

''' <summary>
''' The point of sale through ELTAREN's own code against the SQL stand-in: a sale on the touch till (frm_POS_TOUCH)
''' saved as a retail bill and printed on the receipt printer in its file mode, and fiscalised against the tax
''' authority's stand-in (stubs/FiskalizacijaService on 127.0.0.1, the host being the fiscal settings' v_HostName).
''' (frm_POS itself is not tested here: its template add row does not work on Mono's DataGridView yet.)
''' </summary>
Public Class PosTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_pos_" & m_sTag) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_PAYMENT_TYPES = Nothing
        ' The receipt printer: no settings file, so the program's default, its file mode.
        varConfig_InfoObjPrintMain = Nothing
    End Sub

    Private Function NewArticle(ByVal sNaziv As String, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "P-" & Guid.NewGuid().ToString("N").Substring(0, 8),
                                       .MJERA = "kom", .TAXES_ID = 1, .PRICE = dMPC / 1.25, .MPC = dMPC, .IS_ROBA = True}
        o.Insert()
        Return o.ArticleID
    End Function

    ''' <summary>The retail settings of the till: its warehouse, cash as the payment type, bills printed on the POS printer.</summary>
    Private Sub SetUpTill()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('Gotovina " & m_sTag & "', 1, 1)")
        Dim iCash As Integer = CInt(Scalar("SELECT MAX(PAY_ID) FROM PAYMENT_TYPES WHERE PAY_NAME = 'Gotovina " & m_sTag & "'"))
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Trgovina " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {
            .SKLADISTE_MP_ID = oSkl.ID, .MP_NACIN_PLACANJA_ID = iCash, .MP_NACIN_PLACANJA = "Gotovina " & m_sTag,
            .MP_NACIN_PLACANJA_PTF = "G", .MP_ISPIS_INDEX = 1, .POVRAT_NOVCA = False}
        G_MP_SKLADISTE = New RM_Skladiste(oSkl.ID)
        ' The business premises and the payment device the bills are numbered and fiscalised under; the cashier's OIB.
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "PP" & m_sTag,
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        G_POSLOVNI_PROSTOR_MP = New FIS_PoslovniProstor(CInt(oPP.ID))
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "1", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        G_NAPLATNI_UREDJAJ_MP = New FIS_NaplatniUredjaj(oNU.ID)
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
    End Sub

    ''' <summary>Opens the touch till, enters the articles (id, count) and closes the bill; returns the new bill's id (0: none).</summary>
    Friend Shared Function Sell(ByVal aItems As (Integer, Double)()) As Integer
        G_LAST_BILL_ID = 0
        Using frm As New frm_POS_TOUCH
            frm.Show()
            Application.DoEvents()
            For Each oItem In aItems
                frm.AddArticle(oItem.Item1, oItem.Item2)
            Next
            frm.StartOption_ZAKLJUCIVANJE_RACUNA()
            Application.DoEvents()
        End Using
        Return G_LAST_BILL_ID
    End Function

    ' Three articles (one of them twice) sold for cash on the touch till are stored as one retail bill with its items
    ' and total, and the receipt goes to the POS printer's file; closing a till with no items is refused, nothing stored.
    <Fact>
    Public Sub PosSaleIsStoredAndPrintedOnTheReceiptPrinter()
        SetUpTill()
        G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        Dim iKruh As Integer = NewArticle("Kruh " & m_sTag, 1.2)
        Dim iMlijeko As Integer = NewArticle("Mlijeko " & m_sTag, 0.99)
        Dim iSir As Integer = NewArticle("Sir " & m_sTag, 7.5)
        Dim sPrintFile As String = G_ApplicationPath & str_CONFIG_FILE_NAME_Print

        Dim iEmpty As Integer = -1, iBill As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                iEmpty = Sell({})
                iBill = Sell({(iKruh, 2.0), (iMlijeko, 1.0), (iSir, 1.0)})
            End Sub)
        Assert.Equal(0, iEmpty)
        Assert.Contains("Račun nema ni jedan artikal u listi!", lShown)
        Assert.True(iBill > 0, String.Join(" | ", lShown))

        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal(varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID, oBill.PAYMENT_TYPE_ID)
        Assert.Equal(10.89, Math.Round(oBill.Fisk_total, 2))
        Assert.Equal(3, oBill.dtArticals.Rows.Count)

        Assert.True(File.Exists(sPrintFile), "no receipt in " & sPrintFile)
        Dim sReceipt As String = File.ReadAllText(sPrintFile)
        Assert.Contains("Kruh " & m_sTag, sReceipt)
        Assert.Contains("Sir " & m_sTag, sReceipt)
        Assert.Contains("10.89", sReceipt)
    End Sub

    ' With fiscalisation on and e-invoices not used (FIN_HAVE_ERACUN off), a signed retail bill to a company paid by
    ' transfer is no unsent e-invoice: opening the till asks nothing about e-invoices.
    <Fact>
    Public Sub TillOpenAsksAboutNoEInvoicesWhenNoneAreUsed()
        SetUpTill()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & m_sTag & "'); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO BILLS (BL_LABEL, BL_COMPANY_ID, BL_PAY_ID, BL_DATE_DOCUMENT, BL_FIS_JIR) SELECT 'R-" & m_sTag & "', " & iComp & ", MIN(PAY_ID), NOW(3), 'jir' FROM PAYMENT_TYPES WHERE PAY_PTF_ID = 3")
        G_Postavke_DB.FIN_FISKAL_ACTIVE = True
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(Sub()
                                    Using frm As New frm_POS_TOUCH
                                        frm.Show()
                                        Application.DoEvents()
                                    End Using
                                End Sub)
        Finally
            G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        End Try
        Assert.DoesNotContain(lShown, Function(m) m.Contains("eRačuni koji nisu poslani"))
    End Sub

    ' The membership button of a till just opened, nothing of the memberships loaded yet (cards, their settings): its list
    ' shows the cards (a new one among them), no error box.
    <Fact>
    Public Sub TillMembershipListShowsTheCardsWhenFirstOpened()
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Clanarine_Registered = True}
        SetUpTill()
        ELTAREN.mod_Global_FIN.G_MEMBERSHIPS_ALL = Nothing
        G_POSTAVKE_MEMBERSHIP = Nothing
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Tip " & m_sTag, .IZNOS = 0}
        oTip.Insert()
        Dim gContact As Guid = Guid.NewGuid()
        Scalar("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES ('" & gContact.ToString() & "', 'Iva', 'Kralj')")
        Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = "M" & m_sTag, .IS_ACTIVE = True}
        oCard.Insert()
        Dim iRows As Integer = -1
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS_TOUCH
                    frm.Show()
                    Application.DoEvents()
                    WhileOpen(Of frm_ITEM_LIST)(Sub(f)
                                                    iRows = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Count(Function(r) CStr(r.Cells("MEM_IDENTIFICATION").Value) = "M" & m_sTag)
                                                    f.Close()
                                                End Sub, Sub() Press(frm, "btn_H8_Membership"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iRows)
    End Sub

    Private Shared Function ThisFile(<Runtime.CompilerServices.CallerFilePath> Optional sPath As String = "") As String
        Return sPath
    End Function

    ''' <summary>Starts the tax authority's stand-in (stubs/FiskalizacijaService) on iPort of 127.0.0.1, journal sJournal.</summary>
    Friend Shared Function StartFiscalService(ByVal iPort As Integer, ByVal sJournal As String) As Process
        Dim sRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
        Dim sOut As String = Path.Combine(Path.GetTempPath(), "fiskal_service_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        Using pBuild As Process = Process.Start(New ProcessStartInfo("dotnet", "build """ & Path.Combine(sRoot, "stubs", "FiskalizacijaService", "FiskalizacijaService.csproj") & """ -o """ & sOut & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            pBuild.StandardOutput.ReadToEnd()
            pBuild.WaitForExit()
        End Using
        Dim p As Process = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(sOut, "FiskalizacijaService.dll") & """ " & iPort & " """ & sJournal & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Do
            Dim sLine As String = p.StandardOutput.ReadLine()
            If sLine Is Nothing OrElse sLine.Contains("stand-in on") Then Exit Do
        Loop
        Return p
    End Function

    Friend Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim iPort As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return iPort
    End Function

    ''' <summary>
    ''' A test signing certificate (RSA, self-signed) in the certificate file the program reads, with its password. Mono's
    ''' System.Security.Cryptography has no CertificateRequest, so openssl makes it (a PKCS#12 Mono reads: SHA1/3DES).
    ''' </summary>
    Friend Shared Sub MakeTestCertificate()
        Dim sPem As String = G_ApplicationPath & "test-cert.pem"
        Dim sPfx As String = G_ApplicationPath & str_CONFIG_FILE_NAME_Certifikat
        For Each sArgs As String In {"req -x509 -newkey rsa:2048 -nodes -days 2 -subj ""/CN=Test blagajna/O=Test d.o.o."" -keyout """ & sPem & """ -out """ & sPem & ".crt""",
                                     "pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -inkey """ & sPem & """ -in """ & sPem & ".crt"" -out """ & sPfx & """ -passout pass:tajna"}
            Using p As Process = Process.Start(New ProcessStartInfo("openssl", sArgs) With {.UseShellExecute = False, .RedirectStandardError = True})
                p.StandardError.ReadToEnd()
                p.WaitForExit()
            End Using
        Next
        Assert.True(File.Exists(sPfx), "openssl made no certificate")
        varConfig_CERTIFIKAT = New cls_settings_certifikat With {.v_Password = "tajna"}
        G_CERTIFIKAT = Nothing
    End Sub

    ' A cash sale with fiscalisation on is signed with the certificate, sent to the tax authority's stand-in (echo first,
    ' then the bill with the protection code the program computes) and stores the JIR it gets back; with the service
    ' unreachable the bill is still stored, unsigned, for later signing.
    <Fact>
    Public Sub PosBillIsFiscalisedAndUnsignedWhenTheServiceIsUnreachable()
        SetUpTill()
        MakeTestCertificate()
        G_Postavke_DB.FIN_FISKAL_ACTIVE = True
        G_ECHO_PASS = False
        Try
            Dim iKava As Integer = NewArticle("Kava " & m_sTag, 1.5)
            Dim iSok As Integer = NewArticle("Sok " & m_sTag, 2.3)
            Dim sJournal As String = G_ApplicationPath & "cis.log"
            Dim iPort As Integer = FreePort()
            Dim iSigned As Integer = 0, iUnsigned As Integer = 0
            Dim lShown As List(Of String)
            Using pService As Process = StartFiscalService(iPort, sJournal)
                Try
                    varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & iPort & "/FiskalizacijaService"
                    lShown = MessagesOf(Sub() iSigned = Sell({(iKava, 2.0), (iSok, 1.0)}))
                Finally
                    pService.Kill()
                End Try
            End Using
            Assert.True(iSigned > 0, String.Join(" | ", lShown))
            ' (a question about earlier unsigned bills of other tests may come up on opening the till; no fiscal error may)
            Assert.False(lShown.Any(Function(m) m.ToLower().Contains("greš")), String.Join(" | ", lShown))
            Dim oSigned As New FIN_Bill(iSigned)
            Assert.Equal(5.3, Math.Round(oSigned.Fisk_total, 2))
            Assert.Matches("^[0-9a-f]{8}-[0-9a-f]{4}-", oSigned.Fisk_fis_jir)
            Assert.Matches("^[0-9a-f]{32}$", oSigned.Fisk_zastitni_kod)
            Dim sSent As String = File.ReadAllText(sJournal)
            Assert.Contains("EchoRequest", sSent)
            Assert.Contains(oSigned.Fisk_zastitni_kod, sSent)
            Assert.Contains(oSigned.Fisk_fis_jir, sSent)
            ' The protection code is what the tax service computes from the bill's own fields as sent: the MD5 of the
            ' RSA-SHA1 signature (UTF-8) of OIB, issue time "dd.MM.yyyy HH:mm:ss", number, premises, device and total.
            Dim oRacun As New System.Xml.XmlDocument
            oRacun.LoadXml(sSent.Split(ControlChars.Lf).First(Function(l) l.StartsWith("<< ") AndAlso l.Contains("RacunZahtjev")).Substring(3))
            Dim F As Func(Of String, String) = Function(s) oRacun.GetElementsByTagName(s, "http://www.apis-it.hr/fin/2012/types/f73")(0).InnerText
            Dim sText As String = F("Oib") & F("DatVrijeme").Replace("T", " ") & F("BrOznRac") & F("OznPosPr") & F("OznNapUr") & F("IznosUkupno")
            Dim oKey = CType(New System.Security.Cryptography.X509Certificates.X509Certificate2(G_ApplicationPath & str_CONFIG_FILE_NAME_Certifikat, "tajna").PrivateKey, System.Security.Cryptography.RSACryptoServiceProvider)
            Dim bMD5 As Byte() = System.Security.Cryptography.MD5.Create().ComputeHash(oKey.SignData(System.Text.Encoding.UTF8.GetBytes(sText), "SHA1"))
            Assert.Equal(String.Concat(bMD5.Select(Function(b) b.ToString("x2"))), oSigned.Fisk_zastitni_kod)

            ' The service is gone: the bill is stored all the same, without a JIR, and the cashier is told.
            varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & FreePort() & "/FiskalizacijaService"
            lShown = MessagesOf(Sub() iUnsigned = Sell({(iSok, 3.0)}))
            Assert.True(iUnsigned > iSigned, String.Join(" | ", lShown))
            Assert.Single(lShown, Function(m) m.StartsWith("Sistemska greška!") AndAlso m.Contains("SOAP"))
            Dim oUnsigned As New FIN_Bill(iUnsigned)
            Assert.Equal(6.9, Math.Round(oUnsigned.Fisk_total, 2))
            Assert.True(String.IsNullOrEmpty(oUnsigned.Fisk_fis_jir))
            Assert.Matches("^[0-9a-f]{32}$", oUnsigned.Fisk_zastitni_kod)
        Finally
            ' A till opened later with fiscalisation on checks for unsigned bills on a worker thread: switched off again.
            G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        End Try
    End Sub

    ' The touch till scaled to the screen's font (its form is designed at 6 x 13): ZAKLJUČAK under the totals keeps at
    ' least its designed height, below the totals, within its panel.
    <Fact>
    Public Sub TouchTillShowsTheClosingButtonWhole()
        SetUpTill()
        Using frm As New frm_POS_TOUCH
            frm.Show()
            Application.DoEvents()
            Dim btn As Control = C(frm, "btn_Zakljucak")
            Assert.True(btn.Height >= 84, "ZAKLJUČAK " & btn.Bounds.ToString())
            Assert.True(btn.Top >= C(frm, "panIznosTotal").Bottom AndAlso btn.Bottom <= btn.Parent.ClientSize.Height, "ZAKLJUČAK " & btn.Bounds.ToString())
        End Using
    End Sub

End Class

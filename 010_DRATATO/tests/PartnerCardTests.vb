Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' The Save paths of the partner, site and contact cards as the program opens
''' them: a new partner from the partner list's "add", a new site from the partner card, a new
''' contact from the contact list (card type 1: frm_BASE_Contact_FOOL_CK). Each refuses the mistake
''' its code checks, stores what is typed, and is read back from the database.
''' </summary>
Public Class PartnerCardTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        Dim bOK As Boolean
        Assert.Empty(MessageBoxesOf(Sub() bOK = LoadPostavkeDB()))
        Assert.True(bOK)
        G_Postavke_DB.SYS_YEAR_CLOSED = False
    End Sub

    Friend Shared Function C(ByVal frm As Control, ByVal sName As String) As Object
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Friend Shared Function Scalar(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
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

    ''' <summary>
    ''' Runs oStep; each form of type T it shows is answered once by oAnswer. An answer that fails
    ''' disposes its form (so a modal one ends) and its error is thrown after the step.
    ''' </summary>
    Private Shared Sub Answering(Of T As Form)(ByVal oAnswer As Action(Of T), ByVal oStep As Action)
        Dim lDone As New List(Of Form)
        Dim bBusy As Boolean
        Dim oError As Exception = Nothing
        Using oTimer As New Timer With {.Interval = 150}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy Then Return
                                        For Each f As T In Application.OpenForms.OfType(Of T)().ToList()
                                            If f.Visible AndAlso Not lDone.Contains(f) Then
                                                lDone.Add(f)
                                                bBusy = True
                                                Try
                                                    oAnswer(f)
                                                Catch ex As Exception
                                                    If oError Is Nothing Then oError = ex
                                                    f.Dispose()
                                                Finally
                                                    bBusy = False
                                                End Try
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        If oError IsNot Nothing Then Throw New Exception(GetType(T).Name & ": " & oError.Message, oError)
    End Sub

    ' "Add" on the partner list opens an empty card: Save without a name is refused, with one the
    ' partner is stored, and the card (a picker's, so it closes after the insert) hands it back.
    <Fact>
    Public Sub NewPartnerFromTheListIsStoredThroughItsCard()
        Dim sName As String = "Novi partner " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Using frm As New frm_BASE_CompanyList(0, True)
            frm.Show()
            ' The one box: the refusal of the nameless partner.
            Assert.Equal({"Info"}, MessageBoxesOf(Sub()
                Answering(Of frm_BASE_Company_FOOL)(Sub(f)
                                                        Assert.True(C(f, "btnSave").Visible)
                                                        C(f, "btnSave").PerformClick()
                                                        C(f, "txtCompanyName").Text = sName
                                                        C(f, "txtOIB").Text = "69435151530"
                                                        C(f, "txtStreet").Text = "Obala 5"
                                                        C(f, "cmbTown").Text = "Split"
                                                        C(f, "txtMail").Text = "ured@partner.hr"
                                                        C(f, "neOdgodaPlacanja").Value = 30
                                                        C(f, "btnSave").PerformClick()
                                                    End Sub, Sub() C(frm, "btnADD").PerformClick())
                                        End Sub).ToArray())
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdItems")
            Assert.Equal(sName, GetValue(grd.ActiveRow, "CompanyName"))
        End Using
        Dim iID As Integer = CInt(Scalar("SELECT COMPANY_ID FROM COMPANY WHERE CompanyName = @p0", sName))
        Dim o As New BASE_Company(iID)
        Assert.Equal("69435151530", o.OIB)
        Assert.Equal("Obala 5", o.ADDRES_STREET)
        Assert.Equal("Split", o.ADDRESS_CITY)
        Assert.Equal("ured@partner.hr", o.EMAIL)
        Assert.Equal(30, o.ODGODA_PLACANJA)
        Assert.Equal(0, o.HEAD_COMPANY_ID)
    End Sub

    ' A partner opened as the program opens one (ShowCompanyDetail): an edit dropped with Cancel is
    ' restored from the database, an edit saved is stored and handed back to the caller.
    <Fact>
    Public Sub PartnerCardCancelsAndSavesAnEdit()
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Izmjena " & Guid.NewGuid().ToString("N").Substring(0, 6), .PHONE = "021 000 000"})
        Dim oBack As BASE_Company = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
            Answering(Of frm_BASE_Company_FOOL)(Sub(f)
                                                    C(f, "btnEdit").PerformClick()
                                                    C(f, "txtPhone").Text = "099 999 999"
                                                    C(f, "btnCancel").PerformClick()
                                                    Assert.Equal("021 000 000", C(f, "txtPhone").Text)
                                                    Assert.True(C(f, "btnEdit").Visible)
                                                    C(f, "btnEdit").PerformClick()
                                                    C(f, "txtPhone").Text = "021 345 678"
                                                    C(f, "btnSave").PerformClick()
                                                    C(f, "btnClose").PerformClick()
                                                End Sub, Sub() oBack = ShowCompanyDetail(iID))
                                    End Sub))
        Assert.Equal("021 345 678", oBack.PHONE)
        Assert.Equal("021 345 678", New BASE_Company(iID).PHONE)
    End Sub

    ' "Add site" on a partner's card opens an empty site card under the partner; the saved site
    ' is listed on the partner's card. Edited on its own card (Edit, Save) the site keeps the change;
    ' an edit dropped with Cancel is not stored.
    <Fact>
    Public Sub NewSiteFromThePartnerCardIsStoredAndEdited()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim iID As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Matica " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Dim sSite As String = "Podružnica " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Using frm As New frm_BASE_Company_FOOL(False)
            frm.Show()
            frm.LoadData(New BASE_Company(iID))
            Assert.Empty(MessageBoxesOf(Sub()
                Answering(Of frm_BASE_CompanySite_FOOL)(Sub(f)
                                                            Assert.Equal(frm.m_Company.CompanyName, C(f, "lblCompanyMain").Text)
                                                            C(f, "txtCompanyName").Text = sSite
                                                            C(f, "txtTown").Text = "Zadar"
                                                            C(f, "txtPhone").Text = "023 111 222"
                                                            C(f, "btnSave").PerformClick()
                                                            Assert.True(C(f, "btnEdit").Visible)
                                                            f.Close()
                                                        End Sub, Sub() C(frm, "btnSiteAdd").PerformClick())
                                        End Sub))
            Dim grdSites As Infragistics.Win.UltraWinGrid.UltraGrid = C(frm, "grdCompanys")
            Assert.Equal(sSite, GetValue(Assert.Single(grdSites.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)()), "CompanyName"))
        End Using
        Dim iSite As Integer = CInt(Scalar("SELECT COMPANY_ID FROM COMPANY WHERE CompanyName = @p0", sSite))
        Dim oSite As New BASE_Company(iSite)
        Assert.Equal(iID, oSite.HEAD_COMPANY_ID)
        Assert.Equal("Zadar", oSite.ADDRESS_CITY)
        Assert.Equal("023 111 222", oSite.PHONE)
        Assert.Empty(MessageBoxesOf(Sub()
        Using f As New frm_BASE_CompanySite_FOOL
            f.Show()
            f.LoadData(New BASE_Company(iSite))
            Assert.True(CType(C(f, "txtStreet"), TextBox).ReadOnly)
            C(f, "btnEdit").PerformClick()
            Assert.False(CType(C(f, "txtStreet"), TextBox).ReadOnly)
            C(f, "txtStreet").Text = "Kalelarga 3"
            C(f, "btnSave").PerformClick()
            Assert.True(f.IsChanged)
            C(f, "btnEdit").PerformClick()
            C(f, "txtStreet").Text = "Krivo"
            C(f, "btnCancel").PerformClick()
            Assert.Equal("Kalelarga 3", C(f, "txtStreet").Text)
        End Using
                                    End Sub))
        oSite = New BASE_Company(iSite)
        Assert.Equal("Kalelarga 3", oSite.ADDRES_STREET)
        Assert.Equal(iID, oSite.HEAD_COMPANY_ID)
    End Sub

    ' Super-admin's "SEND LOG": with no error log it says so; the log of the log folder goes into a
    ' mail draft as an attachment.
    <Fact>
    Public Sub SuperAdminSendsTheErrorLogByMail()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "slog_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Dim sMark As String = Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim sOutbox As String = Path.Combine(Path.GetTempPath(), "outbox")
        Directory.CreateDirectory(sOutbox)
        Dim aBefore() As String = Directory.GetFiles(sOutbox, "*.eml")
        G_Postavke_LOCAL.LogDirectory = sDir
        Try
            Using frm As New frm_ADMIN_SUPER_ADMIN
                frm.Show()
                Assert.Equal({"Info"}, MessageBoxesOf(Sub() Click(C(frm, "UltraButton7"))).ToArray())
                File.WriteAllText(Path.Combine(sDir, "DRATATO_errorLog.txt"), sMark)
                Assert.Empty(MessageBoxesOf(Sub() Click(C(frm, "UltraButton7"))))
            End Using
            Dim sB64 As String = Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(sMark))
            Dim sDraft As String = Assert.Single(Directory.GetFiles(sOutbox, "*.eml").Except(aBefore).Where(Function(f) File.ReadAllText(f).Contains(sB64) OrElse File.ReadAllText(f).Contains(sMark)))
            Assert.Contains("DRATATO_errorLog.txt", File.ReadAllText(sDraft))
            File.Delete(sDraft)
        Finally
            G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
            Directory.Delete(sDir, True)
        End Try
    End Sub

    ' The site card's "Dokumenti": the files of the partner's folder (documents path\ID) are counted
    ' on the button, the button opens their list; with no documents path set it says so.
    <Fact>
    Public Sub SiteCardCountsAndOpensItsDocuments()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim iSite As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Dokumenti " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "cdoc_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(sDir, iSite.ToString))
        File.WriteAllText(Path.Combine(sDir, iSite.ToString, "ugovor.txt"), "x")
        Dim sOld As String = G_Postavke_DB.BASE_COMPANY_DOCUMENTS
        G_Postavke_DB.BASE_COMPANY_DOCUMENTS = sDir
        Try
            Using f As New frm_BASE_CompanySite_FOOL
                f.Show()
                f.LoadData(New BASE_Company(iSite))
                Dim sw As Stopwatch = Stopwatch.StartNew()
                While C(f, "btnDokumenti").Text <> "Dokumenti (1)" AndAlso sw.Elapsed.TotalSeconds < 30
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                End While
                Assert.Equal("Dokumenti (1)", C(f, "btnDokumenti").Text)
                Dim iShown As Integer = -1
                Assert.Empty(MessageBoxesOf(Sub()
                    Answering(Of frm_Base_DocumentLista)(Sub(d)
                                                             iShown = d.grdItems.Rows.Count
                                                             d.Close()
                                                         End Sub, Sub() C(f, "btnDokumenti").PerformClick())
                                            End Sub))
                Assert.Equal(1, iShown)
                G_Postavke_DB.BASE_COMPANY_DOCUMENTS = ""
                Assert.Equal({"Info"}, MessageBoxesOf(Sub() C(f, "btnDokumenti").PerformClick()).ToArray())
            End Using
        Finally
            G_Postavke_DB.BASE_COMPANY_DOCUMENTS = sOld
            Directory.Delete(sDir, True)
        End Try
    End Sub

    ''' <summary>Raises a button's Click though its page of the screen is not shown (as after the super-admin login).</summary>
    Friend Shared Sub Click(ByVal oButton As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oButton, {EventArgs.Empty})
    End Sub

    ' The super-admin screen's per-computer options: TELRAVO's connection edited through "Promijeni"
    ' and the records module ticked are written to the settings file when the screen closes.
    <Fact>
    Public Sub SuperAdminLocalOptionsAreSavedOnClosing()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "sadm_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL.ConnectionString = G_ConString
        G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL = False
        Try
            Assert.Empty(MessageBoxesOf(Sub()
            Using frm As New frm_ADMIN_SUPER_ADMIN
                frm.Show()
                Answering(Of frm_HELP_EditTxt_ORIG)(Sub(f)
                                                        C(f, "txtIMPUT").Text = "Server=127.0.0.1;Database=telravo"
                                                        C(f, "btnChose").PerformClick()
                                                    End Sub, Sub() Click(C(frm, "UltraButton4")))
                Assert.Equal("Server=127.0.0.1;Database=telravo", C(frm, "lblEXTERN_TELRAVO").Text)
                C(frm, "cbEvidencije").Checked = True
                frm.Close()
            End Using
                                        End Sub))
            Dim oSaved As BASE_Postavke_Local = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
            Assert.Equal("Server=127.0.0.1;Database=telravo", oSaved.EXTERN_TELRAVO)
            Assert.True(oSaved.HAVE_EVIDENCIJA_MODUL)
        Finally
            G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        End Try
    End Sub

    ' Super-admin's "eMAIL PARTNERU ZA REZERVACIJU": the mail text is stored in DB_SETTINGS and read
    ' back into the settings; a cancelled edit stores nothing.
    <Fact>
    Public Sub SuperAdminStoresTheReservationMailText()
        Dim sText As String = "Poštovani [PARTNER], " & Guid.NewGuid().ToString("N")
        Using frm As New frm_ADMIN_SUPER_ADMIN
            frm.Show()
            Assert.Equal({"Info"}, MessageBoxesOf(Sub()
                Answering(Of frm_HELP_EditTxt_ORIG)(Sub(f)
                                                        C(f, "txtIMPUT").Text = sText
                                                        C(f, "btnChose").PerformClick()
                                                    End Sub, Sub() Click(C(frm, "btnRezervacijaPartner")))
                                  End Sub).ToArray())
            Assert.Equal(sText, Scalar("SELECT MAIL_REZERVACIJA_PARTNER FROM DB_SETTINGS"))
            Assert.Equal(sText, G_Postavke_DB.MAIL_REZERVACIJA_PARTNER)
            Assert.Empty(MessageBoxesOf(Sub()
                Answering(Of frm_HELP_EditTxt_ORIG)(Sub(f)
                                                        Assert.Equal(sText, C(f, "txtIMPUT").Text)
                                                        C(f, "txtIMPUT").Text = "odbačeno"
                                                        C(f, "btnCancel").PerformClick()
                                                    End Sub, Sub() Click(C(frm, "btnRezervacijaPartner")))
                        End Sub))
            Assert.Equal(sText, Scalar("SELECT MAIL_REZERVACIJA_PARTNER FROM DB_SETTINGS"))
        End Using
    End Sub

    ' The snack program's two "Test" buttons: a path that exists is reported as reachable, a
    ' missing or empty one as an error.
    <Fact>
    Public Sub SuperAdminTestsTheSnackProgramPaths()
        Dim sFile As String = Path.GetTempFileName()
        Try
            G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = sFile
            G_Postavke_LOCAL.EXTERNAL_SN_SNACK_SERVICE_PATH = sFile & ".nema"
            Using frm As New frm_ADMIN_SUPER_ADMIN
                frm.Show()
                Assert.Equal({"Info"}, MessageBoxesOf(Sub() Click(C(frm, "btnTest_SN_SNACK_DB"))).ToArray())
                Assert.Equal({"Greška"}, MessageBoxesOf(Sub() Click(C(frm, "btnTest_SN_SNACK_SERVICE"))).ToArray())
                G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH = ""
                Assert.Equal({"Greška"}, MessageBoxesOf(Sub() Click(C(frm, "btnTest_SN_SNACK_DB"))).ToArray())
            End Using
        Finally
            File.Delete(sFile)
            G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        End Try
    End Sub

    ' With the card type of setting 1 the contact list's "add" opens frm_BASE_Contact_FOOL_CK:
    ' Save without a name or with a bad e-mail is refused; with a name the contact is stored.
    <Fact>
    Public Sub NewContactOfCardType1IsStoredThroughItsCard()
        G_Postavke_LOCAL.MEM_CARD_TYPE = 1
        Dim sSurname As String = "Kartić " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim gID As Guid
        Try
            Using frm As New frm_BASE_ContactList(False, False)
                frm.Show()
                ' The two boxes: the refusals of the nameless contact and of the bad e-mail.
                Assert.Equal({"Info", "Info"}, MessageBoxesOf(Sub()
                    Answering(Of frm_BASE_Contact_FOOL_CK)(Sub(f)
                                                               C(f, "btnSave").PerformClick()
                                                               C(f, "txtFamilyName").Text = sSurname
                                                               C(f, "txtMail").Text = "nije-adresa"
                                                               C(f, "btnSave").PerformClick()
                                                               C(f, "txtName").Text = "Iva"
                                                               C(f, "txtMail").Text = "iva@partner.hr"
                                                               C(f, "txtMob").Text = "0911234567"
                                                               C(f, "btnSave").PerformClick()
                                                               Assert.True(C(f, "btnClose").Visible)
                                                               gID = f.m_Contact.Contact_ID
                                                               f.Close()
                                                           End Sub, Sub() C(frm, "btnADD").PerformClick())
                                            End Sub).ToArray())
                Assert.Equal(gID, GetValue(CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).ActiveRow, "ID"))
            End Using
        Finally
            G_Postavke_LOCAL.MEM_CARD_TYPE = 0
        End Try
        Dim o As New BASE_Contact(gID)
        Assert.Equal("Iva", o.FIRST_NAME)
        Assert.Equal(sSurname, o.FamilyName)
        Assert.Equal("iva@partner.hr", o.Email)
        Assert.Equal("0911234567", o.PhoneMobile)
    End Sub

End Class

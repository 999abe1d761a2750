' Runs xUnit tests that drive the travel-order module's forms end to end against a database shared
' through the StartDatabase class fixture. The constructor runs anew for every test. It points the
' local settings at the fixture's connection, loads the database settings and marks the licence
' valid, then inserts a contact, a resource type and a car named with a random tag so the pickers
' can find them again. The tests open the main form through LoggedModule and answer its modal
' dialogs through WhileOpen and MessageBoxesOf. They check labels, rows read back through Exec,
' and rendered PDF text from PdfOf. Every test sets var_IsFormCLOSE_OK on its main form before its
' Using block disposes it.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' Travel orders through the travel-order program's own screens against the SQL stand-in: its login page
''' (frm_PN_Login in frm_Main_PutniNalozi) loads the module's settings, a travel order (frm_PN_PutniNalog) gets
''' daily allowances, transport, other costs and an advance from its dialogs, sums them and prints its expense
''' statement (frm_PN_Report); a local drive (frm_PN_LocoVoznja) gets its kilometres. The pickers (contacts,
''' vehicles) and cost dialogs are modal: WhileOpen answers them when they show.
''' </summary>
Public Class TravelOrderTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' Last name of the contact the constructor inserts, "Putnik" plus the tag; PickContact filters
    ''' on it, and the tests look for it in the database and in the printed PDF.
    ''' </summary>
    Private ReadOnly m_Kontakt As String
    ''' <summary>
    ''' Name of the car resource the constructor inserts; PickCar filters on it, and the local-drive
    ''' test looks up its RES_ID by it and expects it in the printed statement.
    ''' </summary>
    Private ReadOnly m_Vozilo As String

    ''' <summary>What the splash leaves behind a good check (as MainFormsTests), nobody logged; an employee and a car of the own company.</summary>
    Public Sub New(ByVal oDB As StartDatabase)
        ' The Guid part gives each test instance a folder of its own, which becomes
        ' G_ApplicationPath before the local settings are created and saved.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "pn_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL = New BASE_Postavke_Local
        ' The order matters: Save, then LoadPostavkeLocal, then LoadPostavkeDB, so the database
        ' settings are read only after the local settings holding the fixture's connection string
        ' are saved and loaded.
        G_Postavke_LOCAL.ConnectionString = oDB.ConnString
        G_Postavke_LOCAL.Save()
        DRATATO.mod_Functions.LoadPostavkeLocal()
        Dim bOK As Boolean
        ' LoadPostavkeDB runs inside MessageBoxesOf so any message box it raises is caught; its
        ' Boolean result must be True or the test fails here.
        MessageBoxesOf(Sub() bOK = DRATATO.mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
        ' The licence marks the travel-order module registered, and the logged user is cleared so
        ' every test starts logged out and must log in through the login page.
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_PutniNalozi_Registered = True}
        G_Korisnik_Logged = Nothing
        ' Six hex characters of a new Guid tag this instance's contact and car, so tests sharing
        ' the fixture database each pick their own rows by name.
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        m_Kontakt = "Putnik" & sTag
        m_Vozilo = "Golf " & sTag
        ' The company ID from DB_SETTINGS is used for both the contact and the car, so they belong
        ' to the own company the settings point to.
        Dim iCompany As Integer = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS"))
        ' Exec binds by position: @p0 gets a fresh Guid string for ID, @p1 the tagged last name,
        ' and @p2 the company.
        Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME, COMPANY_ID, DEPARTMENT) VALUES (@p0, 'Ivan', @p1, @p2, 'Prodaja')", Guid.NewGuid().ToString(), m_Kontakt, iCompany)
        ' The car needs its type first: the type's ID, read after Insert, becomes the car's
        ' TIP_ID.
        Dim oTip As New RES_Rerource_Type With {.NAZIV = "Vozila " & sTag, .CLASS_ID = 1}
        oTip.Insert()
        Dim oCar As New RES_Resource With {.NAZIV = m_Vozilo, .TIP_ID = oTip.ID, .COMPANY_ID = iCompany, .IsActive = True}
        oCar.Insert()
    End Sub

    Private Shared Function Exec(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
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

    ''' <summary>The program's own login page: the user logs in and the module loads its settings.</summary>
    Private Shared Function LogIn(ByVal frm As frm_Main_PutniNalozi, ByVal sUser As String, ByVal sPassword As String) As List(Of String)
        ' The login page is an instance held by the main form; NotNull stops the test early if the
        ' main form returns none.
        Dim oLogin As Form = frm.GetIstance(GetType(frm_PN_Login))
        Assert.NotNull(oLogin)
        ' The returned list holds what MessageBoxesOf caught while the credentials were typed and
        ' OK pressed: empty after a good login, {"Info"} after a wrong password.
        Return MessageBoxesOf(Sub()
                                  C(oLogin, "txtUserName").Text = sUser
                                  C(oLogin, "txtPassword").Text = sPassword
                                  Press(oLogin, "btnOK")
                              End Sub)
    End Function

    ''' <summary>
    ''' Creates the main form inside MessageBoxesOf, shows it, and logs in as admin/admin, failing
    ''' on any message box. The caller owns the form and disposes it in a Using block.
    ''' </summary>
    Private Function LoggedModule() As frm_Main_PutniNalozi
        Dim frm As frm_Main_PutniNalozi = Nothing
        MessageBoxesOf(Sub() frm = New frm_Main_PutniNalozi)
        frm.Show()
        Assert.Empty(LogIn(frm, "admin", "admin"))
        Return frm
    End Function

    ''' <summary>
    ''' Presses the card's btnListContacts. While the contact list is open, the callback filters on
    ''' the tagged last name, activates the first row and chooses it; the tag makes that row the
    ''' constructor's contact. Rows(0) throws if the filter leaves no row, and WhileOpen's result
    ''' must be 1.
    ''' </summary>
    Private Sub PickContact(ByVal frm As Form)
        Assert.Equal(1, WhileOpen(Of frm_BASE_ContactList)(Sub(f)
                                                               C(f, "txtFind").Text = m_Kontakt
                                                               f.grdItems.ActiveRow = f.grdItems.Rows(0)
                                                               Press(f, "btnChose")
                                                           End Sub, Sub() Press(frm, "btnListContacts")))
    End Sub

    ''' <summary>
    ''' Follows the same pattern as PickContact for the vehicle list: it filters on the tagged car
    ''' name and confirms with btnOK. This list's grid is reached by name and cast to UltraGrid.
    ''' </summary>
    Private Sub PickCar(ByVal frm As Form)
        Assert.Equal(1, WhileOpen(Of frm_ResourceLista)(Sub(f)
                                                           C(f, "txtFind").Text = m_Vozilo
                                                           CType(C(f, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).ActiveRow = CType(C(f, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).Rows(0)
                                                           Press(f, "btnOK")
                                                       End Sub, Sub() Press(frm, "btnListVozila")))
    End Sub

    ''' <summary>
    ''' Renders the report to PDF bytes with no device info and decodes them with code page 28591
    ''' into a string. The tests then check the %PDF header and search the text for labels and
    ''' names; Render's out values are not used.
    ''' </summary>
    Private Shared Function PdfOf(ByVal oReport As Microsoft.Reporting.WinForms.LocalReport) As String
        Dim sMime As String = "", sEnc As String = "", sExt As String = ""
        Dim aStreams As String() = Nothing
        Dim aWarn As Microsoft.Reporting.WinForms.Warning() = Nothing
        Return Text.Encoding.GetEncoding(28591).GetString(oReport.Render("PDF", Nothing, sMime, sEnc, sExt, aStreams, aWarn))
    End Function

    ' A wrong password is refused on the program's login page; the settings changed in the database reach a new
    ' travel order once the user is logged (the own company, who bears the costs, the daily allowance).
    <Fact>
    Public Sub LoginLoadsTheTravelOrderSettingsAndRefusesAWrongPassword()
        ' The settings are written through the DAL before the main form exists, so the changed
        ' values have to come from the database once the user logs in.
        Dim oDAL As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Dim oSettings As New PN_PutniNalogPostavke
        oSettings.TROSAK_TERETI = "Odjel prodaje"
        oSettings.KN_KM = 0.5
        oDAL.PN_PUTNINALOGPOSTAVKE_Update(oSettings)
        Dim frm As frm_Main_PutniNalozi = Nothing
        MessageBoxesOf(Sub() frm = New frm_Main_PutniNalozi)
        Using frm
            frm.Show()
            ' A wrong password yields exactly one caught "Info" box and leaves exBar hidden; the
            ' good login then yields none and shows exBar.
            Assert.Equal({"Info"}, LogIn(frm, "admin", "kriva").ToArray())
            Assert.False(frm.Controls.Find("exBar", True)(0).Visible)
            Assert.Empty(LogIn(frm, "admin", "admin"))
            Assert.True(frm.Controls.Find("exBar", True)(0).Visible)
            ' G_Korisnik_Logged stays Nothing from the constructor until the good login sets it;
            ' admin is expected to have ID 1.
            Assert.Equal(1, G_Korisnik_Logged.ID)
            Dim sTereti As String = "", sFirma As String = ""
            ' ShowPage("NEW_PN") opens a new travel-order card. The callback copies the two fields
            ' it needs, sets FormClose_OK and closes the card, and the card must have shown once.
            Dim iOpen As Integer = WhileOpen(Of frm_PN_PutniNalog)(Sub(f)
                                                                       sTereti = C(f, "txtTroskoviTerete").Text
                                                                       sFirma = C(f, "lblCompanyName").Text
                                                                       f.FormClose_OK = True
                                                                       f.Close()
                                                                   End Sub, Sub() frm.ShowPage("NEW_PN"))
            Assert.Equal(1, iOpen)
            Assert.Equal("Odjel prodaje", sTereti)
            Assert.Equal("Vlastita firma d.o.o.", sFirma)
            ' A newly constructed settings object also reports the stored 0.5, compared to three
            ' decimal places.
            Assert.Equal(0.5, New PN_PutniNalogPostavke().KN_KM, 3)
            frm.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ' A travel order without an employee is refused; with one it is stored, gets two daily allowances (their
    ' country stored), a transport, two other costs and an advance from its dialogs, sums them (costs - advances)
    ' and prints its expense statement.
    <Fact>
    Public Sub TravelOrderSumsItsCostsAndAdvancesAndPrintsTheStatement()
        Using oMain As frm_Main_PutniNalozi = LoggedModule()
            Using frm As New frm_PN_PutniNalog
                ' The card is built and shown directly rather than through a main-form page, with
                ' SetMode(3) applied before Show.
                frm.SetMode(3)
                frm.Show()
                C(frm, "txtOdrediste").Text = "Split"
                C(frm, "txtZadatak").Text = "Sajam opreme"
                CType(C(frm, "numTrajanje"), UltraNumericEditor).Value = 3
                CType(C(frm, "numDNEVNICA"), UltraNumericEditor).Value = 30
                ' Saving with no employee picked yields one "Info" box, and btnSave stays visible.
                Assert.Equal({"Info"}, MessageBoxesOf(Sub() Press(frm, "btnSave")).ToArray())
                Assert.True(C(frm, "btnSave").Visible)
                ' With a contact and a car picked, the save raises no box and hides btnSave, after
                ' which the card shows its number.
                Assert.Empty(MessageBoxesOf(Sub()
                                                PickContact(frm)
                                                PickCar(frm)
                                                Press(frm, "btnSave")
                                            End Sub))
                Assert.False(C(frm, "btnSave").Visible)
                Dim sLabel As String = C(frm, "lblBrojPN").Text
                ' The label is kept to find this order's rows in SQL and its text in the PDF
                ' later.
                Assert.Matches("^\d+/\d{4}$", sLabel)
                Dim sDrzava As String = "Italija " & Tag()
                ' A country with a tagged name lets the allowance dialog name it and lets the
                ' later join count exactly the allowances stored with it.
                Exec("INSERT INTO DRZAVE (DRZ_CODE, DRZ_NAZIV) VALUES ('IT', @p0)", sDrzava)

                Dim lShown As List(Of String) = MessageBoxesOf(
                    Sub()
                        ' 34 h: one allowance and a half of 30 (45); 10 h: a half (15).
                        For Each oTrip In {New With {.Od = New Date(2026, 3, 2, 7, 0, 0), .Do = New Date(2026, 3, 3, 17, 0, 0)},
                                           New With {.Od = New Date(2026, 3, 4, 6, 0, 0), .Do = New Date(2026, 3, 4, 16, 0, 0)}}
                            ' The dialog callback captures this local copy of the current trip.
                            Dim t = oTrip
                            ' Each allowance comes from frm_PN_TrosDnevnica opened by btnAddDnev,
                            ' with an allowance of 30 and a rate of 1 over the trip's start and
                            ' stop.
                            Assert.Equal(1, WhileOpen(Of frm_PN_TrosDnevnica)(Sub(f)
                                                                                    C(f, "txtDrzava").Text = sDrzava
                                                                                    CType(C(f, "dtStart"), DateTimePicker).Value = t.Od
                                                                                    CType(C(f, "dtStop"), DateTimePicker).Value = t.Do
                                                                                    C(f, "txtDnevnica").Text = "30"
                                                                                    C(f, "txtTecaj").Text = "1"
                                                                                    Press(f, "btnSave")
                                                                                End Sub, Sub() Press(frm, "btnAddDnev")))
                        Next
                        Assert.Equal(1, WhileOpen(Of frm_PN_TrosPrijevoz)(Sub(f)
                                                                                C(f, "txtKmStart").Text = "1000"
                                                                                C(f, "txtKmStop").Text = "1180"
                                                                                C(f, "txtKmIznos").Text = "0.4"
                                                                                Press(f, "btnSave")
                                                                            End Sub, Sub() Press(frm, "btnAddPut")))
                        ' Two other costs at rate 1, Parking 15 and Cestarina 12.5, give 27.5; the
                        ' second description is searched for in the PDF later.
                        For Each oCost In {New With {.Opis = "Parking", .Iznos = "15"}, New With {.Opis = "Cestarina", .Iznos = "12.5"}}
                            Dim o = oCost
                            Assert.Equal(1, WhileOpen(Of frm_PN_TrosOstalo)(Sub(f)
                                                                                  C(f, "txtOpis").Text = o.Opis
                                                                                  C(f, "txtIznos").Text = o.Iznos
                                                                                  C(f, "txtTecaj").Text = "1"
                                                                                  Press(f, "btnSave")
                                                                              End Sub, Sub() Press(frm, "btnAddRest")))
                        Next
                        ' One advance of 100 at rate 1, which the card shows as -100 and subtracts
                        ' from the total.
                        Assert.Equal(1, WhileOpen(Of frm_PN_Akontacija)(Sub(f)
                                                                              C(f, "txtIznos").Text = "100"
                                                                              C(f, "txtTecaj").Text = "1"
                                                                              Press(f, "btnSave")
                                                                          End Sub, Sub() Press(frm, "btnAddAkontacija")))
                    End Sub)
                ' None of the four dialog kinds may raise a message box.
                Assert.Empty(lShown)
                ' Allowances 45 + 15, transport 180 km x 0.40 = 72, other 27.50: 159.50; advance 100; left 59.50.
                Assert.Equal(DoubleToString(60), C(frm, "lblTrosDnevnice").Text)
                ' Each expected amount goes through DoubleToString before it is compared with the
                ' label text, so the label must carry exactly that formatting.
                Assert.Equal(DoubleToString(72), C(frm, "lblTrosPrijevoz").Text)
                Assert.Equal(DoubleToString(27.5), C(frm, "lblTrosOstalo").Text)
                Assert.Equal(DoubleToString(159.5), C(frm, "lblTrosakUkupno").Text)
                Assert.Equal(DoubleToString(-100), C(frm, "lblTrosAkontacija").Text)
                Assert.Equal(DoubleToString(59.5), C(frm, "lblTrosTOTAL").Text)
                ' Counts cost rows with PNT_TIP_ID 1 on the order with this label and PN_TIP_ID 1
                ' whose country is the tagged one; both allowances must be there with their
                ' country.
                Assert.Equal(2, CInt(Exec("SELECT COUNT(*) FROM PN_PUTNINALOGTROSKOVI t JOIN PN_PUTNINALOG p ON p.PN_ID = t.PNT_PN_ID JOIN DRZAVE d ON d.DRZ_ID = t.PNT_DRZ_ID WHERE p.PN_LABEL = @p0 AND p.PN_TIP_ID = 1 AND t.PNT_TIP_ID = 1 AND d.DRZ_NAZIV = @p1", sLabel, sDrzava)))

                Dim sPdf As String = ""
                Assert.Empty(MessageBoxesOf(Sub()
                                                ' btnPutniRacun opens the statement report; the
                                                ' callback renders its LocalReport to PDF while the
                                                ' viewer is open and then closes it.
                                                Assert.Equal(1, WhileOpen(Of frm_PN_Report)(Sub(f)
                                                                                              sPdf = PdfOf(CType(C(f, "rptViewer"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport)
                                                                                              f.Close()
                                                                                          End Sub, Sub() Press(frm, "btnPutniRacun")))
                                            End Sub))
                ' The text must begin with the PDF header and contain the order number, the
                ' employee, one cost description and the destination.
                Assert.StartsWith("%PDF", sPdf)
                Assert.Contains(sLabel, sPdf)
                Assert.Contains(m_Kontakt, sPdf)
                Assert.Contains("Cestarina", sPdf)
                Assert.Contains("Split", sPdf)
                ' Set before the card's Using block disposes it.
                frm.FormClose_OK = True
            End Using
            oMain.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ' The report typed on a new travel order is stored with it and shown again on the saved card.
    <Fact>
    Public Sub SavedTravelOrderKeepsItsTypedReport()
        Using oMain As frm_Main_PutniNalozi = LoggedModule()
            Using frm As New frm_PN_PutniNalog
                frm.SetMode(3)
                frm.Show()
                C(frm, "txtOdrediste").Text = "Rijeka"
                ' The report text is typed before saving. Only a contact is picked, with no car,
                ' and this save still raises no box.
                C(frm, "txtIzvjestaj").Text = "Oprema isporucena"
                CType(C(frm, "numTrajanje"), UltraNumericEditor).Value = 1
                CType(C(frm, "numDNEVNICA"), UltraNumericEditor).Value = 30
                Assert.Empty(MessageBoxesOf(Sub()
                                                PickContact(frm)
                                                Press(frm, "btnSave")
                                            End Sub))
                ' The typed text must remain on the card after saving and be stored in
                ' PN_IZVJESTAJ of the row with this label.
                Assert.Equal("Oprema isporucena", C(frm, "txtIzvjestaj").Text)
                Assert.Equal("Oprema isporucena", CStr(Exec("SELECT PN_IZVJESTAJ FROM PN_PUTNINALOG WHERE PN_LABEL = @p0 AND PN_TIP_ID = 1", C(frm, "lblBrojPN").Text)))
                frm.FormClose_OK = True
            End Using
            oMain.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ' A local drive without a car is refused; with one it is stored as a local drive and its kilometres (from
    ' where the car last stopped) are listed by the car; its statement prints the drives and their total.
    <Fact>
    Public Sub LocalDriveStoresItsKilometresAndRefusesADriveWithoutACar()
        Using oMain As frm_Main_PutniNalozi = LoggedModule()
            Using frm As New frm_PN_LocoVoznja
                frm.SetMode(3)
                frm.Show()
                C(frm, "txtZadatak").Text = "Obilazak klijenata"
                ' With a contact but no car, saving a local drive yields one "Info" box.
                Assert.Equal({"Info"}, MessageBoxesOf(Sub()
                                                          PickContact(frm)
                                                          Press(frm, "btnSave")
                                                      End Sub).ToArray())
                ' Once the car is picked, the second save raises no box.
                Assert.Empty(MessageBoxesOf(Sub()
                                                PickCar(frm)
                                                Press(frm, "btnSave")
                                            End Sub))
                Assert.True(frm.bIsChanged)
                Dim sStart As String = ""
                Assert.Empty(MessageBoxesOf(Sub()
                                                ' For each of two drives, of 42 and 18 km, the
                                                ' callback keeps the start the dialog offers and
                                                ' sets the stop k km later. After the loop, sStart
                                                ' holds the second drive's start.
                                                For Each iKm As Integer In {42, 18}
                                                    Dim k As Integer = iKm
                                                    Assert.Equal(1, WhileOpen(Of frm_PN_TrosPrijevoz)(Sub(f)
                                                                                                            sStart = C(f, "txtKmStart").Text
                                                                                                            C(f, "txtKmStop").Text = (CInt(sStart) + k).ToString()
                                                                                                            C(f, "txtKmIznos").Text = "0.4"
                                                                                                            Press(f, "btnSave")
                                                                                                        End Sub, Sub() Press(frm, "btnAddPut")))
                                                Next
                                            End Sub))
                ' The second drive line starts where the first stopped.
                Assert.Equal("42", sStart)
                ' Both drive lines must appear on the card's transport grid.
                Dim oGrid = CType(C(frm, "grdTrosakPrijevoz"), Infragistics.Win.UltraWinGrid.UltraGrid)
                Assert.Equal(2, oGrid.Rows.Count)

                ' The car's RES_ID, found by its tagged name, is the filter's VoziloID; exactly
                ' one local drive must be listed for it.
                Dim iCar As Integer = CInt(Exec("SELECT RES_ID FROM RES_RESOURCES WHERE RES_NAZIV = @p0", m_Vozilo))
                Dim dt As DataTable = New DAL_DB_PUTNI_NALOZI(G_ConString).PN_LOCOVOZNJE_Get_By_Filter(New PN_BASE_FILTER With {.VoziloID = iCar})
                Assert.Equal(1, dt.Rows.Count)
                ' BR_KM is 42 + 18 = 60 and PN_TROSKOVI is 60 × 0.4 = 24; local-drive labels start
                ' with LV-.
                Assert.Equal(60D, CDec(dt.Rows(0)("BR_KM")))
                Assert.Equal(24D, CDec(dt.Rows(0)("PN_TROSKOVI")))
                Assert.StartsWith("LV-", CStr(dt.Rows(0)("PN_LABEL")))

                Dim sPdf As String = ""
                Dim oReport As Microsoft.Reporting.WinForms.LocalReport = Nothing
                Assert.Empty(MessageBoxesOf(Sub()
                                                Assert.Equal(1, WhileOpen(Of frm_PN_Report)(Sub(f)
                                                                                              ' The LocalReport is kept so its data sources can
                                                                                              ' still be checked after the viewer closes.
                                                                                              oReport = CType(C(f, "rptViewer"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport
                                                                                              sPdf = PdfOf(oReport)
                                                                                              f.Close()
                                                                                          End Sub, Sub() Press(frm, "btnPrintLoco")))
                                            End Sub))
                Assert.Contains(CStr(dt.Rows(0)("PN_LABEL")), sPdf)
                Assert.Contains(m_Vozilo, sPdf)
                ' The dtTroskovi_PN data source must hold one row per drive, two here.
                Dim oDrives = oReport.DataSources.FirstOrDefault(Function(d) d.Name = "dtTroskovi_PN")
                Assert.NotNull(oDrives)
                Assert.Equal(2, CType(oDrives.Value, DataTable).Rows.Count)
                ' The PDF must contain the text PN_TROSKOVI and the total 24 in DoubleToString's
                ' formatting.
                Assert.Contains("PN_TROSKOVI", sPdf)
                Assert.Contains(DoubleToString(24), sPdf)
            End Using
            oMain.var_IsFormCLOSE_OK = True
        End Using
    End Sub

    ' The module's two lists find stored travel orders and local drives again (each only its own kind), a row
    ' opens its card and the travel orders' list prints.
    <Fact>
    Public Sub ListsFindTheStoredOrdersAndLocalDrivesAndOpenTheirCards()
        Using oMain As frm_Main_PutniNalozi = LoggedModule()
            ' ID of the constructor's contact, read back by its tagged last name.
            Dim gKontakt As Guid = Guid.Parse(Exec("SELECT ID FROM CONTACTS WHERE LAST_NAME = @p0", m_Kontakt).ToString())
            Dim sLabels As New List(Of String)
            ' Stores one order with TIP_ID 1 and one with TIP_ID 3, sharing the same task text.
            ' LABELA, read after Insert, is collected in that order, so sLabels(0) belongs to type
            ' 1 and sLabels(1) to type 3.
            For Each iTip As Integer In {1, 3}
                Dim oPN As New PN_PutniNalog With {.TIP_ID = iTip, .COMPANY_ID = CInt(Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .CONTACT_ID = gKontakt, .DATE_PUTNI_NALOG = Now, .ZADATAK = "Posjet " & m_Kontakt}
                oPN.Insert()
                sLabels.Add(oPN.LABELA)
            Next
            ' Each case names a main-form page, its list form, the label that list must show and
            ' the other kind's label that it must not show.
            For Each oCase In {New With {.Page = "PN_LIST", .List = GetType(frm_PN_PutniNaloziLista), .Label = sLabels(0), .Other = sLabels(1)},
                               New With {.Page = "LOCO_LIST", .List = GetType(frm_PN_LokoVoznjeLista), .Label = sLabels(1), .Other = sLabels(0)}}
                Assert.Empty(MessageBoxesOf(Sub() oMain.ShowPage(oCase.Page)))
                Dim oList As Form = oMain.GetIstance(oCase.List)
                Assert.NotNull(oList)
                Dim oGrid = CType(C(oList, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid)
                ' GetValue reads PN_LABEL from every grid row; the same list then gives the index
                ' of the row to activate.
                Dim lLabels As List(Of String) = oGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(GetValue(r, "PN_LABEL"))).ToList()
                Assert.Contains(oCase.Label, lLabels)
                Assert.DoesNotContain(oCase.Other, lLabels)
                ' The activated row is the one btnDetail opens, so the card's task must equal the
                ' inserted ZADATAK.
                oGrid.ActiveRow = oGrid.Rows(lLabels.IndexOf(oCase.Label))
                Dim sZadatak As String = ""
                Assert.Empty(MessageBoxesOf(Sub()
                                                ' The travel-order list opens frm_PN_PutniNalog and
                                                ' the local-drive list opens frm_PN_LocoVoznja; each
                                                ' must open once and raise no box.
                                                If oCase.Page = "PN_LIST" Then
                                                    Assert.Equal(1, WhileOpen(Of frm_PN_PutniNalog)(Sub(f)
                                                                                                        sZadatak = C(f, "txtZadatak").Text
                                                                                                        f.Close()
                                                                                                    End Sub, Sub() Press(oList, "btnDetail")))
                                                Else
                                                    Assert.Equal(1, WhileOpen(Of frm_PN_LocoVoznja)(Sub(f)
                                                                                                        sZadatak = C(f, "txtZadatak").Text
                                                                                                        f.Close()
                                                                                                    End Sub, Sub() Press(oList, "btnDetail")))
                                                End If
                                            End Sub))
                Assert.Equal("Posjet " & m_Kontakt, sZadatak)
            Next
            ' btnPrint on the travel-order list, fetched again from the main form, renders a PDF
            ' that must name the type-1 order and not the type-3 one.
            Dim sPdf As String = ""
            Assert.Empty(MessageBoxesOf(Sub()
                                            Assert.Equal(1, WhileOpen(Of frm_PN_Report)(Sub(f)
                                                                                          sPdf = PdfOf(CType(C(f, "rptViewer"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport)
                                                                                          f.Close()
                                                                                      End Sub, Sub() Press(oMain.GetIstance(GetType(frm_PN_PutniNaloziLista)), "btnPrint")))
                                        End Sub))
            Assert.Contains(sLabels(0), sPdf)
            Assert.DoesNotContain(sLabels(1), sPdf)
            oMain.var_IsFormCLOSE_OK = True
        End Using
    End Sub

End Class

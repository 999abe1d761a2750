''' <summary>
''' More of the point of sale through ELTAREN's own code against the SQL stand-in: the keyboard till (frm_POS), the
''' vertical touch till, the cash-desk book, the POS control centre, the premises' registration and the later signing
''' of unsigned bills against the tax authority's stand-in.
''' </summary>
Public Class PosMoreTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_posmore_" & m_sTag) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_PAYMENT_TYPES = Nothing
        G_Articles = Nothing
        varConfig_InfoObjPrintMain = Nothing
        ' The receipt layout (drawer and the like), loaded as the program's main windows load it: no file, the default.
        Init_Config_IZGLED_RACUNA()
    End Sub

    Private Function NewArticle(ByVal sNaziv As String, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "K-" & Guid.NewGuid().ToString("N").Substring(0, 8),
                                       .MJERA = "kom", .TAXES_ID = 1, .PRICE = dMPC / 1.25, .MPC = dMPC, .IS_ROBA = True}
        o.Insert()
        Return o.ArticleID
    End Function

    ''' <summary>The till's settings: its warehouse, cash as the payment type, bills on the POS printer (file mode), no fiscalisation.</summary>
    Private Sub SetUpTill()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('Gotovina " & m_sTag & "', 1, 1)")
        Dim iCash As Integer = CInt(Scalar("SELECT MAX(PAY_ID) FROM PAYMENT_TYPES WHERE PAY_NAME = 'Gotovina " & m_sTag & "'"))
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Blagajna " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {
            .SKLADISTE_MP_ID = oSkl.ID, .MP_NACIN_PLACANJA_ID = iCash, .MP_NACIN_PLACANJA = "Gotovina " & m_sTag,
            .MP_NACIN_PLACANJA_PTF = "G", .MP_ISPIS_INDEX = 1, .POVRAT_NOVCA = False}
        G_MP_SKLADISTE = New RM_Skladiste(oSkl.ID)
        G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "K" & m_sTag,
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        G_POSLOVNI_PROSTOR_MP = New FIS_PoslovniProstor(CInt(oPP.ID))
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "2", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        G_NAPLATNI_UREDJAJ_MP = New FIS_NaplatniUredjaj(oNU.ID)
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
        G_Korisnik_Logged = New BASE_User(1)
        ' The warehouses loaded here: else a bill's auto-transfer thread (FIN_Bill.AutoTransfer) loads them through
        ' frm_BASE_DB_Get shown on that thread, which under Mono can end in Application.Exit and a box no test answers.
        If G_SKLADISTA Is Nothing Then G_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString).MAT_SKLADISTE_GetAll()
    End Sub

    ' Articles entered on the keyboard till (frm_POS): two picked from the article list, one typed by name into the
    ' grid's template add row; the bill closed with its button is stored as one retail bill with its items and total
    ' and printed on the receipt printer's file, the till marks itself changed (its caller then refreshes an open bill
    ' list) and starts a new bill. Closing an empty bill is refused.
    <Fact>
    Public Sub KeyboardTillSaleIsStoredAndPrinted()
        SetUpTill()
        Dim iKruh As Integer = NewArticle("Kruh " & m_sTag, 1.2)
        Dim iSir As Integer = NewArticle("Sir " & m_sTag, 7.5)
        NewArticle("Mlijeko " & m_sTag, 0.99)
        Dim sPrintFile As String = G_ApplicationPath & str_CONFIG_FILE_NAME_Print
        Dim iEmpty As Integer = -1, iBill As Integer = 0, iRowsAfter As Integer = -1, iListed As Integer = 0, sFilter As String = ""
        Dim bChanged As Boolean = False
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS
                    frm.Show()
                    Application.DoEvents()
                    Dim grd = CType(frm.Controls.Find("grdStavke", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                    G_LAST_BILL_ID = 0
                    Press(frm, "btn_Zakljucak")
                    iEmpty = G_LAST_BILL_ID
                    frm.AddArticle(iKruh, 2.0)
                    frm.AddArticle(iSir, 1.0)
                    ' a name typed into the template add row opens the article list on it; its choice is added
                    grd.ActiveCell = grd.Rows.TemplateAddRow.Cells("NAZIV")
                    grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    iListed = WhileOpen(Of frm_FIN_ArticleList)(
                        Sub(f)
                            sFilter = f.Controls.Find("txtFind", True)(0).Text
                            Press(f, "btnChose")
                        End Sub,
                        Sub() grd.Controls.OfType(Of DataGridView).First().EditingControl.Text = "Mlijeko " & m_sTag)
                    grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                    Application.DoEvents()
                    ' 3 typed into the first line's count, the bill closed with that cell still in edit: the bill takes it
                    grd.ActiveCell = grd.Rows(0).Cells("QUANTITY")
                    grd.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    grd.Controls.OfType(Of DataGridView).First().EditingControl.Text = "3"
                    Press(frm, "btn_Zakljucak")
                    iBill = G_LAST_BILL_ID
                    bChanged = frm.ISChanged
                    iRowsAfter = grd.Rows.Count
                End Using
            End Sub)
        Assert.Equal(0, iEmpty)
        Assert.Contains("Račun nema ni jedan artikal u listi!", lShown)
        Assert.True(iBill > 0, String.Join(" | ", lShown))
        Assert.True(bChanged)
        Assert.Equal(1, iListed)
        Assert.Equal("Mlijeko " & m_sTag, sFilter)
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal(3, oBill.dtArticals.Rows.Count)
        Assert.Equal(12.09, Math.Round(oBill.Fisk_total, 2))
        Assert.Equal(0, iRowsAfter)
        Assert.True(File.Exists(sPrintFile), "no receipt in " & sPrintFile)
        Dim sReceipt As String = File.ReadAllText(sPrintFile)
        Assert.Contains("Mlijeko " & m_sTag, sReceipt)
        Assert.Contains("Sir " & m_sTag, sReceipt)
        Assert.Contains("12.09", sReceipt)
    End Sub

    ''' <summary>A key pressed in the grid as the message loop hands it on: to the cell's editor while one is open, else to the grid.</summary>
    Friend Shared Sub Key(ByVal g As DataGridView, ByVal k As Keys, Optional ByVal sChar As String = Nothing)
        Dim WndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each iMsg As Integer In If(sChar Is Nothing, {&H100}, {&H100, &H102})
            Dim t As Control = If(g.EditingControl IsNot Nothing AndAlso g.EditingControl.Visible, g.EditingControl, g)
            Dim m As Message = Message.Create(t.Handle, iMsg, New IntPtr(If(iMsg = &H100, CInt(k), AscW(sChar))), IntPtr.Zero)
            If Not t.PreProcessMessage(m) Then WndProc.Invoke(t, New Object() {m})
        Next
        Application.DoEvents()
    End Sub

    ' A line's quantity on the keyboard till changed by clicking its Kol. cell, typing and Enter: to 2, then again to 3
    ' (after each Enter the till puts the empty add row into edit mode); then from the Artikal cell Tab skips the
    ' read-only Jed. to Kol., where 4 is typed. The article list never opens, the line keeps its code.
    <Fact>
    Public Sub TillLineQuantityIsChangedTwiceAndByTab()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 10)
        ' as a till's settings have them: its key handler reads the scanner's, its grid layout the font size
        varConfig_BARCODE_SCANNER = New cls_settings_barcode_skener
        G_Postavke_LOCAL.GRID_FONT_SIZE = 8
        Dim lQuantities As New List(Of Double)
        Dim sCode As String = ""
        Dim iListed As Integer = -1
        Dim lShown As List(Of String) = MessagesOf(Sub() iListed = WhileOpen(Of frm_FIN_ArticleList)(
            Sub(f) f.Close(),
            Sub()
                Using frm As New frm_POS
                    frm.Show()
                    Application.DoEvents()
                    Dim grd = CType(frm.Controls.Find("grdStavke", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    frm.AddArticle(iKava, 1.0)
                    Application.DoEvents()
                    For Each sQty As String In {"2", "3"}
                        EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                        Application.DoEvents()
                        Key(g, CType(AscW(sQty), Keys), sQty)
                        Key(g, Keys.Enter)
                        lQuantities.Add(CDbl(grd.Rows(0).Cells("QUANTITY").Value))
                    Next
                    EntryFormsTests.ClickCell(g, 0, "NAZIV")
                    Application.DoEvents()
                    Key(g, Keys.Tab)
                    Key(g, Keys.D4, "4")
                    Key(g, Keys.Enter)
                    lQuantities.Add(CDbl(grd.Rows(0).Cells("QUANTITY").Value))
                    sCode = CStr(grd.Rows(0).Cells("CODE").Value)
                End Using
            End Sub))
        Assert.Empty(lShown)
        Assert.Equal(0, iListed)
        Assert.Equal({2.0, 3.0, 4.0}, lQuantities)
        Assert.False(String.IsNullOrEmpty(sCode))
    End Sub

    ' Two bills on the keyboard till closed with a cell in edit: the first with its button after 3 typed into a line's Kol.
    ' and Tab (the next line's code then in edit), the second, an article added to the same till, with F5 after 2 typed
    ' into its Kol. Each bill is stored with its typed count, and after each the till is empty with no cell in edit.
    ' F3 pressed on the new till's grid, whose add row is in edit, opens the article list once.
    <Fact>
    Public Sub TillBillsAreClosedWithACellInEditAndTheTillGoesOn()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 10)
        Dim iCaj As Integer = NewArticle("Caj " & m_sTag, 7.5)
        varConfig_BARCODE_SCANNER = New cls_settings_barcode_skener
        G_Postavke_LOCAL.GRID_FONT_SIZE = 8
        Dim lBills As New List(Of Integer), lAfter As New List(Of String), sTabTo As String = "", iListed As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS
                    frm.Show()
                    Application.DoEvents()
                    Dim grd = CType(frm.Controls.Find("grdStavke", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    Dim m As Message = Message.Create(g.Handle, &H100, New IntPtr(CInt(Keys.F3)), IntPtr.Zero)
                    ' each showing of the till's article list (one instance, shown again) is counted and closed
                    Using oTimer As New Timer With {.Interval = 100}
                        AddHandler oTimer.Tick, Sub()
                                                    For Each f As frm_FIN_ArticleList In Application.OpenForms.OfType(Of frm_FIN_ArticleList)().Where(Function(x) x.Visible).ToList()
                                                        iListed += 1
                                                        f.Close()
                                                    Next
                                                End Sub
                        oTimer.Start()
                        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {m})
                    End Using
                    frm.AddArticle(iKava, 1.0)
                    frm.AddArticle(iCaj, 1.0)
                    Application.DoEvents()
                    EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                    Key(g, Keys.D3, "3")
                    Key(g, Keys.Tab)
                    sTabTo = grd.ActiveCell.Row.Index & " " & grd.ActiveCell.Column.Key & " " & g.IsCurrentCellInEditMode
                    Press(frm, "btn_Zakljucak")
                    lBills.Add(G_LAST_BILL_ID)
                    lAfter.Add(grd.Rows.Count & " " & g.IsCurrentCellInEditMode)
                    frm.AddArticle(iCaj, 1.0)
                    Application.DoEvents()
                    EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                    Key(g, Keys.D2, "2")
                    Key(g, Keys.F5)
                    lBills.Add(G_LAST_BILL_ID)
                    lAfter.Add(grd.Rows.Count & " " & g.IsCurrentCellInEditMode)
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iListed)
        Assert.Equal("1 CODE True", sTabTo)
        Assert.Equal({"0 False", "0 False"}, lAfter)
        Assert.True(lBills(0) > 0 AndAlso lBills(1) > lBills(0), String.Join(", ", lBills))
        Assert.Equal(37.5, Math.Round(New FIN_Bill(lBills(0)).Fisk_total, 2))
        Dim oSecond As New FIN_Bill(lBills(1))
        Assert.Equal(1, oSecond.dtArticals.Rows.Count)
        Assert.Equal(15.0, Math.Round(oSecond.Fisk_total, 2))
    End Sub

    ' "abc" typed into a till line's Kol. (4 x 10.00) and Enter: the till's Error handler clears the cell, its
    ' AfterCellUpdate makes the emptied quantity 0 and recalculates: the line's Iznos and the bill's total follow.
    <Fact>
    Public Sub TillRefusedQuantityRecalculatesTheLineAndTheBill()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 10)
        varConfig_BARCODE_SCANNER = New cls_settings_barcode_skener
        G_Postavke_LOCAL.GRID_FONT_SIZE = 8
        Dim oQty As Object = Nothing, dIznos As Double = -1, sTotal As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS
                    frm.Show()
                    Application.DoEvents()
                    Dim grd = CType(frm.Controls.Find("grdStavke", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    frm.AddArticle(iKava, 4.0)
                    Application.DoEvents()
                    EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                    Application.DoEvents()
                    For Each c As Char In "abc"
                        Key(g, CType(AscW(Char.ToUpper(c)), Keys), c)
                    Next
                    Key(g, Keys.Enter)
                    oQty = grd.Rows(0).Cells("QUANTITY").Value
                    dIznos = CDbl(grd.Rows(0).Cells("TOTAL_MPC").Value)
                    sTotal = frm.Controls.Find("lblTotal", True)(0).Text
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(0.0, dIznos)
        Assert.Equal(DoubleToString(0), sTotal)
        Assert.Equal(0.0, CDbl(oQty))
    End Sub

    ' A1's Kol. changed to 2 and Enter (the till puts the empty row's Artikal into edit mode), then a click on the empty
    ' row's Šifra and A2's code typed there (looked up as typed): A2 is a new line, A1's line keeps its code.
    <Fact>
    Public Sub TillClickOnTheEmptyRowAfterAQuantityChangeStaysThere()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 10)
        Dim sCode2 As String = "K2" & m_sTag
        Dim o2 As New FIN_Artical With {.NAZIV = "Sok " & m_sTag, .SIFRA = sCode2, .MJERA = "kom", .TAXES_ID = 1, .PRICE = 16, .MPC = 20, .IS_ROBA = True}
        o2.Insert()
        varConfig_BARCODE_SCANNER = New cls_settings_barcode_skener
        G_Postavke_LOCAL.GRID_FONT_SIZE = 8
        G_Postavke_LOCAL.Show_SIFRA = True
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 1
        Dim lCodes As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS
                    frm.Show()
                    Application.DoEvents()
                    Dim grd = CType(frm.Controls.Find("grdStavke", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    frm.AddArticle(iKava, 1.0)
                    Application.DoEvents()
                    EntryFormsTests.ClickCell(g, 0, "QUANTITY")
                    Application.DoEvents()
                    Key(g, Keys.D2, "2")
                    Key(g, Keys.Enter)
                    EntryFormsTests.ClickCell(g, 1, "CODE")
                    Application.DoEvents()
                    For Each c As Char In sCode2
                        Key(g, CType(AscW(Char.ToUpper(c)), Keys), c)
                    Next
                    Key(g, Keys.Enter)
                    For i As Integer = 0 To grd.Rows.Count - 1
                        lCodes.Add(CStr(grd.Rows(i).Cells("CODE").Value))
                    Next
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(2, lCodes.Count)
        Assert.False(String.IsNullOrEmpty(lCodes(0)))
        Assert.Equal(sCode2, lCodes(1))
    End Sub

    ''' <summary>Opens the cash desk's pay-in / pay-out card as the cash-desk module does, enters the amount and text, saves.</summary>
    Private Shared Function CashEntry(ByVal bUplata As Boolean, ByVal dIznos As Double, ByVal sOpis As String) As FIN_Transaction
        Using frm As New frm_BLG_Transaction_Gotovina
            frm.m_Transaction.IS_UPLATA = bUplata
            frm.LoadData(frm.m_Transaction)
            frm.Show()
            CType(frm.Controls.Find("neIznos", True)(0), Infragistics.Win.UltraWinEditors.UltraNumericEditor).Value = dIznos
            frm.Controls.Find("txtOpis", True)(0).Text = sOpis
            Press(frm, "btnSave")
            Return If(frm.IsChanged, frm.m_Transaction, Nothing)
        End Using
    End Function

    ' The cash-desk book: a pay-in of 150.25 and a pay-out of 40.1 at the local cash desk are stored with their
    ' decimals, numbered per cash desk, and the cash-desk report of the day shows both; an amount of 0 is refused.
    <Fact>
    Public Sub CashDeskBookKeepsTheDecimals()
        Dim iBlg As Integer = CInt(Scalar("INSERT INTO BLAGAJNE (BLG_NAME) VALUES ('Blagajna " & m_sTag & "'); SELECT LAST_INSERT_ID()"))
        G_Postavke_LOCAL.BLAGAJNA_ID = iBlg
        G_Postavke_LOCAL.BLAGAJNA = "Blagajna " & m_sTag
        Dim oIn As FIN_Transaction = Nothing, oOut As FIN_Transaction = Nothing, oZero As FIN_Transaction = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                oZero = CashEntry(True, 0, "ništa")
                oIn = CashEntry(True, 150.25, "Polog " & m_sTag)
                oOut = CashEntry(False, 40.1, "Isplata " & m_sTag)
            End Sub)
        Assert.Equal({"Iznos mora biti veći od 0!"}, lShown.ToArray())
        Assert.Null(oZero)
        Assert.True(oIn.ID > 0 AndAlso oOut.ID > 0)
        Assert.Equal(150.25D, CDec(Scalar("SELECT TR_IZNOS FROM TRANSACTIONS WHERE TR_ID = " & oIn.ID)))
        Dim oRead As New FIN_Transaction(oOut.ID)
        Assert.Equal(40.1, oRead.IZNOS)
        Assert.False(oRead.IS_UPLATA)
        Assert.Equal(iBlg, oRead.BLAGAJNA_ID)
        ' the cash-desk report of the day (its form's source) lists both, each numbered first of its kind at this desk
        Dim oFilter As New BASE_FILTER With {.BLAGAJNA_ID = iBlg, .DateFrom = Today, .DateTo = Today.AddDays(1)}
        Dim dt As DataTable = New DAL_DB_BLAGAJNA(G_ConString).BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter(oFilter).Tables(0)
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(150.25D, dt.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r("UPLATA"))))
        Assert.Equal(40.1D, dt.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r("ISPLATA"))))
        Assert.All(dt.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(1, CInt(r("TR_BLG_BROJ"))))
    End Sub

    Private Shared Function Fld(Of T As Control)(ByVal frm As Form, ByVal sMember As String) As T
        Return CType(frm.Controls.Find("fld" & sMember, True)(0), T)
    End Function

    ' The control centre's fiscal settings (its FIS button): a sequence mark other than P / N is refused; the
    ' premises, device, warehouse and payment type entered are saved to the settings file, the retail premises,
    ' device and warehouse reloaded, and the centre marks its settings for reloading. Its retail settings
    ' refuse a warehouse that does not exist and save one that does.
    <Fact>
    Public Sub ControlCentreSavesTheFiscalAndRetailSettings()
        SetUpTill()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Dućan " & m_sTag, .IS_ROBNO = True}
        oSkl.Insert()
        Dim iPP As Integer = G_POSLOVNI_PROSTOR_MP.ID, iNU As Integer = G_NAPLATNI_UREDJAJ_MP.ID
        G_POSLOVNI_PROSTOR_MP = Nothing
        G_NAPLATNI_UREDJAJ_MP = Nothing
        varConfig_MALOPRODAJA = Nothing
        Dim iFis As Integer = 0, iRetail As Integer = 0, bReload As Boolean = False
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    iFis = WhileOpen(Of frm_ADMIN_FISKALIZACIJA_MP)(
                        Sub(f)
                            Fld(Of NumericUpDown)(f, "ID_PoslovnogProstora_MP").Value = iPP
                            Fld(Of NumericUpDown)(f, "ID_NaplIDatnog_Uredaja_MP").Value = iNU
                            Fld(Of NumericUpDown)(f, "SKLADISTE_MP_ID").Value = oSkl.ID
                            Fld(Of NumericUpDown)(f, "MP_NACIN_PLACANJA_ID").Value = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
                            Fld(Of TextBox)(f, "v_Oznaka_Slijednosti").Text = "x"
                            Press(f, "btnSave")
                            Fld(Of TextBox)(f, "v_Oznaka_Slijednosti").Text = "n"
                            Press(f, "btnSave")
                            Press(f, "btnClose")
                        End Sub, Sub() Press(frm, "btnFIS"))
                    iRetail = WhileOpen(Of frm_ADMIN_MALOPRODAJA)(
                        Sub(f)
                            Fld(Of NumericUpDown)(f, "SKLADISTE_ID").Value = oSkl.ID + 1000
                            Press(f, "btnSave")
                            Fld(Of NumericUpDown)(f, "SKLADISTE_ID").Value = oSkl.ID
                            Press(f, "btnSave")
                            Press(f, "btnClose")
                        End Sub, Sub() Press(frm, "btnSetingsFiskalizacija"))
                    bReload = frm.m_RELOAD_SETTINGS
                End Using
            End Sub)
        Assert.Equal(1, iFis)
        Assert.Equal(1, iRetail)
        Assert.Equal({"Oznaka slijednosti mora biti P (poslovni prostor) ili N (naplatni uređaj)!", "Postavljeno!",
                      "Skladište " & (oSkl.ID + 1000) & " ne postoji!", "Postavljeno!"}, lShown.ToArray())
        Assert.True(bReload)
        Dim oFis As cls_settings_fiskalizacija = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        Assert.Equal(iPP, oFis.ID_PoslovnogProstora_MP)
        Assert.Equal(iNU, oFis.ID_NaplIDatnog_Uredaja_MP)
        Assert.Equal(oSkl.ID, oFis.SKLADISTE_MP_ID)
        Assert.Equal("N", oFis.v_Oznaka_Slijednosti)
        Assert.Equal("Gotovina " & m_sTag, oFis.MP_NACIN_PLACANJA)
        Assert.Equal("K" & m_sTag, G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora)
        Assert.Equal(iNU, G_NAPLATNI_UREDJAJ_MP.ID)
        Assert.Equal("Dućan " & m_sTag, G_MP_SKLADISTE.NAZIV)
        Dim oRetail As cls_settings_maloprodaja = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Maloprodaja)
        Assert.Equal(oSkl.ID, oRetail.SKLADISTE_ID)
    End Sub

    Private Shared Sub TypeIn(ByVal frm As Form, ByVal sControl As String, ByVal sText As String)
        frm.Controls.Find(sControl, True)(0).Text = sText
    End Sub

    ' Registration from the control centre: its premises list opens a new premises card, which refuses an OIB
    ' that is not 11 digits and stores the corrected one; its device list opens a new device card, which refuses
    ' a device without premises, takes the premises from the premises picker (found by its marking) and stores it.
    <Fact>
    Public Sub ControlCentreRegistersPremisesAndDevice()
        Dim sOznaka As String = "R" & m_sTag
        Dim iPP As Integer = 0, iNU As Integer = 0, iPicked As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    iPP = WhileOpen(Of frm_FIS_PoslovniProstorLista)(
                        Sub(l)
                            WhileOpen(Of frm_FIS_PoslovniProstor)(
                                Sub(c)
                                    TypeIn(c, "txtOznaka", sOznaka)
                                    TypeIn(c, "txtNaziv", "Dućan " & m_sTag)
                                    TypeIn(c, "txtOIB", "123")
                                    TypeIn(c, "txtUlica", "Ilica")
                                    TypeIn(c, "txtKucniBroj", "5")
                                    TypeIn(c, "txtNaselje", "Zagreb")
                                    TypeIn(c, "txtRadnoVrijeme", "8-20")
                                    Press(c, "btnSave")
                                    TypeIn(c, "txtOIB", "12345678903")
                                    Press(c, "btnSave")
                                    If c.Visible Then c.Close() ' a card a failed save leaves open would hold the step
                                End Sub, Sub() Press(l, "btnNew"))
                            Press(l, "btnCANCEL")
                        End Sub, Sub() Press(frm, "btnPP"))
                    iNU = WhileOpen(Of frm_FIS_NaplatniUredjajLista)(
                        Sub(l)
                            WhileOpen(Of frm_FIS_NaplatniUredjaj)(
                                Sub(c)
                                    TypeIn(c, "txtOznaka", "7")
                                    Press(c, "btnSave")
                                    iPicked = WhileOpen(Of frm_FIS_PoslovniProstorLista)(
                                        Sub(p)
                                            TypeIn(p, "txtFind", sOznaka)
                                            Press(p, "btnOK")
                                            If p.Visible Then p.Close()
                                        End Sub, Sub() Press(c, "btnListaPP"))
                                    Press(c, "btnSave")
                                    If c.Visible Then c.Close()
                                End Sub, Sub() Press(l, "btnNew"))
                            Press(l, "btnCANCEL")
                        End Sub, Sub() Press(frm, "btnNU"))
                End Using
            End Sub)
        Assert.Equal(1, iPP)
        Assert.Equal(1, iNU)
        Assert.Equal(1, iPicked)
        Assert.Equal({"OIB obveznika mora imati 11 brojki.", "Odaberite poslovni prostor naplatnog uređaja."}, lShown.ToArray())
        Dim iPPID As Integer = CInt(Scalar("SELECT PP_ID FROM POSLOVNI_PROSTORI WHERE PP_OZNAKA = '" & sOznaka & "'"))
        Dim oPP As New FIS_PoslovniProstor(iPPID)
        Assert.Equal("12345678903", oPP.v_oib_obveznika)
        Assert.Equal("Zagreb", oPP.v_adresa_naselje)
        Assert.Equal("8-20", oPP.v_radno_vrijeme)
        Assert.Equal("P", oPP.SLJEDIVOST)
        Dim iNUID As Integer = CInt(Scalar("SELECT NU_ID FROM NAPLATNI_UREDJAJI WHERE NU_PP_ID = " & iPPID))
        Dim oNU As New FIS_NaplatniUredjaj(iNUID)
        Assert.Equal("7", oNU.OZNAKA)
        Assert.True(oNU.IS_ACTIVE)
    End Sub

    ' The daily cash report from the control centre: a cancelled date prompt opens nothing; for today it shows the
    ' premises' two cash bills as one payment-type line with their count and sum, and its print (Ispis) fills the report window with the report's tables.
    <Fact>
    Public Sub ControlCentreShowsTheDailyCashReport()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 1.5)
        Dim iSok As Integer = NewArticle("Sok " & m_sTag, 2.3)
        Dim iBills As Integer() = Nothing
        Dim iCancelled As Integer = -1, iReports As Integer = 0, iPrints As Integer = 0, sSources As String = ""
        Dim dt As DataTable = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                iBills = {PosTests.Sell({(iKava, 2.0), (iSok, 1.0)}), PosTests.Sell({(iSok, 3.0)})}
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    iCancelled = WhileOpen(Of frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG)(
                        Sub(r) r.Close(),
                        Sub() WhileOpen(Of frm_HELP_Date_ENTER)(Sub(d) Press(d, "btnCancel"), Sub() Press(frm, "btnDnevniBlagajnickiIzvjestaj")))
                    WhileOpen(Of frm_HELP_Date_ENTER)(
                        Sub(d) Press(d, "btnChose"),
                        Sub() iReports = WhileOpen(Of frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG)(
                            Sub(r)
                                Dim grd = CType(r.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                                dt = CType(grd.DataSource, DataTable)
                                iPrints = WhileOpen(Of frm_Report)(
                                    Sub(f)
                                        sSources = String.Join(",", f.rptViewer.LocalReport.DataSources.Select(Function(o) o.Name & ":" & CType(o.Value, DataTable).Rows.Count))
                                        f.Close()
                                    End Sub, Sub() Press(r, "btnOK"))
                                r.Close()
                            End Sub, Sub() Press(frm, "btnDnevniBlagajnickiIzvjestaj")))
                End Using
            End Sub)
        Assert.True(iBills.All(Function(i) i > 0), String.Join(" | ", lShown))
        Assert.Equal(0, iCancelled)
        Assert.Equal(1, iReports)
        Assert.NotNull(dt)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Gotovina " & m_sTag, CStr(dt.Rows(0)("PAY_NAME")))
        Assert.Equal(2, CInt(dt.Rows(0)("BROJ_RACUNA")))
        Assert.Equal(12.2D, Math.Round(CDec(dt.Rows(0)("IZNOS")), 2))
        Assert.Equal(1, iPrints)
        Assert.StartsWith("dt_PT:1,dt_KORISNIK:1,dt_TAXES:", sSources)
        Assert.Contains("dt_GOTOVINA:1", sSources)
    End Sub

    ' The control centre's retail bill list ("Lista računa") finds today's bills of the till's premises: the two bills
    ' sold on the till are its rows, with their payment type and totals.
    <Fact>
    Public Sub ControlCentreListsTheTillsBills()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 1.5)
        Dim iBills As Integer() = Nothing
        Dim dt As DataTable = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                iBills = {PosTests.Sell({(iKava, 2.0)}), PosTests.Sell({(iKava, 1.0)})}
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    WhileOpen(Of frm_MP_BillList)(
                        Sub(l)
                            Press(l, "btnFind")
                            Dim grd = CType(l.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                            dt = CType(grd.DataSource, DataView).Table
                            l.Close()
                        End Sub, Sub() Press(frm, "btnRacuniList"))
                End Using
            End Sub)
        Assert.True(iBills.All(Function(i) i > 0), String.Join(" | ", lShown))
        Assert.True(dt IsNot Nothing, String.Join(" | ", lShown))
        Assert.Equal(iBills, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("BL_ID"))).ToArray())
        Assert.Equal("Gotovina " & m_sTag, CStr(dt.Rows(0)("PAY_NAME")))
        Assert.Equal(3.0D, Math.Round(CDec(dt.Rows(0)("BL_FIS_TOTAL")), 2))
        Assert.Equal(1.5D, Math.Round(CDec(dt.Rows(1)("BL_FIS_TOTAL")), 2))
    End Sub

    ' The scale from the control centre's maintenance screen (Mettler Toledo test): with neither its file nor its COM
    ' port set the reading is refused; with the file the scale program writes set, the weight in it is shown.
    ' (Its COM path, port "COM<n>", opens the file COM<n> of the working directory under Mono, so a link to a device
    ' serves; but Mono's SerialPort.Open always sets the DTR line through ioctl TIOCMGET, which a Linux pseudo-terminal
    ' refuses ("Inappropriate ioctl for device"), whatever the port's settings: it needs a real serial device.)
    <Fact>
    Public Sub ScaleWeightIsReadFromItsFile()
        Dim sFile As String = G_ApplicationPath & "vaga.txt"
        File.WriteAllText(sFile, "S S      1.256 kg" & vbCrLf)
        G_Postavke_LOCAL.VAGA_PATH_TXT = ""
        G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM = 0
        Dim dWeight As Double = -1, iScreens As Integer = 0, iScale As Integer = 0, sShown As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    iScreens = WhileOpen(Of frm_ADMIN_ODRZAVANJE)(
                        Sub(m)
                            iScale = WhileOpen(Of frm_ALATI_VAGA_METTLER_TOLEDO)(
                                Sub(v)
                                    Press(v, "btnRead")
                                    G_Postavke_LOCAL.VAGA_PATH_TXT = sFile
                                    Press(v, "btnRead")
                                    dWeight = v.m_Weight
                                    sShown = v.Controls.Find("lblWeight", True)(0).Text
                                    v.Close()
                                End Sub, Sub() Press(m, "ntnVagaMETTLER_TOLEDO"))
                            m.Close()
                        End Sub, Sub() Press(frm, "btnOdrzavanje"))
                End Using
            End Sub)
        Assert.Equal(1, iScreens)
        Assert.Equal(1, iScale)
        Assert.Equal({"Vaga nije postavljena!"}, lShown.ToArray())
        Assert.Equal(1.256, dWeight)
        Assert.Equal(1.256.ToString("N3") & " kg", sShown)
    End Sub

    ' The echo to the tax authority (StartECHO, run before the first fiscalised bill of a session; no screen of the
    ' program starts it on its own): with the service unreachable the echo is not marked passed, so the next bill
    ' tries again; against the service's stand-in it passes, and once passed it is not sent again.
    <Fact>
    Public Sub EchoIsRetriedUntilTheServiceAnswers()
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.v_HostName = "http://127.0.0.1:" & PosTests.FreePort() & "/FiskalizacijaService"}
        G_ECHO_PASS = False
        Dim bAfterFail As Boolean = True, bAfterEcho As Boolean = False
        Dim sJournal As String = G_ApplicationPath & "cis.log"
        Dim iPort As Integer = PosTests.FreePort()
        Dim lShown As List(Of String) = MessagesOf(Sub()
                                                       StartECHO()
                                                       bAfterFail = G_ECHO_PASS
                                                   End Sub)
        Using pService As Process = PosTests.StartFiscalService(iPort, sJournal)
            Try
                varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & iPort & "/FiskalizacijaService"
                lShown.AddRange(MessagesOf(Sub()
                                               StartECHO()
                                               bAfterEcho = G_ECHO_PASS
                                               StartECHO()
                                           End Sub))
            Finally
                pService.Kill()
            End Try
        End Using
        Assert.False(bAfterFail)
        Assert.True(bAfterEcho, String.Join(" | ", lShown))
        Dim sSent As String = File.ReadAllText(sJournal)
        ' one request sent (the journal notes each request "<<" and its answer ">>")
        Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(sSent, "<< .*<tns:EchoRequest [^>]*> TELRAVO ECHO<").Count)
        Assert.Contains("EchoResponse", sSent)
    End Sub

    ''' <summary>Fills a new premises card (frm_FIS_PoslovniProstor) and saves it; returns the stored premises' id (0: none).</summary>
    Private Function SavePremises(ByVal sOznaka As String) As Integer
        Using frm As New frm_FIS_PoslovniProstor
            frm.LoadData(New FIS_PoslovniProstor With {.IS_ACTIVE = True})
            frm.Show()
            TypeIn(frm, "txtOznaka", sOznaka)
            TypeIn(frm, "txtOIB", "12345678903")
            TypeIn(frm, "txtUlica", "Ilica")
            TypeIn(frm, "txtKucniBroj", "5")
            TypeIn(frm, "txtNaselje", "Zagreb")
            TypeIn(frm, "txtRadnoVrijeme", "8-20")
            Press(frm, "btnSave")
        End Using
        Return CInt(If(Scalar("SELECT MAX(PP_ID) FROM POSLOVNI_PROSTORI WHERE PP_OZNAKA = '" & sOznaka & "'"), 0))
    End Function

    ' Registration with the tax authority: with fiscalisation on, a premises saved on its card is sent to the tax
    ' authority's stand-in signed with the company certificate (its marking, OIB, address and working hours in the
    ' request, the service's answer without error); with the service unreachable the premises is stored all the
    ' same and the failed send is shown.
    <Fact>
    Public Sub PremisesCardRegistersThePremisesWithTheTaxAuthority()
        Dim sJournal As String = G_ApplicationPath & "cis.log"
        Dim iPort As Integer = PosTests.FreePort()
        Dim iSent As Integer = 0, iUnsent As Integer = 0
        Dim lShown As New List(Of String), lFailed As New List(Of String)
        PosTests.MakeTestCertificate()
        Try
            Init_Config_GetCertificate()
            G_Postavke_DB.FIN_FISKAL_ACTIVE = True
            varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
            Using pService As Process = PosTests.StartFiscalService(iPort, sJournal)
                Try
                    varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & iPort & "/FiskalizacijaService"
                    lShown = MessagesOf(Sub() iSent = SavePremises("S" & m_sTag))
                Finally
                    pService.Kill()
                End Try
            End Using
            varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & PosTests.FreePort() & "/FiskalizacijaService"
            lFailed = MessagesOf(Sub() iUnsent = SavePremises("U" & m_sTag))
        Finally
            G_Postavke_DB.FIN_FISKAL_ACTIVE = False
            G_CERTIFIKAT = Nothing
        End Try
        Assert.Empty(lShown)
        Assert.True(iSent > 0)
        Dim sSent As String = File.ReadAllText(sJournal)
        Dim oRequest = System.Text.RegularExpressions.Regex.Match(sSent, "<< (.*PoslovniProstorZahtjev.*)\n>> (.*)")
        Assert.True(oRequest.Success, sSent)
        Dim sRequest As String = oRequest.Groups(1).Value, sAnswer As String = oRequest.Groups(2).Value
        Assert.Contains("<tns:OznPoslProstora>S" & m_sTag & "</tns:OznPoslProstora>", sRequest)
        Assert.Contains("<tns:Oib>12345678903</tns:Oib>", sRequest)
        Assert.Contains("<tns:Naselje>Zagreb</tns:Naselje>", sRequest)
        Assert.Contains("<tns:RadnoVrijeme>8-20</tns:RadnoVrijeme>", sRequest)
        Assert.Contains("SignatureValue", sRequest)
        Assert.Contains("PoslovniProstorOdgovor", sAnswer)
        Assert.DoesNotContain("Greska", sAnswer)
        Assert.True(iUnsent > 0)
        Assert.Single(lFailed, Function(m) m.StartsWith("Sistemska greška! : "))
    End Sub

    ' Bills the tax authority did not get are signed later: with the service unreachable two cash bills are stored
    ' unsigned; the retail reports' list of unsigned bills of the till's premises holds both. Potpiši while the
    ' service is still away signs none (both counted as errors, both listed again); once it answers, both are sent
    ' as late delivery, get their JIR and leave the list.
    <Fact>
    Public Sub UnsignedBillsAreSignedLater()
        SetUpTill()
        Dim iKava As Integer = NewArticle("Kava " & m_sTag, 1.5)
        Dim iSok As Integer = NewArticle("Sok " & m_sTag, 2.3)
        Dim sJournal As String = G_ApplicationPath & "cis.log"
        Dim iPort As Integer = PosTests.FreePort()
        Dim iBills As Integer() = Nothing, iLists As Integer = 0, iListed As Integer = -1, iLeft As Integer = -1, iAfter As Integer = -1
        Dim lShown As New List(Of String), lSign As New List(Of String)
        PosTests.MakeTestCertificate()
        Try
            G_Postavke_DB.FIN_FISKAL_ACTIVE = True
            varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & PosTests.FreePort() & "/FiskalizacijaService"
            lShown = MessagesOf(Sub() iBills = {PosTests.Sell({(iKava, 2.0)}), PosTests.Sell({(iSok, 1.0), (iKava, 1.0)})})
            Using pService As Process = PosTests.StartFiscalService(iPort, sJournal)
                Try
                    lSign = MessagesOf(
                        Sub()
                            Using frm As New frm_IZV_CHOSE_MALOPRODAJA
                                frm.Show()
                                Application.DoEvents()
                                iLists = WhileOpen(Of frm_FIS_UnsignedBills)(
                                    Sub(f)
                                        Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems")
                                        iListed = grd.Rows.Count
                                        Press(f, "btnOK")
                                        iLeft = grd.Rows.Count
                                        varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & iPort & "/FiskalizacijaService"
                                        Press(f, "btnOK")
                                        iAfter = grd.Rows.Count
                                        f.Close()
                                    End Sub, Sub() Press(frm, "btnUnsignedBills"))
                            End Using
                        End Sub)
                Finally
                    pService.Kill()
                End Try
            End Using
        Finally
            G_Postavke_DB.FIN_FISKAL_ACTIVE = False
            G_CERTIFIKAT = Nothing
        End Try
        Assert.True(iBills.All(Function(i) i > 0), String.Join(" | ", lShown))
        Assert.Equal(1, iLists)
        Assert.Equal(2, iListed)
        Assert.Equal(2, iLeft)
        Assert.Equal(0, iAfter)
        Assert.Equal({"Obrađeno računa: 2" & vbNewLine & "Potpisano: 0" & vbNewLine & "Greške: 2",
                      "Obrađeno računa: 2" & vbNewLine & "Potpisano: 2" & vbNewLine & "Greške: 0"}, lSign.ToArray())
        Dim sSent As String = File.ReadAllText(sJournal)
        For Each iBill As Integer In iBills
            Dim oBill As New FIN_Bill(iBill)
            Assert.Matches("^[0-9a-f]{8}-[0-9a-f]{4}-", oBill.Fisk_fis_jir)
            Assert.Contains(oBill.Fisk_zastitni_kod, sSent)
            Assert.Contains(oBill.Fisk_fis_jir, sSent)
        Next
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(sSent, "<tns:NakDost>true</tns:NakDost>").Count)
    End Sub

    ' The vertical touch till (frm_POS_TOUCH_VERTIKAL): two articles entered; for a company outside the VAT system
    ' closing the bill with VAT is refused and nothing is stored; the payment type changed with its button (NP) to
    ' a card type picked from the payment-type list; the bill closed with its button is stored as one retail bill
    ' paid by card (fiscal sign K) with both items and its total and printed on the receipt printer's file.
    <Fact>
    Public Sub VerticalTillSaleIsPaidByCard()
        SetUpTill()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('Kartica " & m_sTag & "', 1, 2)")
        Dim iCard As Integer = CInt(Scalar("SELECT MAX(PAY_ID) FROM PAYMENT_TYPES WHERE PAY_NAME = 'Kartica " & m_sTag & "'"))
        Dim iKruh As Integer = NewArticle("Kruh " & m_sTag, 1.2)
        Dim iSir As Integer = NewArticle("Sir " & m_sTag, 7.5)
        Dim sPrintFile As String = G_ApplicationPath & str_CONFIG_FILE_NAME_Print
        Dim iRefused As Integer = -1, iBill As Integer = 0, iPicked As Integer = 0, sShownType As String = ""
        Dim bInPdv As Boolean = G_Postavke_DB.FIN_IS_IN_PDV
        Dim lShown As New List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Using frm As New frm_POS_TOUCH_VERTIKAL
                        frm.Show()
                        Application.DoEvents()
                        frm.AddArticle(iKruh, 2.0)
                        frm.AddArticle(iSir, 1.0)
                        G_LAST_BILL_ID = 0
                        G_Postavke_DB.FIN_IS_IN_PDV = False
                        Press(frm, "btn_Zakljucak")
                        iRefused = G_LAST_BILL_ID
                        G_Postavke_DB.FIN_IS_IN_PDV = True
                        iPicked = WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(
                            Sub(f)
                                TypeIn(f, "txtFind", "Kartica " & m_sTag)
                                Press(f, "btnOK")
                            End Sub, Sub() Press(frm, "btn_H5_NP"))
                        sShownType = frm.Controls.Find("lblPaymentType", True)(0).Text
                        Press(frm, "btn_Zakljucak")
                        iBill = G_LAST_BILL_ID
                    End Using
                End Sub)
        Finally
            G_Postavke_DB.FIN_IS_IN_PDV = bInPdv
        End Try
        Assert.Equal(0, iRefused)
        Assert.Contains("Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!", lShown)
        Assert.Equal(1, iPicked)
        Assert.Equal("Kartica " & m_sTag, sShownType)
        Assert.True(iBill > 0, String.Join(" | ", lShown))
        Dim oBill As New FIN_Bill(iBill)
        Assert.Equal(iCard, oBill.PAYMENT_TYPE_ID)
        Assert.Equal("K", oBill.Fisk_fis_np)
        Assert.Equal(2, oBill.dtArticals.Rows.Count)
        Assert.Equal(9.9, Math.Round(oBill.Fisk_total, 2))
        Dim sReceipt As String = File.ReadAllText(sPrintFile)
        Assert.Contains("Kruh " & m_sTag, sReceipt)
        Assert.Contains("Sir " & m_sTag, sReceipt)
        Assert.Contains("9.90", sReceipt)
    End Sub

    ' A used article under the margin scheme (25 %), bought at 100.00 and sold at 150.00 on the vertical touch till:
    ' its line shows the net amount, 150.00 less the VAT of 10.00 on the margin of 50.00, that is 140.00.
    <Fact>
    Public Sub VerticalTillMarginLineShowsItsNetAmount()
        SetUpTill()
        Dim iTax As Integer = CInt(Scalar("INSERT INTO TAXES (TAX_NAME, TAX_VALUE, TAX_IS_PP_MARZA, TAX_IS_PDV_TARIFA) VALUES ('Marža " & m_sTag & "', 25, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim o As New FIN_Artical With {.NAZIV = "Bicikl " & m_sTag, .SIFRA = "K-" & m_sTag, .MJERA = "kom", .TAXES_ID = iTax,
                                       .PRICE = 120, .MPC = 150, .IS_ROBA = True}
        o.Insert()
        Scalar("UPDATE ARTIKLI SET ART_PRICE_NABAVA = 100 WHERE ART_ID = " & o.ArticleID)
        Dim dTotal As Double = -1
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS_TOUCH_VERTIKAL
                    frm.Show()
                    Application.DoEvents()
                    frm.AddArticle(o.ArticleID, 1.0)
                    dTotal = CDbl(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frm, "grdStavke").Rows(0).Cells("TOTAL").Value)
                End Using
            End Sub)
        Assert.True(dTotal >= 0, String.Join(" | ", lShown))
        Assert.Equal(140.0, dTotal, 2)
    End Sub

    ' The same margin scheme on an article with a deposit of 0.50, bought at 100.00 and sold at 100.20: the margin
    ' less the deposit is not positive, so the vertical touch till's bill shows no VAT (not a negative one).
    <Fact>
    Public Sub VerticalTillMarginLineWithDepositAboveItsPriceAddsNoVat()
        SetUpTill()
        Dim iTax As Integer = CInt(Scalar("INSERT INTO TAXES (TAX_NAME, TAX_VALUE, TAX_IS_PP_MARZA, TAX_IS_PDV_TARIFA) VALUES ('Marža " & m_sTag & "', 25, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim o As New FIN_Artical With {.NAZIV = "Boca " & m_sTag, .SIFRA = "K-" & m_sTag, .MJERA = "kom", .TAXES_ID = iTax,
                                       .PRICE = 80, .MPC = 100.2, .IS_ROBA = True}
        o.Insert()
        Scalar("UPDATE ARTIKLI SET ART_PRICE_NABAVA = 100, ART_POVRATNA_NAKNADA = 0.5 WHERE ART_ID = " & o.ArticleID)
        Dim sPdv As String = ""
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_POS_TOUCH_VERTIKAL
                    frm.Show()
                    Application.DoEvents()
                    frm.AddArticle(o.ArticleID, 1.0)
                    sPdv = frm.Controls.Find("lblPDV", True)(0).Text
                End Using
            End Sub)
        Assert.Equal(DoubleToString(0), sPdv)
    End Sub

    ' A retail seller order (no partner: the retail slip) printed with its card's "Ispis POS": the receipt printer's
    ' file has each line at its retail price, quantity and amount, the discount of the discounted line, and the total.
    <Fact>
    Public Sub SellerOrderSlipPrintsItsLinesAtRetailPrices()
        SetUpTill()
        Dim iSO As Integer = CInt(Scalar("INSERT INTO SELLERORDERS (SO_BROJ, SO_LABEL, SO_USR_ID_CREATED, SO_DATE_DOCUMENT, SO_DATE_CREATED) VALUES (1, 'PN-" & m_sTag & "', 1, NOW(), NOW()); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO SELLERORDERS_ARTIKLI (SOA_SO_ID, SOA_ART_ID, SOA_ART_OPIS, SOA_COUNT, SOA_PRICE, SOA_MPC, SOA_DISCOUNT, SOA_MPC_RABAT, SOA_MJERA, SOA_TAX_ID) VALUES (" &
               iSO & ", " & NewArticle("Kruh " & m_sTag, 10) & ", 'Kruh " & m_sTag & "', 2, 8, 10, 10, 9, 'kom', 1), (" & iSO & ", " & NewArticle("Sir " & m_sTag, 7.5) & ", 'Sir " & m_sTag & "', 1, 6, 7.5, 0, 7.5, 'kom', 1)")
        Dim bMP As Boolean = G_LicenceStruct.IS_Maloprodaja_Registered
        G_LicenceStruct.IS_Maloprodaja_Registered = True
        G_Postavke_LOCAL.GRID_FONT_SIZE = 8 ' the card's grid font (0 is refused by GDI+)
        Try
            Assert.Equal(1, WhileOpen(Of frm_FIN_SellerOrder)(Sub(f)
                                                                  Press(f, "btnPrint_POS")
                                                                  f.Close()
                                                              End Sub, Sub() ShowSellerOrderDetail(iSO)))
        Finally
            G_LicenceStruct.IS_Maloprodaja_Registered = bMP
        End Try
        Dim sSlip As String = File.ReadAllText(G_ApplicationPath & str_CONFIG_FILE_NAME_Print)
        Assert.Contains("PN-" & m_sTag, sSlip)
        Assert.Matches("Kruh " & m_sTag & " +10\.00 +2\.00 +20\.00\r?\nKruh " & m_sTag & " +POPUST +-2\.00\r?\nSir " & m_sTag & " +7\.50 +1\.00 +7\.50", sSlip)
        Assert.Matches("Ukupno EUR: +25\.50", sSlip)
    End Sub

End Class

Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Entry screens as a user fills them, where the grid and editor controls carry the input: the goods receipt's
''' dependent-cost grid, the offer's and the issue note's item grids, the retail fiscal settings' number fields.
''' </summary>
Public Class EntryFormsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    Private Shared Function NewArticle(ByVal sNaziv As String, ByVal dNabava As Double, ByVal dMPC As Double) As Integer
        Dim o As New FIN_Artical With {.NAZIV = sNaziv, .SIFRA = "E-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE_NABAVA = dNabava,
                                       .MPC = dMPC, .PRICE = dMPC / 1.25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        o.Insert()
        Return o.ArticleID
    End Function

    ''' <summary>Types a value into a grid cell as a user does: the grid focused, the cell made current, edited, the edit ended.</summary>
    Private Shared Sub TypeInto(ByVal g As DataGridView, ByVal iRow As Integer, ByVal sColumn As String, ByVal sText As String)
        g.Focus()
        g.CurrentCell = g.Rows(iRow).Cells(sColumn)
        Assert.True(g.BeginEdit(True), sColumn & " is not editable")
        g.EditingControl.Text = sText
        Assert.True(g.EndEdit())
    End Sub

    ' A new goods receipt's dependent-cost grid pre-fills its add row (InitializeTemplateAddRow: part of the bill) but
    ' holds no cost until one is typed there; the typed cost takes the pre-filled value, is spread over the items, and
    ' the receipt is saved with it and raises the stock.
    <Fact>
    Public Sub ReceiptTakesTheDependentCostTypedIntoTheAddRow()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        Dim iA As Integer = NewArticle("Brtve", 1, 3), iB As Integer = NewArticle("Spojnice", 2, 5)
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Dobavljač " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iCosts As Integer = -1, oDoc As RM_Document = Nothing
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_PRIMKA_ORIG
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(oSkl.ID)
                    frm.m_DODUMENT.COMPANY_ID = iComp
                    frm.AddArticleToGrid(iA, 6, 1)
                    frm.AddArticleToGrid(iB, 4, 2)
                    Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtDateDobavljac").Value = Today
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdZavisni")
                    iCosts = grd.Rows.Count
                    ' The cost typed into the add row, its price into the row that started; then on to the supplier's number.
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    TypeInto(g, g.NewRowIndex, "OPIS", "Prijevoz")
                    TypeInto(g, 0, "PRICE", "10")
                    C(frm, "txtDobavljacLabel").Focus()
                    C(frm, "txtDobavljacLabel").Text = "R-" & Tag()
                    Press(frm, "btnRedistribute")
                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                    If frm.ISChanged Then oDoc = New RM_Document(frm.m_DODUMENT.DOC_ZAGLAVLJE_ID)
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(0, iCosts)
        Assert.NotNull(oDoc)
        Dim oCost As DataRow = Assert.Single(oDoc.dtZavisniTroskovi.Rows.Cast(Of DataRow))
        Assert.True(CBool(oCost("SDZ_PART_OF_BILL")))
        Assert.Equal(6.0, New FIN_Artical(iA, oSkl.ID).ART_COUNT_ON_SKLADISTE)
    End Sub

    ''' <summary>A left click in the middle of a grid cell (mouse down, up, click on the grid's view).</summary>
    Friend Shared Sub ClickCell(ByVal g As DataGridView, ByVal iRow As Integer, ByVal sColumn As String)
        Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(g.Columns(sColumn).Index, iRow, False)
        Dim a As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each sMethod As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {a})
        Next
    End Sub

    ''' <summary>A double-click on the first shown cell of a grid's first row: the row active and the pointer on the cell.</summary>
    Friend Shared Sub DoubleClickFirstCell(ByVal grd As UltraGrid)
        Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
        Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index, 0, False)
        grd.ActiveRow = grd.Rows(0)
        Cursor.Position = g.PointToScreen(New Drawing.Point(r.X + r.Width \ 2, r.Y + r.Height \ 2))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {EventArgs.Empty})
    End Sub

    ' Two articles put into a new offer as a user does (the name typed into the add row opens the article list, the
    ' article is chosen there): the grid shows the two lines and the add row, and a quantity typed into the second
    ' line, then a click on the first, is kept and saved.
    <Fact>
    Public Sub OfferKeepsTheQuantityTypedIntoItsSecondLine()
        Dim aNames As String() = {"Kabel " & Tag(), "Utičnica " & Tag()}
        For Each sName As String In aNames
            Dim o As New FIN_Artical With {.NAZIV = sName, .SIFRA = "O-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 10,
                                           .MPC = 12.5, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
            o.Insert()
        Next
        G_Articles = Nothing
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Kupac " & Tag() & "'); SELECT LAST_INSERT_ID()"))
        Dim iLines As Integer = 0, iOffer As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Offer(0)
                    frm.Show()
                    frm.SetMode(3, New BASE_FILTER With {.CompanyID = iComp, .CompanyName = "Kupac"})
                    Dim g As DataGridView = Ctl(Of UltraGrid)(frm, "grdStavke").Controls.OfType(Of DataGridView).First()
                    For Each sName As String In aNames
                        Assert.Equal(1, WhileOpen(Of frm_FIN_ArticleList)(
                            Sub(f)
                                Dim grd As UltraGrid = Ctl(Of UltraGrid)(f, "grdItems")
                                grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("ART_NAZIV").Value) = sName)
                                Press(f, "btnChose")
                            End Sub, Sub() TypeInto(g, g.NewRowIndex, "NAZIV", sName)))
                        Application.DoEvents()
                    Next
                    iLines = g.Rows.Count
                    ClickCell(g, 1, "QUANTITY")
                    Assert.True(g.BeginEdit(True))
                    g.EditingControl.Text = "5"
                    ClickCell(g, 0, "QUANTITY")
                    Application.DoEvents()
                    Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(frm, "dtOfferValidity").Value = Today.AddDays(15)
                    Press(frm, "btnSave")
                    If frm.ISChanged Then iOffer = CInt(frm.Text.Substring(4))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(3, iLines)
        Assert.True(iOffer > 0)
        Dim aCounts As Double() = New FIN_Offer(iOffer).dtArticals.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("OA_COUNT"))).OrderBy(Function(d) d).ToArray()
        Assert.Equal(New Double() {1, 5}, aCounts)
    End Sub

    ' An issue note of two lines (chosen in the article list): Right moves from a line's code one cell, to its name. A
    ' count typed into the first line's Kol. and Tab: Tab returns, the count is kept, the cells that take no typing are
    ' passed and the second line's code is opened: the character typed next reaches it and opens the article list.
    <Fact>
    Public Sub IssueNoteTabKeepsTheCountAndOpensTheNextEditableCell()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        Dim aArticles As Integer() = {NewArticle("Ljepilo " & Tag(), 1, 5), NewArticle("Trake " & Tag(), 2, 5)}
        G_Articles = Nothing
        Dim sRight As String = "", sCell As String = "", iListed As Integer = 0, lCounts As New List(Of Double)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_IZDATNICA_ORIG
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(oSkl.ID)
                    For Each iArticle As Integer In aArticles
                        frm.AddArticle(iArticle, 1)
                    Next
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    g.Focus()
                    g.CurrentCell = g.Rows(0).Cells("CODE")
                    PosMoreTests.Key(g, Keys.Right)
                    sRight = grd.ActiveCell.Column.Key
                    ClickCell(g, 0, "QUANTITY")
                    PosMoreTests.Key(g, Keys.D3, "3")
                    PosMoreTests.Key(g, Keys.Tab)
                    sCell = grd.ActiveRow.Index & ":" & grd.ActiveCell.Column.Key & ":" & grd.ActiveCell.IsInEditMode
                    iListed = WhileOpen(Of frm_FIN_ArticleList)(Sub(f) f.Close(), Sub() PosMoreTests.Key(g, Keys.E, "E"))
                    lCounts.AddRange(grd.Rows.Cast(Of UltraGridRow).Select(Function(r) CDbl(r.Cells("QUANTITY").Value)))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("NAZIV", sRight)
        Assert.Equal("1:CODE:True", sCell)
        Assert.Equal(1, iListed)
        Assert.Equal({3.0, 1.0}, lCounts)
    End Sub

    ' A goods receipt's line: 3 typed into its Cijena, Tab opens Kol. in edit (the cells that take no typing passed), 4 lands
    ' there; Tab opens Rabat, 5 lands there, Tab opens Nabavna. A code typed into the add row's Šifra opens the article list;
    ' after the pick the card puts the new line's Cijena in edit, and the 7 typed next lands there.
    <Fact>
    Public Sub ReceiptTabOpensTheNextEditableCellAndTakesTheTypedPrice()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Skladište " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        Dim iA As Integer = NewArticle("Cijevi " & Tag(), 1, 5), iB As Integer = NewArticle("Ventili " & Tag(), 2, 5)
        Dim sCodeB As String = New FIN_Artical(iB).SIFRA
        G_Articles = Nothing
        Dim lCells As New List(Of String), lLines As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_PRIMKA_ORIG
                    frm.Show()
                    frm.SetMode(3)
                    frm.SetSkladiste(oSkl.ID)
                    frm.AddArticleToGrid(iA, 1, 1)
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                    g.Focus()
                    ClickCell(g, 0, "PRICE")
                    For Each k As Keys In {Keys.D3, Keys.D4, Keys.D5}
                        PosMoreTests.Key(g, k, ChrW(k))
                        PosMoreTests.Key(g, Keys.Tab)
                        lCells.Add(grd.ActiveCell.Column.Key & ":" & grd.ActiveCell.IsInEditMode)
                    Next
                    g.CurrentCell = g.Rows(g.NewRowIndex).Cells("CODE")
                    WhileOpen(Of frm_FIN_ArticleList)(
                        Sub(f)
                            Dim grdL As UltraGrid = Ctl(Of UltraGrid)(f, "grdItems")
                            grdL.ActiveRow = grdL.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("ART_SIFRA").Value) = sCodeB)
                            Press(f, "btnChose")
                        End Sub, Sub() PosMoreTests.Key(g, Keys.E, "E"))
                    ' the form activated again after the list, as a window manager does (Mono then selects the form's own active child)
                    Dim WndProc As Reflection.MethodInfo = GetType(Form).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    WndProc.Invoke(frm, New Object() {Message.Create(frm.Handle, &H6, New IntPtr(1), IntPtr.Zero)})
                    Application.DoEvents()
                    lCells.Add(grd.ActiveRow.Index & ":" & grd.ActiveCell.Column.Key & ":" & grd.ActiveCell.IsInEditMode)
                    PosMoreTests.Key(g, Keys.D7, "7")
                    PosMoreTests.Key(g, Keys.Tab)
                    lLines.AddRange(grd.Rows.Cast(Of UltraGridRow).Select(Function(r) String.Join("/", {"PRICE", "QUANTITY", "RABAT"}.Select(Function(c) CDbl(r.Cells(c).Value)))))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({"QUANTITY:True", "RABAT:True", "TOTAL:True", "1:PRICE:True"}, lCells)
        Assert.Equal({"3/4/5", "7/1/0"}, lLines)
    End Sub

    ' A purchase order's line (chosen in the article list; typed articles looked up by code): Tab from its name, left as
    ' it was, goes on to its Kol. in edit (an edit that changes nothing is no update: the card's update of an unknown
    ' typed name would send the cursor back to the add row).
    <Fact>
    Public Sub PurchaseOrderTabPassesAnUnchangedName()
        Dim iArticle As Integer = NewArticle("Vijci " & Tag(), 1, 5)
        G_Articles = Nothing
        G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
        Dim sCell As String = ""
        Dim lShown As List(Of String)
        Try
            lShown = MessagesOf(
                Sub()
                    Using frm As New frm_RM_PurchaseOrder
                        frm.Show()
                        frm.SetMode(3)
                        frm.AddArticle(iArticle, 1)
                        Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                        Dim g As DataGridView = grd.Controls.OfType(Of DataGridView).First()
                        g.Focus()
                        g.CurrentCell = g.Rows(0).Cells("NAZIV")
                        g.BeginEdit(True)
                        PosMoreTests.Key(g, Keys.Tab)
                        Application.DoEvents()
                        sCell = grd.ActiveRow.Index & ":" & grd.ActiveCell.Column.Key & ":" & grd.ActiveCell.IsInEditMode
                    End Using
                End Sub)
        Finally
            G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = False
        End Try
        Assert.Empty(lShown)
        Assert.Equal("0:QUANTITY:True", sCell)
    End Sub

    ' An article chosen in a new purchase order's article list becomes one line of its grid, with its quantity; no
    ' blank line is added beside it.
    <Fact>
    Public Sub PurchaseOrderArticleFromTheListAddsOneLine()
        Dim iArticle As Integer = NewArticle("Matice " & Tag(), 1, 5)
        Dim lLines As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_PurchaseOrder
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(iArticle, 2)
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdStavke")
                    Dim dt As DataTable = If(TypeOf grd.DataSource Is DataView, CType(grd.DataSource, DataView).Table, CType(grd.DataSource, DataTable))
                    For Each r As DataRow In dt.Rows
                        lLines.Add(r("ARTIKAL_ID").ToString() & "/" & r("QUANTITY").ToString())
                    Next
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({iArticle & "/2"}, lLines)
    End Sub

    ''' <summary>Types a number over the one a settings field shows, in one edit of its text (one key, or a paste).</summary>
    Private Shared Sub TypeNumber(ByVal frm As Form, ByVal sMember As String, ByVal iValue As Integer)
        Dim oBox As TextBox = C(frm, "fld" & sMember).Controls.OfType(Of TextBox).First()
        oBox.SelectAll()
        oBox.SelectedText = iValue.ToString()
    End Sub

    ' The retail fiscal settings: a warehouse and a payment type typed into their number fields are saved to the
    ' settings file, and the screen opened again shows them.
    <Fact>
    Public Sub FiscalSettingsKeepTheTypedWarehouseAndPaymentType()
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "entry_fis_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Dućan " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        Dim sPay As String = "Kartica " & Tag()
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('" & sPay & "', 1, 1)")
        Dim iPay As Integer = CInt(Scalar("SELECT MAX(PAY_ID) FROM PAYMENT_TYPES WHERE PAY_NAME = '" & sPay & "'"))
        G_PAYMENT_TYPES = Nothing
        Dim aShown As String() = {}
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_ADMIN_FISKALIZACIJA_MP
                    frm.Show()
                    TypeNumber(frm, "SKLADISTE_MP_ID", oSkl.ID)
                    TypeNumber(frm, "MP_NACIN_PLACANJA_ID", iPay)
                    Press(frm, "btnSave")
                End Using
                Using frm As New frm_ADMIN_FISKALIZACIJA_MP
                    frm.Show()
                    aShown = {C(frm, "fldSKLADISTE_MP_ID").Text, C(frm, "fldMP_NACIN_PLACANJA_ID").Text}
                End Using
            End Sub)
        Assert.Equal({"Postavljeno!"}, lShown.ToArray())
        Dim oFis As cls_settings_fiskalizacija = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        Assert.Equal(oSkl.ID, oFis.SKLADISTE_MP_ID)
        Assert.Equal(iPay, oFis.MP_NACIN_PLACANJA_ID)
        Assert.Equal(sPay, oFis.MP_NACIN_PLACANJA)
        Assert.Equal({oSkl.ID.ToString(), iPay.ToString()}, aShown)
    End Sub

End Class

' Opens frm_ITEM_LIST in several list modes, and the link list, on a database that every test of
' the class shares. Each test then checks what the grid shows and what choosing or saving hands
' back. A choice goes through ChoseItem after an active row has been set, and its result is read
' from DialogResult, CHOSED_ID and CHOSED_NAME. Each form runs inside MessageBoxesOf, so the count
' of boxes shown is part of every check. Stored rows are read back afterwards through the
' data-access classes.
Imports System.Windows.Forms

''' <summary>
''' DRATATO's frm_ITEM_LIST as the other parts open it (chart of accounts 14, a company's sites 25)
''' and the link list, against a fresh database (StartDatabase).
''' </summary>
Public Class ItemListTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this resets the connection string and the
    ''' logged user, globals the forms read when they load.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ''' <summary>
    ''' Makes active the row whose sKey column equals sValue. When several rows match, the last one
    ''' wins; with no match, the active row is left as it was.
    ''' </summary>
    Private Shared Sub Activate(ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sKey As String, ByVal sValue As String)
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grd.Rows
            If GetStringValue(oRow, sKey) = sValue Then grd.ActiveRow = oRow
        Next
    End Sub

    ' The chart of accounts lists active accounts only; choosing one gives its ID and number.
    <Fact>
    Public Sub ChartOfAccountsHandsBackTheChosenAccount()
        Dim oKonto As New FIN_KontoItem With {.BROJ = "1200", .NAZIV = "Kupci u zemlji", .GODINA = 2026, .ACTIVE = True}
        oKonto.InsertOrUpdate()
        ' Call is needed to run a method on a New expression as a statement. This account is
        ' inactive, so the list must leave it out.
        Call New FIN_KontoItem With {.BROJ = "1209", .NAZIV = "Stari kupci", .GODINA = 2026, .ACTIVE = False}.InsertOrUpdate()
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_ITEM_LIST(True, base_ITEM_LIST_TYPE.FIN_PlanKonta, False, 350, 0, 0, False)
            frm.Show()
            ' The account numbers shown are collected from the KNT_BROJ column of each grid row,
            ' right after Show.
            Dim lNumbers As List(Of String) = frm.grdItems.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) GetStringValue(r, "KNT_BROJ")).ToList()
            Assert.Contains("1200", lNumbers)
            Assert.DoesNotContain("1209", lNumbers)
            Activate(frm.grdItems, "KNT_BROJ", "1200")
            frm.ChoseItem()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            ' CHOSED_NAME carries the account number, not the account's name, and CHOSED_ID the ID
            ' that InsertOrUpdate filled in.
            Assert.Equal("1200", frm.CHOSED_NAME)
            Assert.Equal(oKonto.ID, frm.CHOSED_ID)
        End Using
                                    End Sub))
    End Sub

    ' A company's site list shows only that company's sites; the chosen row stays readable.
    <Fact>
    Public Sub SiteListShowsTheCompanysSites()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim iHead As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Centrala d.o.o."})
        ' The site names the head company through HEAD_COMPANY_ID. The third company has no head,
        ' so it is not a site of this company.
        Dim iSite As Integer = DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Centrala - Ispostava Split", .HEAD_COMPANY_ID = iHead, .ADDRES_STREET = "Obala 1", .ADDRESS_CITY = "Split"})
        DL.BASE_InsertOrUpdateCompany(New BASE_Company With {.CompanyName = "Druga d.o.o."})
        Assert.Empty(MessageBoxesOf(Sub()
        ' The list is opened with iHead as its last argument, and exactly one row must appear: the
        ' single site inserted above.
        Using frm As New frm_ITEM_LIST(True, 25, , 500, , iHead)
            frm.Show()
            Assert.Equal(1, frm.grdItems.Rows.Count)
            ' The only row is made active, so ChoseItem hands back the site's ID and its company
            ' name.
            frm.grdItems.ActiveRow = frm.grdItems.Rows(0)
            frm.ChoseItem()
            Assert.Equal(iSite, frm.CHOSED_ID)
            Assert.Equal("Centrala - Ispostava Split", frm.CHOSED_NAME)
            ' The active row can still be read for its other columns after the choice; here it is
            ' the city.
            Assert.Equal("Split", GetValueString(frm.grdItems.ActiveRow, "ADDRESS_CITY"))
        End Using
                                    End Sub))
    End Sub

    ' Without an active row nothing is chosen; an unknown list type is reported.
    <Fact>
    Public Sub NoRowOrUnknownListIsRefused()
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        ' No company is expected to have this ID, so the site list is empty and ChoseItem has no
        ' active row. DialogResult stays other than OK, and CHOSED_ID keeps 0.
        Using frm As New frm_ITEM_LIST(True, 25, , 500, , 999999)
            frm.Show()
            frm.ChoseItem()
            Assert.NotEqual(DialogResult.OK, frm.DialogResult)
            Assert.Equal(0, frm.CHOSED_ID)
        End Using
        ' An unknown list type must show a box when the form opens.
        Using frm As New frm_ITEM_LIST(True, 424242, False)
            frm.Show()
        End Using
                                                       End Sub)
        ' Two boxes in all, one for each refusal above.
        Assert.Equal(2, lShown.Count)
    End Sub

    ' The back office's databases list (13, with administration) stores a database typed in, refuses
    ' one without a connection string, and empties G_APP_BAZE so the reports load it again.
    <Fact>
    Public Sub DatabaseListAddsADatabase()
        ' G_APP_BAZE is first set to an empty table, so the Null at the end proves the save
        ' cleared it.
        G_APP_BAZE = New DataTable
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Using frm As New frm_ITEM_LIST(True, 13, True, 600, 0, 0, False)
            frm.Show()
            Find(Of Infragistics.Win.Misc.UltraButton)(frm, "btnAdd").PerformClick()
            Find(Of TextBox)(frm, "txtNaziv").Text = "Poslovnica Split"
            ' The first save has a name but no connection string and must be refused. The second
            ' save, with txtOpis holding the connection string, stores the database.
            Find(Of Infragistics.Win.Misc.UltraButton)(frm, "btnSaveItem").PerformClick()
            Find(Of TextBox)(frm, "txtOpis").Text = "Server=localhost;Database=split"
            Find(Of Infragistics.Win.Misc.UltraButton)(frm, "btnSaveItem").PerformClick()
            ' After the save, the new database is the active row.
            Assert.Equal("Poslovnica Split", GetStringValue(frm.grdItems.ActiveRow, "DB_NAZIV"))
        End Using
                                                       End Sub)
        ' Single: only the refused first save showed a box.
        Assert.Single(lShown)
        Assert.Null(G_APP_BAZE)
        ' DataTable.Select filters the stored rows by name. Exactly one row must match, and it
        ' must carry the typed connection string.
        Dim oRows() As DataRow = New DAL_DB_BASE_MODUL(G_ConString).APP_DATABASES_GetAll().Select("DB_NAZIV = 'Poslovnica Split'")
        Assert.Equal("Server=localhost;Database=split", CStr(Assert.Single(oRows)("DB_CONNECTION_STRING")))
    End Sub

    ' A link is added, edited and, unless marked undeletable, deleted.
    <Fact>
    Public Sub LinkListSavesAndDeletesLinks()
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Using frm As New frm_ALATI_LINK_LIST
            frm.Show()
            Dim grd = CType(frm.Controls.Find("grdItems", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            CType(frm.Controls.Find("btnAdd", True)(0), Infragistics.Win.Misc.UltraButton).PerformClick()
            frm.Controls.Find("txtNaziv", True)(0).Text = "Porezna"
            frm.Controls.Find("txtLink", True)(0).Text = "https://example.org/porezna"
            ' The link is saved with deletion not allowed.
            CType(frm.Controls.Find("cbCanDelete", True)(0), CheckBox).Checked = False
            frm.SaveLink()
            Assert.Equal(1, grd.Rows.Count)
            Assert.Equal("Porezna", GetStringValue(grd.ActiveRow, "LNK_NAZIV"))
            ' Delete on the undeletable link must keep the row. That refusal is the single box
            ' counted at the end.
            CType(frm.Controls.Find("btnDelete", True)(0), Infragistics.Win.Misc.UltraButton).PerformClick()
            Assert.Equal(1, grd.Rows.Count)
            frm.Controls.Find("txtNaziv", True)(0).Text = "Porezna uprava"
            CType(frm.Controls.Find("cbCanDelete", True)(0), CheckBox).Checked = True
            ' Saving again edits the same link: there is still one row, now with the new name.
            frm.SaveLink()
            Assert.Equal(1, grd.Rows.Count)
            Assert.Equal("Porezna uprava", GetStringValue(grd.ActiveRow, "LNK_NAZIV"))
        End Using
                                                       End Sub)
        Assert.Single(lShown)
        ' The database holds exactly one link, so the second save updated the row instead of
        ' adding a new one.
        Assert.Equal(1, New DAL_DB_LINK(G_ConString).LINKOVI_GetAll().Rows.Count)
    End Sub

End Class

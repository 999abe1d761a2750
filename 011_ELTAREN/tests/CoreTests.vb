''' <summary>
''' ELTAREN core: a code list of frm_ITEM_LIST (12, cost centres) maintained through its editor
''' frm_MJESTO_TROSKA against the SQL stand-in: items are added through the list's "Dodaj" and edited
''' on the card, an empty name and a code already in use are refused, the list shows them (option 1:
''' profit centres only) and reloads after a delete.
''' </summary>
Public Class CoreTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
    End Sub

    ''' <summary>Fills the cost centre card and saves; returns whether it was saved.</summary>
    Private Shared Function SaveCard(ByVal oItem As RM_MjestoTroska, ByVal sNaziv As String, ByVal sSifra As String, ByVal bProfitni As Boolean) As Boolean
        Using frm As New frm_MJESTO_TROSKA(12, "Naziv:", "Šifra:")
            If oItem Is Nothing Then frm.SetMode(3) Else frm.LoadData(oItem)
            frm.Show()
            C(frm, "txtNaziv").Text = sNaziv
            C(frm, "txtSifra").Text = sSifra
            CType(C(frm, "chkProfitni"), CheckBox).Checked = bProfitni
            CType(C(frm, "btnSave"), Button).PerformClick()
            Return frm.ISChanged
        End Using
    End Function

    Private Shared Function Rows(ByVal frm As frm_ITEM_LIST) As Integer
        Return CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).Rows.GetFilteredInNonGroupByRows.Length
    End Function

    ' The list's own reload button; returns the rows the list shows.
    Private Shared Function ListRows(ByVal iOption As Integer) As Integer
        Using frm As New frm_ITEM_LIST(True, 12, True, 550, iOption)
            frm.Show()
            CType(C(frm, "btnRefresh"), Button).PerformClick()
            Return Rows(frm)
        End Using
    End Function

    ' The list's "Dodaj": the card it opens is filled and saved; returns the rows the list shows then.
    Private Shared Function AddThroughList(ByVal sNaziv As String, ByVal sSifra As String, ByVal bProfitni As Boolean) As Integer
        Using frm As New frm_ITEM_LIST(True, 12, True), oTimer As New Timer With {.Interval = 100}
            frm.Show()
            AddHandler oTimer.Tick, Sub()
                                        For Each f As frm_MJESTO_TROSKA In Application.OpenForms.OfType(Of frm_MJESTO_TROSKA)().ToList()
                                            oTimer.Stop()
                                            C(f, "txtNaziv").Text = sNaziv
                                            C(f, "txtSifra").Text = sSifra
                                            CType(C(f, "chkProfitni"), CheckBox).Checked = bProfitni
                                            CType(C(f, "btnSave"), Button).PerformClick()
                                        Next
                                    End Sub
            oTimer.Start()
            CType(C(frm, "btnAdd"), Button).PerformClick()
            Return Rows(frm)
        End Using
    End Function

    <Fact>
    Public Sub CostCentreListAddsEditsDeletesAndRefusesMistakes()
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Assert.False(SaveCard(Nothing, "", "U1", False))
                Assert.Equal(1, AddThroughList("Uprava", "U1", False))
                Assert.False(SaveCard(Nothing, "Prodaja", "u1", True))
                Assert.Equal(2, AddThroughList("Prodaja", "P1", True))
                Assert.Equal(1, ListRows(1))
            End Sub)
        Assert.Equal(New String() {"Info", "Info"}, lShown.ToArray())
        Dim dt As DataTable = New DAL_DB_SKLADISTA(G_ConString).MJESTA_TROSKA_GetAll()
        Dim iUprava As Integer = CInt(dt.Select("MT_SIFRA_VANJSKA = 'U1'")(0)("MT_ID"))
        Dim iProdaja As Integer = CInt(dt.Select("MT_SIFRA_VANJSKA = 'P1'")(0)("MT_ID"))
        MessageBoxesOf(Sub() Assert.True(SaveCard(New RM_MjestoTroska(iUprava), "Uprava i računovodstvo", "U1", False)))
        Dim oRead As New RM_MjestoTroska(iUprava)
        Assert.Equal("Uprava i računovodstvo", oRead.NAZIV)
        Assert.False(oRead.IS_PROFITNI_CENTAR)
        Assert.True(New RM_MjestoTroska(iProdaja).IS_PROFITNI_CENTAR)
        oRead.Delete()
        MessageBoxesOf(Sub() Assert.Equal(1, ListRows(0)))
    End Sub
End Class

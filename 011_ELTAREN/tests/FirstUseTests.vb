Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A first use on a fresh database made from SQL_DATA: the pickers the first jobs stop at offer the
''' seeded rows, and a resource of the hotel window's list is edited on its card.
''' </summary>
Public Class FirstUseTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        ' (a box here, as "Nije postavljena firma!" without an own company, would wait for a click)
        MessagesOf(Sub() G_Postavke_DB = New BASE_Postavke_System)
        G_Postavke_LOCAL = New BASE_Postavke_Local
        ' lists the pickers keep once loaded (another test's database may have filled them)
        G_SKLADISTA = Nothing
        G_SO_Status = Nothing
        DRATATO.mod_Global.G_PAYMENT_TYPES = Nothing
    End Sub

    Private Shared Function Rows(ByVal frm As Form, Optional ByVal sGrid As String = "grdItems") As List(Of UltraGridRow)
        frm.Show()
        Dim l As List(Of UltraGridRow) = Ctl(Of UltraGrid)(frm, sGrid).Rows.Cast(Of UltraGridRow).ToList()
        frm.Close()
        frm.Dispose()
        Return l
    End Function

    ' Payment types with their fiscal signs (bill), order statuses (sales and purchase order), a wholesale and a
    ' retail warehouse, a membership type, resources and reservation statuses, a service order type and status, an
    ' operation status (the operation card's picker).
    <Fact>
    Public Sub ThePickersOfTheFirstJobsOfferRows()
        Assert.Empty(MessagesOf(
            Sub()
                Assert.Equal({"G", "K", "T"}, Rows(New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)).Select(Function(r) CStr(r.Cells("PTF_OZNAKA").Value)).OrderBy(Function(s) s).ToArray())
                Dim lStatus As List(Of UltraGridRow) = Rows(New frm_FIN_SellerOrderStatusLista(True, True))
                Assert.Contains(lStatus, Function(r) Not CBool(r.Cells("SOS_IS_FINAL").Value))
                Assert.Contains(lStatus, Function(r) CBool(r.Cells("SOS_IS_FINAL").Value))
                Assert.NotEmpty(Rows(New frm_RM_SkladisteLista(True, frm_RM_SkladisteLista.TIP_ROBNO)))
                Assert.NotEmpty(Rows(New frm_RM_SkladisteLista(True, frm_RM_SkladisteLista.TIP_MALOPRODAJA)))
                Assert.NotEmpty(Rows(New frm_MEM_ClanarinaTipLista(True), "grdImputs"))
                Assert.NotEmpty(Rows(New frm_ResourceLista(True, 0, 0, "")))
                Assert.NotEmpty(Rows(New frm_RezervacijaItemStatusLista(True)))
                Assert.NotEmpty(Rows(New frm_SER_VrstaLista_ORG(True, False)))
                Assert.NotEmpty(Rows(New frm_SER_StatusLista(True, False, True)))
                Assert.NotEmpty(Rows(New frm_SER_StatusLista(True, True, True)))
            End Sub))
    End Sub

    ' A double click on a row of the resource list (not a picker) opens the resource's card; the name saved there is
    ' what the list shows afterwards.
    <Fact>
    Public Sub ResourceListOpensTheCardOfARow()
        Dim oTip As New RES_Rerource_Type With {.NAZIV = "Apartman " & Tag(), .CLASS_ID = 2}
        oTip.Insert()
        Dim sOld As String = "Apartman A " & Tag(), sNew As String = "Apartman B " & Tag()
        Dim oRes As New RES_Resource With {.NAZIV = sOld, .TIP_ID = oTip.ID, .IsActive = True}
        oRes.Insert()
        Using frm As New frm_ResourceLista(False, 0, 0, "")
            frm.Show()
            Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdItems")
            grd.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("RES_NAZIV").Value) = sOld).Activate()
            Assert.Equal({"Spremljeno!"}, MessagesOf(Sub() Assert.Equal(1, WhileOpen(Of frm_Resource)(
                Sub(f)
                    C(f, "txtNaziv").Text = sNew
                    CType(C(f, "btnSave"), Button).PerformClick()
                    f.Close()
                End Sub,
                Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {EventArgs.Empty})))).ToArray())
            Assert.Contains(grd.Rows.Cast(Of UltraGridRow), Function(r) CStr(r.Cells("RES_NAZIV").Value) = sNew)
        End Using
    End Sub

    ' A quantity typed into a line of a new bill (3 of an article) is kept: a fresh database's quantity cap
    ' (DB_SETTINGS.FIN_MAX_COUNT, which only the super-administrator's screen sets) lets it through.
    <Fact>
    Public Sub ABillLineKeepsATypedQuantity()
        Dim oArt As New FIN_Artical With {.NAZIV = "Vijak " & Tag(), .SIFRA = "F-" & Tag(), .MJERA = "kom", .TAXES_ID = 1, .PRICE = 10,
                                          .MPC = 12.5, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        oArt.Insert()
        Dim dCount As Double = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_FIN_Bill_MP
                    frm.Show()
                    frm.SetMode(3)
                    frm.AddArticle(oArt.ArticleID, 1)
                    Dim g As DataGridView = Ctl(Of UltraGrid)(frm, "grdStavke").Controls.OfType(Of DataGridView).First()
                    g.CurrentCell = g.Rows(0).Cells("QUANTITY")
                    Assert.True(g.BeginEdit(True))
                    g.EditingControl.Text = "3"
                    g.EndEdit()
                    Application.DoEvents()
                    dCount = CDbl(Ctl(Of UltraGrid)(frm, "grdStavke").Rows(0).Cells("QUANTITY").Value)
                End Using
            End Sub)
        Assert.DoesNotContain(lShown, Function(s) s.StartsWith("Nedozvoljena količina!"))
        Assert.Equal(3.0, dCount)
    End Sub

End Class

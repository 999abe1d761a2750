Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Entry screens as a user fills them, where the grid and editor controls carry the input: the goods receipt's
''' dependent-cost grid.
''' </summary>
Public Class EntryFormsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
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

End Class

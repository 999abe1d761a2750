Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' A first use on a database made from SQL_DATA: the start loads the seeded own company, and the partner
''' card fills a typed town's post code and country from the seeded towns, as the user card does.
''' </summary>
Public Class FirstUseTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    ' The settings name the own company (no "Nije postavljena firma!" box); on a new partner's card, leaving the town
    ' "Split" fills 21000 and Hrvatska.
    <Fact>
    Public Sub StartLoadsTheOwnCompanyAndThePartnerCardFillsThePostCode()
        Assert.Empty(MessageBoxesOf(
            Sub()
                Assert.True(LoadPostavkeDB())
                Assert.True(G_Postavke_DB.COMPANY_ID > 0)
                Assert.Equal(G_Postavke_DB.COMPANY_ID, CInt(G_Postavke_DB.COMPANY.Company_ID))
                Using frm As New frm_BASE_Company_FOOL(False)
                    frm.Show()
                    frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
                    Dim cmbTown As UltraComboEditor = Find(Of UltraComboEditor)(frm, "cmbTown")
                    cmbTown.Text = "Split"
                    GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cmbTown, {EventArgs.Empty})
                    Assert.Equal("21000", Find(Of UltraComboEditor)(frm, "cmbZIP").Text)
                    Assert.Equal("Hrvatska", Find(Of UltraComboEditor)(frm, "cmbState").Text)
                End Using
            End Sub))
    End Sub

End Class

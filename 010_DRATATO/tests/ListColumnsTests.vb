Imports System.Windows.Forms

''' <summary>
''' The partner list as a user works it: the columns its layout shows share the grid's width, also
''' after Osvježi binds the reloaded partners again.
''' </summary>
Public Class ListColumnsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        Assert.Empty(MessageBoxesOf(Sub() LoadPostavkeDB()))
    End Sub

    <Fact>
    Public Sub ColumnsFillTheListAfterRefresh()
        Using frm As New frm_BASE_CompanyList(0, False)
            frm.Show()
            Find(Of Button)(frm, "btnRefresh").PerformClick()
            Application.DoEvents()
            Dim g As DataGridView = frm.grdItems.Controls.OfType(Of DataGridView)().First()
            Dim lShown As List(Of DataGridViewColumn) = g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).ToList()
            Assert.Equal(7, lShown.Count)
            Assert.True(lShown.Sum(Function(c) c.Width) > g.ClientSize.Width * 0.9, String.Join(", ", lShown.Select(Function(c) c.HeaderText & " " & c.Width)))
            ' Naziv (250) stays the widest, Pošt. broj (70) the narrowest.
            Assert.Equal("Naziv", lShown.OrderByDescending(Function(c) c.Width).First().HeaderText)
            Assert.Equal("Pošt. broj", lShown.OrderBy(Function(c) c.Width).First().HeaderText)
        End Using
    End Sub
End Class

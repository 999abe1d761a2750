''' <summary>
''' Resources (rooms, devices) through ELTAREN's resource card (frm_Resource) against the SQL stand-in: a
''' resource is entered on the card of its type and stored, a resource without a name is refused.
''' </summary>
Public Class ResourceTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
    End Sub

    ' Two rooms of a new type are saved from the card with their location, capacity and description;
    ' an empty name is refused and stores nothing.
    <Fact>
    Public Sub ResourceCardStoresResourcesAndRefusesAnEmptyName()
        Dim oTip As New RES_Rerource_Type With {.NAZIV = "Soba " & Guid.NewGuid().ToString("N").Substring(0, 6), .CLASS_ID = 2}
        oTip.Insert()
        Dim oLokacija As New REZ_ResourceLokacije With {.NAZIV = "Prizemlje"}
        oLokacija.Insert()
        Dim iLokacija As Integer = oLokacija.ID
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                For Each sNaziv As String In New String() {"", "Soba 101", "Soba 102"}
                    Using frm As New frm_Resource(oTip.ID, oTip.NAZIV)
                        frm.Show()
                        C(frm, "txtNaziv").Text = sNaziv
                        CType(C(frm, "cmbLocation"), ComboBox).SelectedValue = iLokacija
                        CType(C(frm, "neNumeric"), NumericUpDown).Value = 2
                        C(frm, "txtOpis").Text = "Pogled na more"
                        CType(C(frm, "btnSave"), Button).PerformClick()
                        Assert.Equal(sNaziv <> "", frm.ISChanged)
                    End Using
                Next
            End Sub)
        Assert.Equal(New String() {"Info", "Info", "Info"}, lShown.ToArray())
        Dim dt As DataTable = New DAL_DB_RESOURCE(G_ConString).BASE_RESOURCES_GetAll()
        Dim oRows = dt.Select("RES_TIP_ID = " & oTip.ID, "RES_NAZIV")
        Assert.Equal(2, oRows.Length)
        Assert.Equal("Soba 101", oRows(0)("RES_NAZIV"))
        Assert.Equal(iLokacija, CInt(oRows(1)("RES_RL_ID")))
        Assert.Equal(2D, CDec(oRows(1)("RES_NUMERIC")))
        Assert.Equal("Pogled na more", oRows(1)("RES_OPIS"))

        ' The floor plan (frm_LocationsResources_GRAFICS) draws each room, and labels a room's button with its
        ' description (RES_OPIS), not its name.
        Dim sLabel As String = Nothing
        lShown = MessageBoxesOf(
            Sub()
                Using frm As New frm_LocationsResources_GRAFICS(False)
                    sLabel = C(frm, "MyButton_Soba 102").Text
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("Pogled na more", sLabel)
    End Sub
End Class

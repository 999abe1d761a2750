' Drives the free-resource search and the reservation guest card end to end against the test
' database. The constructor fills the shared globals (connection string, logged user, settings)
' that the forms read, so it must run before any form is built. The test seeds a uniquely named
' resource type with two resources, books the first for two days, and inserts a contact straight
' through SQL. It then runs both forms inside MessageBoxesOf, which collects their message boxes,
' and checks the returned reservation and the guest row reloaded by its ID.
Imports System.Data.SqlClient

''' <summary>
''' Reservations through ELTAREN's own code against the SQL stand-in: the free resource search
''' (frm_REZ_FIND_FREE) leaves out a resource reserved in the period and gives the chosen one as a new
''' reservation; a guest is added to a reservation on the guest card (frm_REZ_RezervacijaContact), a guest
''' without a contact is refused.
''' </summary>
Public Class ReservationTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
    End Sub

    <Fact>
    Public Sub FreeResourceSearchAndGuestOfAReservation()
        ' The random suffix keeps the type unique, so the RES_TIP_ID filters below see only this
        ' test's two resources.
        Dim oTip As New RES_Rerource_Type With {.NAZIV = "Apartman " & Guid.NewGuid().ToString("N").Substring(0, 6), .CLASS_ID = 2}
        oTip.Insert()
        Dim oDAL As New DAL_DB_RESOURCE(G_ConString)
        For Each sNaziv As String In New String() {"A1", "A2"}
            Call New RES_Resource With {.NAZIV = sNaziv, .TIP_ID = oTip.ID, .IsActive = True}.Insert()
        Next
        ' Sorted by RES_NAZIV, so oRes(0) is A1; the booking below blocks A1 and leaves A2 free.
        Dim oRes As DataRow() = oDAL.BASE_RESOURCES_GetAll().Select("RES_TIP_ID = " & oTip.ID, "RES_NAZIV")
        ' Example: today at 00:00 plus 30 days, at 14:00; the booking ends two days later at
        ' 14:00.
        Dim datStart As Date = Now.Date.AddDays(30).AddHours(14)
        Dim oRez As New REZ_ResoutceRezervacija With {.RESOURCE_ID = CInt(oRes(0)("RES_ID")), .DATUM_START = datStart, .DATUM_STOP = datStart.AddDays(2),
            .NASLOV = "Obitelj Horvat", .KOR_ID_KREIRAO = 1, .KOR_ID_DODJELJEN = 1}
        oRez.Insert()
        Assert.True(oRez.ID > 0)

        Dim gContact As Guid = Guid.NewGuid()
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, 'Ivan', 'Horvat')", oConn)
                oCmd.Parameters.AddWithValue("@p0", gContact)
                oCmd.ExecuteNonQuery()
            End Using
        End Using

        Dim oNew As REZ_ResoutceRezervacija = Nothing
        Dim iGuest As Integer
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                ' This window starts one day after datStart and lasts two hours, so it lies inside
                ' A1's booking. Only A2 stays free, which gives the single grid row.
                Dim oFilter As New BASE_FILTER With {.DateFrom = datStart.AddDays(1), .DateTo = datStart.AddDays(1).AddHours(2)}
                oFilter.TIP_ID = oTip.ID
                Using frm As New frm_REZ_FIND_FREE(oFilter, False)
                    frm.Show()
                    Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid)
                    Assert.Equal(1, grd.Rows.Count)
                    CType(C(frm, "btnOK"), Button).PerformClick()
                    oNew = frm.M_REZERVACIJA
                End Using
                Using frm As New frm_REZ_RezervacijaContact(Nothing, oRez)
                    frm.Show()
                    ' This first save has no contact, so it must be refused and leave bIsChanged
                    ' False.
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.False(frm.bIsChanged)
                    frm.m_ContRez.CONTACT_ID = gContact
                    C(frm, "txtIspravaBroj").Text = "123456789"
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.True(frm.bIsChanged)
                    iGuest = frm.m_ContRez.ID
                End Using
            End Sub)
        ' Exactly one Info box is expected across both forms; any other message fails the test.
        Assert.Equal(New String() {"Info"}, lShown.ToArray())
        Assert.Equal("A2", oNew.RESOURCE_NAZIV)
        Assert.Equal(datStart.AddDays(1), oNew.DATUM_START)
        Dim oGuest As New REZ_ContactItem(iGuest)
        Assert.Equal(oRez.ID, oGuest.REZERVATION_ID)
        Assert.Equal("Ivan Horvat", oGuest.CONTACT)
        Assert.Equal("123456789", oGuest.ISPRAVA_BROJ)
        ' The start date and resource come from oRez, not from the search result, so they are
        ' datStart and A1.
        Assert.Equal(datStart, oGuest.DATE_START)
        Assert.Equal("A1", oGuest.RESURS)
    End Sub
End Class

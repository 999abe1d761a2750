Imports System.Data.SqlClient

''' <summary>
''' Membership charges through ELTAREN's own code against the SQL stand-in: the automatic charges
''' (frm_MEM_ZaduzenjaAutomatic) charge every active card for the month with the
''' card's or the type's amount; run again for the same month they charge nobody twice.
''' </summary>
Public Class MembershipTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
    End Sub

    <Fact>
    Public Sub AutomaticChargesChargeEachActiveCardOncePerMonth()
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Mjesečna " & Guid.NewGuid().ToString("N").Substring(0, 6), .IZNOS = 30}
        oTip.Insert()
        Dim lCards As New List(Of MEM_MembershipCard)
        For Each o In New Object() {New Object() {"Ana", 0.0, True}, New Object() {"Marko", 25.0, True}, New Object() {"Iva", 0.0, False}}
            Dim gContact As Guid = Guid.NewGuid()
            Using oConn As New SqlConnection(G_ConString)
                oConn.Open()
                Using oCmd As New SqlCommand("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, @p1, 'Član')", oConn)
                    oCmd.Parameters.AddWithValue("@p0", gContact)
                    oCmd.Parameters.AddWithValue("@p1", o(0))
                    oCmd.ExecuteNonQuery()
                End Using
            End Using
            Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = oTip.ID, .IDENTIFICATION = CStr(o(0)).ToUpper & oTip.ID,
                .IZNOS = CDbl(o(1)), .IS_ACTIVE = CBool(o(2)), .DATE_VALIDITY = Now.Date.AddYears(1), .DATE_STARTED = Now.Date}
            oCard.Insert()
            lCards.Add(oCard)
        Next
        Dim iCreated(1) As Integer
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                For iRun As Integer = 0 To 1
                    Using frm As New frm_MEM_ZaduzenjaAutomatic
                        frm.Show()
                        CType(C(frm, "dtMonth"), DateTimePicker).Value = New Date(2026, 3, 1)
                        CType(C(frm, "btnFind"), Button).PerformClick()
                        Assert.Equal(2, CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid).Rows.Count)
                        CType(C(frm, "btnOK"), Button).PerformClick()
                        iCreated(iRun) = frm.CREATED_COUNT
                    End Using
                Next
            End Sub)
        Assert.Equal(New Integer() {2, 0}, iCreated)
        Assert.Equal(New String() {"Info", "Info"}, lShown.ToArray())
        Dim oDAL As New DAL_DB_CLANARINE(G_ConString)
        Dim dt As DataTable = oDAL.MEM_ZADUZENJA_GetFILTER(New BASE_FILTER With {.CLANARINA_TIP_ID = oTip.ID})
        Assert.Equal(2, dt.Rows.Count)
        Dim oAna As DataRow = dt.Select("ZAD_MEM_ID = " & lCards(0).ID)(0)
        Assert.Equal(30D, CDec(oAna("ZAD_IZNOS")))
        Assert.Equal(New Date(2026, 3, 1), CDate(oAna("ZAD_DATE_PERIOD_START")))
        Assert.Equal(New Date(2026, 3, 31), CDate(oAna("ZAD_DATE_PERIOD_STOP")))
        Assert.Equal(25D, CDec(dt.Select("ZAD_MEM_ID = " & lCards(1).ID)(0)("ZAD_IZNOS")))
    End Sub
End Class

''' <summary>
''' Records (evidencije) through ELTAREN's screens against the SQL stand-in: the list of the records kept on a
''' user (frm_ITEM_LIST type 23, EVID_EVIDENCIJE_Get_By_Filter) adds items through the record card
''' (frm_EVIDENCIJA_CL2_OBJEKT), opens one to change it, and refuses a change to somebody without the right.
''' </summary>
Public Class RecordsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
    End Sub

    Private Shared Function Grid(ByVal frm As Form) As Infragistics.Win.UltraWinGrid.UltraGrid
        Return CType(C(frm, "grdItems"), Infragistics.Win.UltraWinGrid.UltraGrid)
    End Function

    ' Two records are added to the user's list from the card, the second is opened from the list and changed;
    ' the list of somebody who may only look refuses a new record.
    <Fact>
    Public Sub UsersRecordListAddsAndChangesItsItemsAndRefusesThemWithoutTheRight()
        Dim oKind As New cls_EVIDENCIJA_VRSTA With {.NAZIV = "Zaštita na radu " & Guid.NewGuid().ToString("N").Substring(0, 4), .TIP_ID = 2, .PERIOD_COUNT_DANA = 730}
        oKind.Insert()
        Assert.True(oKind.ID > 0)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 23, True, 550, 0, 1, False, True)
                    frm.Show()
                    Dim iBefore As Integer = Grid(frm).Rows.Count
                    For Each sOpis As String In {"Osposobljavanje", "Prva pomoć"}
                        Dim s As String = sOpis
                        Assert.Equal(1, WhileOpen(Of frm_EVIDENCIJA_CL2_OBJEKT)(Sub(f)
                                                                                    f.m_EVIDENCIJA.EV_ID = oKind.ID
                                                                                    C(f, "txtOpis").Text = s
                                                                                    C(f, "txtBrojCertifikata").Text = "ZNR-" & s.Length
                                                                                    Press(f, "btnSave")
                                                                                End Sub, Sub() Press(frm, "btnAdd")))
                    Next
                    Assert.Equal(iBefore + 2, Grid(frm).Rows.Count)
                    ' The list selects the new record; it opens on its card and is changed there.
                    Dim iID As Integer = CInt(Grid(frm).ActiveRow.Cells("EVID_ID").Value)
                    Assert.Equal("Prva pomoć", New cls_EVIDENCIJA(iID).OPIS)
                    Dim sShownOpis As String = ""
                    Assert.Equal(1, WhileOpen(Of frm_EVIDENCIJA_CL2_OBJEKT)(Sub(f)
                                                                                sShownOpis = C(f, "txtOpis").Text
                                                                                C(f, "txtOpis").Text = "Prva pomoć, obnova"
                                                                                CType(C(f, "chkIsOk"), CheckBox).Checked = False
                                                                                Press(f, "btnSave")
                                                                            End Sub, Sub() Press(frm, "btnDetail")))
                    Assert.Equal("Prva pomoć", sShownOpis)
                    Assert.Equal(iBefore + 2, Grid(frm).Rows.Count)
                End Using
            End Sub)
        Assert.Empty(lShown)

        Dim dt As DataTable = New DAL_DB_SERVIS(G_ConString).EVIDENCIJE_GetByFilter(New BASE_FILTER With {.USER_ASSIGNED_ID = 1, .VRSTA_ID = oKind.ID})
        Dim oRows = dt.Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("EVID_ID"))).ToArray()
        Assert.Equal(2, oRows.Length)
        Assert.Equal("Osposobljavanje", oRows(0)("EVID_OPIS"))
        Assert.Equal("ZNR-15", oRows(0)("EVID_BROJ_CERTIFIKATA"))
        Assert.Equal("Prva pomoć, obnova", oRows(1)("EVID_OPIS"))
        Assert.False(CBool(oRows(1)("EVID_IS_OK")))
        Assert.Equal(oKind.NAZIV, oRows(1)("EV_NAZIV"))

        ' Without the right to administrate the list only shows: a new record is refused and no card opens.
        Dim iCards As Integer = -1
        lShown = MessageBoxesOf(Sub()
                                    Using frm As New frm_ITEM_LIST(False, 23, True, 550, 0, 1, False, False)
                                        frm.Show()
                                        Assert.Equal(2, Grid(frm).Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Count(Function(r) CInt(r.Cells("EVID_EV_ID").Value) = oKind.ID))
                                        iCards = WhileOpen(Of frm_EVIDENCIJA_CL2_OBJEKT)(Sub(f) f.Close(), Sub() Press(frm, "btnAdd"))
                                    End Using
                                End Sub)
        Assert.Equal(0, iCards)
        Assert.Equal({"Info"}, lShown.ToArray())
        Assert.Equal(2, New DAL_DB_SERVIS(G_ConString).EVIDENCIJE_GetByFilter(New BASE_FILTER With {.USER_ASSIGNED_ID = 1, .VRSTA_ID = oKind.ID}).Rows.Count)
    End Sub

End Class

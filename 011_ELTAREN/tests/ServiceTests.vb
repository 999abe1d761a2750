''' <summary>
''' Service area jobs through ELTAREN's own forms against a fresh database (StartDatabase): records (evidencije) —
''' a kind of record and records on a user, saved by their cards. Each form runs inside MessageBoxesOf (ShownBoxes).
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
    End Sub

    Private Shared Function C(ByVal frm As Form, ByVal sName As String) As Object
        Return frm.Controls.Find(sName, True)(0)
    End Function

    ' A kind of record is made under type 2; two records on the user are saved with it (numbered in turn), a record
    ' without a kind is refused.
    <Fact>
    Public Sub RecordKindAndRecordsOnAUser_SavedByTheirCards()
        Dim oKind As cls_EVIDENCIJA_VRSTA = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_EVIDENCIJE_VRSTE(2)
            frm.Show()
            frm.SetMode(3)
            C(frm, "txtNaziv").Text = "Liječnički pregled"
            C(frm, "txtPeriod").Text = "365"
            C(frm, "btnSave").PerformClick()
            Assert.True(frm.ISChanged)
            oKind = frm.m_VrstaEvidencije
        End Using
                                    End Sub))
        Assert.True(oKind.ID > 0)
        Assert.Equal(365, New cls_EVIDENCIJA_VRSTA(oKind.ID).PERIOD_COUNT_DANA)

        Dim lIDs As New List(Of Integer)
        For Each sOpis As String In {"Pregled vida", "Pregled sluha"}
            Dim lShown As List(Of String) = MessageBoxesOf(Sub()
            Using frm As New frm_EVIDENCIJA_CL2_OBJEKT(New BASE_User(1), Nothing, Nothing)
                frm.Show()
                C(frm, "btnSave").PerformClick()
                Assert.False(frm.ISChanged)
                frm.m_EVIDENCIJA.EV_ID = oKind.ID
                C(frm, "txtOpis").Text = sOpis
                C(frm, "txtBrojCertifikata").Text = "C-" & sOpis.Length
                C(frm, "btnSave").PerformClick()
                Assert.True(frm.ISChanged)
                lIDs.Add(frm.m_EVIDENCIJA.ID)
            End Using
                                                           End Sub)
            Assert.Equal({"Info"}, lShown)
        Next
        Dim oFirst As New cls_EVIDENCIJA(lIDs(0))
        Dim oSecond As New cls_EVIDENCIJA(lIDs(1))
        Assert.Equal("Pregled vida", oFirst.OPIS)
        Assert.Equal(1, oFirst.USER_ID_OBJ)
        Assert.Equal("Liječnički pregled", oFirst.EVIDENCIJA_VRSTA)
        Assert.Equal(2, oFirst.CLASS_ID)
        Assert.Equal(oFirst.BROJ + 1, oSecond.BROJ)
        Assert.Equal("Pregled sluha", oSecond.OPIS)
    End Sub
End Class

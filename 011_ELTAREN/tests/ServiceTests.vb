Imports System.Data.SqlClient

''' <summary>
''' Service area jobs through ELTAREN's own forms against a fresh database (StartDatabase): records (evidencije) —
''' a kind of record and records on a user, saved by their cards; an operations work order saved by its card.
''' Each form runs inside MessageBoxesOf (ShownBoxes).
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    Private Shared Function C(ByVal frm As Form, ByVal sName As String) As Object
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Function Exec(ByVal sSql As String) As Object
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                Return oCmd.ExecuteScalar()
            End Using
        End Using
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

    ' The operations work order: Save refuses an order without a subject, then stores it with partner, kind, status
    ' and worker; Close closes the card.
    <Fact>
    Public Sub OperationsWorkOrder_SaveRefusesMissingSubjectThenStores()
        Dim iComp As Integer = CInt(Exec("INSERT INTO COMPANY (CompanyName) VALUES ('Stolarija d.o.o.'); SELECT LAST_INSERT_ID()"))
        Dim iVrsta As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES ('Proizvodnja'); SELECT LAST_INSERT_ID()"))
        Dim iStatus As Integer = CInt(Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES ('Otvoren'); SELECT LAST_INSERT_ID()"))
        Dim bOK As Boolean
        Assert.Empty(MessageBoxesOf(Sub() bOK = LoadPostavkeDB()))
        ' The fiscal settings that the program loads at start (Load_Postavke_FINANCE); SetData reads them.
        Dim oFiskal As cls_settings_fiskalizacija = varConfig_FISKALIZACIJA
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
        Dim iID As Integer
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Dim frm As New frm_SER_ServisniNalog_OPERACIJE
        frm.Show()
        frm.SetMode(3)
        C(frm, "btnSave").PerformClick()
        Assert.False(frm.ISChanged)
        frm.m_Nalog.COMPANY_ID = iComp
        frm.m_Nalog.VRSTA_ID = iVrsta
        frm.m_Nalog.STATUS_ID = iStatus
        frm.m_Nalog.USR_ID_ODRADIO = 1
        C(frm, "txtPredmetServisa").Text = "Izrada stolova"
        C(frm, "btnSave").PerformClick()
        Assert.True(frm.ISChanged)
        iID = frm.m_Nalog.ID
        C(frm, "btnClose").PerformClick()
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
                                                       End Sub)
        varConfig_FISKALIZACIJA = oFiskal
        Assert.Equal({"Info"}, lShown)
        Assert.True(iID > 0)
        Assert.Equal(iComp, New SER_Nalog(iID).COMPANY_ID)
    End Sub

    ' A user who is an employee, opened on the service module's user card, shows as one: the box that the card's edit
    ' saves is ticked.
    <Fact>
    Public Sub UserCard_ShowsAnEmployeeAsOne()
        Dim iUser As Integer = CInt(Exec("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN, USER_ACTIVE, USR_IS_ACTIVE, USR_IS_EMPLOYEE) VALUES ('zap" & Tag() & "', 'x', 'Ana', 'Anić', 0, 1, 1, 1); SELECT LAST_INSERT_ID()"))
        Dim bTicked As Boolean
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_SER_EQ_User
            frm.Show()
            frm.LoadData(New BASE_User(iUser))
            bTicked = CType(C(frm, "cbUSR_IS_EMPLOYEE"), CheckBox).Checked
        End Using
                                    End Sub))
        Assert.True(bTicked)
    End Sub

    ' A user's card on the service module, edited and saved, stores what was typed: the work phone is in the database
    ' and the card shows no message.
    <Fact>
    Public Sub UserCard_SavesAnEdit()
        Dim iOcp As Integer = CInt(Exec("INSERT INTO OCUPATIONS (OCP_NAME) VALUES ('Serviser'); SELECT LAST_INSERT_ID()"))
        Dim iOU As Integer = CInt(Exec("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES ('Radiona'); SELECT LAST_INSERT_ID()"))
        Dim iUser As Integer = CInt(Exec("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN, USER_ACTIVE, USR_IS_ACTIVE, USR_OCP_ID, USR_OU_ID) VALUES ('ser" & Tag() & "', 'x', 'Ivo', 'Ivić', 0, 1, 1, " & iOcp & ", " & iOU & "); SELECT LAST_INSERT_ID()"))
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_SER_EQ_User
            frm.Show()
            frm.LoadData(New BASE_User(iUser))
            frm.SetMode(1)
            C(frm, "txtTelBuss").Text = "01 2345 678"
            C(frm, "btnSave").PerformClick()
        End Using
                                    End Sub))
        Assert.Equal("01 2345 678", CStr(Exec("SELECT PHONE_WORK FROM USERS WHERE USR_ID = " & iUser)))
    End Sub

    ' Cancel on a user's card in edit reloads the stored user: the typed work phone is gone and no message shows.
    <Fact>
    Public Sub UserCard_CancelOfAnEditReloadsTheUser()
        Dim iUser As Integer = CInt(Exec("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN, USER_ACTIVE, USR_IS_ACTIVE, PHONE_WORK) VALUES ('odu" & Tag() & "', 'x', 'Eva', 'Ević', 0, 1, 1, '01 111 222'); SELECT LAST_INSERT_ID()"))
        Dim sPhone As String = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_SER_EQ_User
            frm.Show()
            frm.LoadData(New BASE_User(iUser))
            frm.SetMode(1)
            C(frm, "txtTelBuss").Text = "01 999 999"
            C(frm, "btnCancel").PerformClick()
            sPhone = C(frm, "txtTelBuss").Text
        End Using
                                    End Sub))
        Assert.Equal("01 111 222", sPhone)
    End Sub
End Class

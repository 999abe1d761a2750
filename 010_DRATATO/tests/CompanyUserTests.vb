' Saves business partners, users, payment types and record-type rights through DAL_DB_BASE_MODUL
' or raw SQL. It then reloads them with the classes' id constructors to check that each field
' survived the round trip. Names get random suffixes because all tests of the class share one
' database, where a repeated company name is refused. The constructor points the globals at that
' database and logs in user 1, and the login test puts that user back after replacing it.
Imports System.Data.SqlClient

''' <summary>
''' Business partners and users against a fresh database (StartDatabase), through the project's
''' own classes: BASE_Company / BASE_User load, DAL_DB_BASE_MODUL saves, BASE_LOGIN logs in.
''' </summary>
Public Class CompanyUserTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        ' This is set before G_Korisnik_Logged, whose constructor reads user 1 from this database.
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ''' <summary>
    ''' Builds an unsaved company with every field set to a fixed value. Only the name varies
    ''' between calls, and the tests read these values back.
    ''' </summary>
    Private Shared Function NewCompany(ByVal sName As String) As BASE_Company
        Dim o As New BASE_Company
        o.CompanyName = sName
        o.OIB = "12345678903"
        o.ADDRES_STREET = "Ilica 1"
        o.ADDRESS_CITY = "Zagreb"
        o.ADDRES_POSTALCODE = "10000"
        o.ADDRES_COUNTRY = "Hrvatska"
        o.EMAIL = "info@firma.example"
        o.PHONE = "0911234567"
        o.COMP_RABAT = 12.5D
        o.ODGODA_PLACANJA = 30
        o.COMPANY_IS_GDPR = True
        Return o
    End Function

    <Fact>
    Public Sub CompanyInsertReadUpdate()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim sName As String = "Firma " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iID As Integer = oDAL.BASE_InsertOrUpdateCompany(NewCompany(sName))
        Assert.True(iID > 0)

        Dim oRead As New BASE_Company(iID)
        Assert.Equal(sName, oRead.CompanyName)
        Assert.Equal("12345678903", oRead.OIB)
        Assert.Equal("Zagreb", oRead.ADDRESS_CITY)
        Assert.Equal(12.5D, oRead.COMP_RABAT)
        Assert.Equal(30, oRead.ODGODA_PLACANJA)
        Assert.True(oRead.COMPANY_IS_GDPR)
        ' A company with no head company reads back 0 for HEAD_COMPANY_ID.
        Assert.Equal(0, oRead.HEAD_COMPANY_ID)

        oRead.ADDRESS_CITY = "Split"
        oRead.ODGODA_PLACANJA = 15
        ' Saving a loaded company updates it in place and returns the same id instead of inserting
        ' a new row.
        Assert.Equal(iID, oDAL.BASE_InsertOrUpdateCompany(oRead))
        Dim oAgain As New BASE_Company(iID, "")
        Assert.Equal("Split", oAgain.ADDRESS_CITY)
        Assert.Equal(15, oAgain.ODGODA_PLACANJA)
        Assert.Equal(sName, oAgain.CompanyName)

        oAgain.ACCOUNT_NUMBER = "2360000-1101234567"
        ' Update_IBAN writes the account number on its own, and the reload confirms it reached the
        ' database.
        oAgain.Update_IBAN()
        Assert.Equal("2360000-1101234567", New BASE_Company(iID, "").ACCOUNT_NUMBER)
    End Sub

    ' A site (podružnica) brings its head company's name, OIB and payment delay, which bills read.
    <Fact>
    Public Sub SiteReadsItsHeadCompany()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim sName As String = "Matica " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iHead As Integer = oDAL.BASE_InsertOrUpdateCompany(NewCompany(sName))
        Dim oSite As BASE_Company = NewCompany(sName & " - PJ Osijek")
        oSite.HEAD_COMPANY_ID = iHead
        ' The site's own delay is 0, so the 30 read back can only come from the head company.
        oSite.ODGODA_PLACANJA = 0
        Dim oRead As New BASE_Company(oDAL.BASE_InsertOrUpdateCompany(oSite), "")
        Assert.Equal(iHead, oRead.HEAD_COMPANY_ID)
        Assert.Equal(sName, oRead.HeadCompanyName)
        Assert.Equal("12345678903", oRead.HeadCompany_OIB)
        Assert.Equal(30, oRead.HeadCompany_ODGODA_PLACANJA)
    End Sub

    ' GetErrorMessage turns the constraint name into "Već postoji firma s istim imenom!".
    <Fact>
    Public Sub SecondCompanyOfTheSameNameIsRefused()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim sName As String = "Dupla " & Guid.NewGuid().ToString("N").Substring(0, 8)
        oDAL.BASE_InsertOrUpdateCompany(NewCompany(sName))
        ' The second insert fails, and the exception that reaches the caller carries the raw
        ' server text naming the constraint.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() oDAL.BASE_InsertOrUpdateCompany(NewCompany(sName)))
        Assert.Contains("UC_COMPANY_NAME", ex.Message)
    End Sub

    <Fact>
    Public Sub MissingCompanyOrUserThrows()
        ' Both company constructors and the user constructor throw for an id with no row instead
        ' of returning an empty object.
        Assert.ThrowsAny(Of Exception)(Function() New BASE_Company(987654, ""))
        Assert.ThrowsAny(Of Exception)(Function() New BASE_Company(987654))
        Assert.ThrowsAny(Of Exception)(Function() New BASE_User(987654))
    End Sub

    <Fact>
    Public Sub UserInsertReadUpdate()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim oUser As New BASE_User
        oUser.username = "u" & Guid.NewGuid().ToString("N").Substring(0, 10)
        oUser.password = "Tajna1"
        oUser.FIRST_NAME = "Ana"
        oUser.LAST_NAME = "Anić"
        oUser.Email = "ana@firma.example"
        oUser.USR_IS_ACTIVE = True
        oUser.USR_CAN_EXPORT_TO_EXCELL = True
        oUser.USR_CAN_VIEW_ARTICAL_NAB_PRICE = True
        oUser.USR_TRAN_PRICE_BASE = 7.25D
        oUser.OrganisationUnitID = oDAL.BASE_ORGANISATIONUNITS_Insert(New BASE_OrganisationUnit With {.NAZIV = "Prodaja"})
        Dim iID As Integer = oDAL.InsertOrUpdateUser(oUser)
        ' The id is above 1 because user 1 already exists in the database.
        Assert.True(iID > 1)

        Dim oRead As New BASE_User(iID)
        Assert.Equal(oUser.username, oRead.username)
        ' NAZIV joins the first and last name with one space.
        Assert.Equal("Ana Anić", oRead.NAZIV)
        Assert.Equal("ana@firma.example", oRead.Email)
        Assert.True(oRead.USR_IS_ACTIVE)
        ' IsAdmin stays false even though other rights are set. Recapitulation reports stay off
        ' because that right was never set.
        Assert.False(oRead.IsAdmin)
        Assert.True(oRead.CanExportToExcell())
        Assert.True(oRead.CanViewNabavnaCijena())
        Assert.False(oRead.CanViewRecapitulationReports())
        Assert.Equal(7.25D, oRead.USR_TRAN_PRICE_BASE)
        Assert.Equal("Prodaja", oRead.OrganisationUnit)

        oRead.LAST_NAME = "Horvat"
        oRead.USR_CAN_EXPORT_TO_EXCELL = False
        oRead.USR_CAN_VIEW_REKAP_REPORTS = True
        Assert.Equal(iID, oDAL.InsertOrUpdateUser(oRead))
        Dim oAgain As New BASE_User(iID)
        Assert.Equal("Ana Horvat", oAgain.NAZIV)
        Assert.False(oAgain.CanExportToExcell())
        Assert.True(oAgain.CanViewRecapitulationReports())
    End Sub

    <Fact>
    Public Sub LoginFillsTheLoggedUserOnlyForRightCredentials()
        Dim oUser As BASE_User = New BASE_LOGIN("admin", "admin").LogIn()
        ' LogIn returns the very object it stores in G_Korisnik_Logged.
        Assert.Same(oUser, G_Korisnik_Logged)
        Assert.True(G_Korisnik_Logged.CanUserLogin())
        Assert.True(G_Korisnik_Logged.IsAdmin)
        Assert.True(G_Korisnik_Logged.CanAdministrateUsers(0))

        ' A wrong password leaves a logged user with ID 0 who may not log in. The same password in
        ' capitals is refused too, so the check is case-sensitive.
        Call New BASE_LOGIN("admin", "pogresna").LogIn()
        Assert.False(G_Korisnik_Logged.CanUserLogin())
        Assert.Equal(0, G_Korisnik_Logged.ID)
        Call New BASE_LOGIN("admin", "ADMIN").LogIn()
        Assert.False(G_Korisnik_Logged.CanUserLogin())
        ' Puts user 1 back, since the other tests of the class run with it as the logged user.
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    <Fact>
    Public Sub PaymentTypeLoadsWhatWasSaved()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim sName As String = "Kartica " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iID As Integer = oDAL.BASE_PAYMENTTYPES_Insert(New BASE_PaymentType With {.NAZIV = sName, .PAY_IS_FISKAL = True, .PAY_OPEN_MULTYPAY_FORM = True})
        Dim oRead As New BASE_PaymentType(iID)
        Assert.Equal(sName, oRead.NAZIV)
        Assert.True(oRead.PAY_IS_FISKAL)
        ' PAY_IS_ACTIVE reads back true even though the test never sets it.
        Assert.True(oRead.PAY_IS_ACTIVE)
        Assert.True(oRead.PAY_OPEN_MULTYPAY_FORM)
        Assert.ThrowsAny(Of Exception)(Function() New BASE_PaymentType(987654))
    End Sub

    ' Rights on a record type: the admin may always administrate; others as set for them.
    <Fact>
    Public Sub EvidencijaRightsFollowTheUsersSetting()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim oUser As New BASE_User With {.username = "e" & Guid.NewGuid().ToString("N").Substring(0, 10), .password = "x", .USR_IS_ACTIVE = True}
        oUser = New BASE_User(oDAL.InsertOrUpdateUser(oUser))
        ' User 1 gets 2 for type 5 without any row of its own.
        Assert.Equal(2, New BASE_User(1).GetEvidencijaRights(5, 0))
        Assert.Equal(0, oUser.GetEvidencijaRights(5, 0))
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            ' One command inserts two rows: type 5 without the administrate flag and type 6 with
            ' it.
            Using oCmd As New SqlCommand("INSERT INTO EVIDENCIJE_TIPOVI_USERS (ETU_ET_ID, ETU_USR_ID, ETU_CAN_ADMINISTRATE) VALUES (5, @USR_ID, 0), (6, @USR_ID, 1)", oConn)
                oCmd.Parameters.AddWithValue("@USR_ID", oUser.ID)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
        Dim iETU As Integer
        ' With a row, the result is 1 without the flag and 2 with it, and the second argument
        ' receives the row's id. With no row the result is 0, as above.
        Assert.Equal(1, oUser.GetEvidencijaRights(5, iETU))
        Assert.True(iETU > 0)
        Assert.Equal(2, oUser.GetEvidencijaRights(6, 0))
        ' CanAdministrateUsers is false for id 0 but true for the user's own id.
        Assert.False(oUser.CanAdministrateUsers(0))
        Assert.True(oUser.CanAdministrateUsers(oUser.ID))
    End Sub

End Class

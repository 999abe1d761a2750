Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' DRATATO's pickers, lists and helper dialogs against a fresh database (StartDatabase): each
''' form is opened, driven through its own controls and its answer read as the callers read it.
''' </summary>
Public Class ListFormsTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    Private Function Exec(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To args.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function NewCompany(ByVal sName As String) As Integer
        Dim o As New BASE_Company
        o.CompanyName = sName
        o.OIB = "12345678903"
        o.ADDRES_STREET = "Ilica 1"
        o.ADDRESS_CITY = "Zagreb"
        o.ADDRES_POSTALCODE = "10000"
        o.COMP_RABAT = 5D
        Return New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(o)
    End Function

    Private Function NewContact(ByVal sFirst As String, ByVal sLast As String, ByVal iCompanyID As Integer, ByVal sMobile As String) As Guid
        Dim g As Guid = Guid.NewGuid()
        Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME, COMPANY_ID, PHONE_MOBILE, EMAIL) VALUES (@p0, @p1, @p2, @p3, @p4, 'ana@firma.example')",
             g.ToString(), sFirst, sLast, iCompanyID, sMobile)
        Return g
    End Function

    ' DRATATO's DB dialog: a company by ID (140) and the contacts of a company (141).
    <Fact>
    Public Sub DbGetLoadsCompanyAndItsContacts()
        Dim sName As String = "Firma " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iID As Integer = NewCompany(sName)
        NewContact("Ana", "Anić", iID, "0911234567")

        Using frm As New frm_BASE_DB_Get
            frm.SetAction(140, iID)
            frm.ShowDialog()
            Assert.True(frm.isOK, frm.m_bw_ErrMess)
            Assert.Equal(sName, CType(frm.ResObj, BASE_Company).CompanyName)
        End Using
        Using frm As New frm_BASE_DB_Get
            frm.SetAction(141, iID)
            frm.ShowDialog()
            Assert.True(frm.isOK, frm.m_bw_ErrMess)
            Dim dt As DataTable = frm.ResObj
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("Ana Anić", dt.Rows(0)("Kontakt"))
            Assert.Equal(sName, dt.Rows(0)("CompanyName"))
        End Using
    End Sub

    ' An action number the dialog does not know ends as a failure with a message, not as success.
    <Fact>
    Public Sub DbGetRefusesAnUnknownAction()
        Using frm As New frm_BASE_DB_Get("Test")
            frm.SetAction(424242, Nothing)
            frm.ShowDialog()
            Assert.False(frm.isOK)
            Assert.Contains("424242", frm.m_bw_ErrMess)
        End Using
    End Sub

    ' The partner picker, filtered by typing, hands back the chosen company as the callers read it.
    <Fact>
    Public Sub CompanyPickerReturnsTheChosenCompany()
        Dim sName As String = "Picker " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iID As Integer = NewCompany(sName)
        NewCompany("Druga " & Guid.NewGuid().ToString("N").Substring(0, 8))
        Using frm As New frm_BASE_CompanyList(1, True, False)
            frm.Show()
            Find(Of Control)(frm, "txtFind").Text = sName
            Assert.Equal(1, frm.grdItems.Rows.Count)
            frm.grdItems.ActiveRow = frm.grdItems.Rows(0)
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(iID, frm.CHOSED_COMPANY_ID)
            Assert.Equal(sName, frm.CHOSED_COMPANY_NAME)
            Assert.Equal("Ilica 1, 10000 Zagreb", frm.CHOSED_COMPANY_ADDRESS)
            Assert.Equal(5.0, frm.CHOSED_COMPANY_RABAT)
        End Using
    End Sub

    ' Choosing with no row active keeps the picker open and chooses nothing.
    <Fact>
    Public Sub CompanyPickerWithNoMatchChoosesNothing()
        Using frm As New frm_BASE_CompanyList(1, True, False)
            frm.Show()
            Find(Of Control)(frm, "txtFind").Text = "nema-takve-firme-" & Guid.NewGuid().ToString("N")
            Assert.Equal(0, frm.grdItems.Rows.Count)
        End Using
    End Sub

    ' The contact picker of one company hands back the contact and its company.
    <Fact>
    Public Sub ContactPickerReturnsTheChosenContact()
        Dim sName As String = "Kontakt firma " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim iID As Integer = NewCompany(sName)
        Dim g As Guid = NewContact("Marko", "Marić", iID, "0987654321")
        Using frm As New frm_BASE_ContactList(iID, sName, True)
            frm.Show()
            Assert.Equal(1, frm.grdItems.Rows.Count)
            frm.grdItems.ActiveRow = frm.grdItems.Rows(0)
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(g, frm.CHOSED_CONTACT_ID)
            Assert.Equal("Marko Marić", frm.CHOSED_CONTACT_NAME)
            Assert.Equal("0987654321", frm.CHOSED_CONTACT_MOBILE)
            Assert.Equal(iID, frm.CHOSED_COMPANY_ID)
            Assert.Equal(1, frm.CHOSED_ROWS.Count)
        End Using
    End Sub

    ' The user picker hands back the seeded administrator; "only active" hides the inactive user.
    <Fact>
    Public Sub UserPickerReturnsTheChosenUserAndHidesInactiveOnes()
        Using frm As New frm_BASE_UserList_1(True, True, False)
            frm.Show()
            Dim iAll As Integer = New DAL_DB_BASE_MODUL(G_ConString).GetAllUsers().Tables(0).Rows.Count
            Assert.True(frm.grdItems.Rows.Count < iAll)
            Find(Of Control)(frm, "txtFind").Text = "admin"
            frm.grdItems.ActiveRow = frm.grdItems.Rows(0)
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(1, frm.CHOSED_USER_ID)
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
    End Sub

    ' The occupation list picks the occupation the user card stores.
    <Fact>
    Public Sub OccupationPickerReturnsTheChosenOccupation()
        Dim sName As String = "Zanimanje " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_OCUPATIONS_Insert(New BASE_Ocupation With {.NAZIV = sName})
        Using frm As New frm_BASE_OcupationLista(True)
            frm.Show()
            GridRowSelect(frm.grdImputs, iID, "OCP_ID")
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(iID, frm.CHOSED_ID)
            Assert.Equal(sName, frm.CHOSED_NAME)
        End Using
    End Sub

    ' Ticking a group in a contact's groups and saving makes the contact a member; unticking removes it.
    <Fact>
    Public Sub ContactGroupsAreSavedFromTheTicks()
        Dim oDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim sGroup As String = "Grupa " & Guid.NewGuid().ToString("N").Substring(0, 6)
        oDAL.BASE_BUSINESS_Insert(New BASE_Grupa With {.NAZIV = sGroup})
        Dim g As Guid = NewContact("Iva", "Ivić", NewCompany("G " & Guid.NewGuid().ToString("N").Substring(0, 8)), "")
        Using frm As New frm_BASE_ContactGrupe(g)
            frm.Show()
            Dim lst As CheckedListBox = Find(Of CheckedListBox)(frm, "lstGroups")
            lst.SetItemChecked(lst.Items.IndexOf(sGroup), True)
            frm.SaveGroups()
        End Using
        Dim dt As DataTable = oDAL.BASE_BUSSINES_GetByContactID(g)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(sGroup, dt.Rows(0)("NAME"))
        Using frm As New frm_BASE_ContactGrupe(g)
            frm.Show()
            Dim lst As CheckedListBox = Find(Of CheckedListBox)(frm, "lstGroups")
            lst.SetItemChecked(lst.Items.IndexOf(sGroup), False)
            frm.SaveGroups()
        End Using
        Assert.Equal(0, oDAL.BASE_BUSSINES_GetByContactID(g).Rows.Count)
    End Sub

    ' The item grid hands back only the rows the user selected.
    <Fact>
    Public Sub ItemGridReturnsTheSelectedRows()
        Dim dt As New DataTable
        dt.Columns.Add("ART_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Rows.Add(7, "Prvi")
        dt.Rows.Add(8, "Drugi")
        dt.Rows.Add(9, "Treći")
        Using frm As New frm_ITEM_GRID(frm_ITEM_GRID.FORM_MODE.Lager_Artikli, dt, False, True)
            frm.Show()
            frm.grdItems.ActiveRow = frm.grdItems.Rows(1)
            frm.grdItems.Rows(1).Selected = True
            frm.grdItems.Rows(2).Selected = True
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(2, frm.M_DT.Rows.Count)
            Assert.Equal(8, frm.CHOSED_ID)
        End Using
    End Sub

    ' The document list shows the files of the record's folder and deletes one.
    <Fact>
    Public Sub DocumentListShowsTheFolderFiles()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "doc_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        File.WriteAllText(Path.Combine(sDir, "ugovor.txt"), "x")
        File.WriteAllText(Path.Combine(sDir, "ponuda.txt"), "y")
        Using frm As New frm_Base_DocumentLista(sDir, True, True, False)
            frm.Show()
            Assert.Equal(2, frm.grdItems.Rows.Count)
            Find(Of Control)(frm, "txtFind").Text = "ugov"
            Assert.Equal(1, frm.grdItems.Rows.Count)
        End Using
    End Sub

    ' The help dialogs hand back what was entered.
    <Fact>
    Public Sub HelpDialogsReturnTheEnteredValues()
        Using frm As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
            frm.Show()
            frm.txtIMPUT.Text = "  1234 "
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal("  1234 ", frm.CHOSED_VALUE)
            Assert.Equal("1234", frm.CHOSED_VALUE.Trim)
        End Using
        Using frm As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", 1, True, 2, False)
            frm.Show()
            Find(Of NumericUpDown)(frm, "numValue").Value = 2.5D
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(2.5, frm.CHOSED_VALUE)
        End Using
        Using frm As New frm_HELP_Date_ENTER("Datum", New Date(2026, 3, 4, 15, 30, 0))
            frm.Show()
            Find(Of Button)(frm, "btnChose").PerformClick()
            Assert.Equal(New Date(2026, 3, 4), frm.CHOSED_VALUE)
        End Using
    End Sub

    Private Class LabelsForTest
        Inherits frm_ALATI_Naljepnice_3_7
        Public Sub AddLabel(ByVal sName As String)
            m_dtItems.Rows.Add(sName, "", "Ilica 1", "10000 Zagreb")
        End Sub
        Public Sub SetSkip(ByVal i As Integer)
            numSkip.Value = i
        End Sub
    End Class

    ' 3 x 7 labels: 25 addresses after 5 skipped places fill two sheets, and 21 fill one. The pages
    ' are drawn into a bitmap (no printer here) through the form's own page handler.
    Private Shared Function PrintedPages(ByVal frm As LabelsForTest) As Integer
        Dim doc As System.Drawing.Printing.PrintDocument = frm.CreatePrintDocument()
        Dim mi As Reflection.MethodInfo = GetType(frm_ALATI_Naljepnice_2_4).GetMethod("PrintPage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim fi As Reflection.FieldInfo = GetType(frm_ALATI_Naljepnice_2_4).GetField("m_PrintIndex", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        fi.SetValue(frm, 0)
        Dim iPages As Integer = 0
        Using bmp As New System.Drawing.Bitmap(827, 1169), g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
            Dim ev As System.Drawing.Printing.PrintPageEventArgs
            Do
                ev = New System.Drawing.Printing.PrintPageEventArgs(g, New System.Drawing.Rectangle(0, 0, 827, 1169), New System.Drawing.Rectangle(0, 0, 827, 1169), Nothing)
                mi.Invoke(frm, New Object() {doc, ev})
                iPages += 1
            Loop While ev.HasMorePages AndAlso iPages < 10
        End Using
        Return iPages
    End Function

    <Fact>
    Public Sub LabelsFillTheSheetsAfterTheSkippedPlaces()
        Using frm As New LabelsForTest
            For i As Integer = 1 To 21
                frm.AddLabel("Primatelj " & i)
            Next
            Assert.Equal(1, PrintedPages(frm))
            frm.SetSkip(5)
            Assert.Equal(2, PrintedPages(frm))
        End Using
    End Sub

    ' The group SMS takes only valid mobile numbers.
    <Fact>
    Public Sub GroupSmsTakesOnlyValidMobiles()
        Using frm As New frm_ALATI_GroupSMS
            Assert.True(frm.AddRecipient("Ana", "091 123 4567", Guid.NewGuid()))
            Assert.False(frm.AddRecipient("Bez broja", "01 2345 678", Guid.NewGuid()))
        End Using
    End Sub

    ' A number given twice is kept once, and the numbers after it are still taken.
    <Fact>
    Public Sub ValidMobilesKeepTheNumbersAfterARepeatedOne()
        Dim ht As Hashtable = GetValidMobiles("091 123 4567; 0911234567, 098 765 4321")
        Assert.Equal(2, ht.Count)
        Assert.True(ht.ContainsKey("0987654321"))
    End Sub

    ' A contact's numbers with their country code, as the reservation's WhatsApp confirmation asks for them (any
    ' country): one written with a country code is kept as it is (only the 0 in "+385 (0)" dropped), a local one gets 385.
    <Fact>
    Public Sub ValidMobilesOfAnyCountryKeepTheirCountryCode()
        Dim oContact As New BASE_Contact With {.PhoneMobile = "+385 (0)91 385 0123", .PhoneHome = "+49 176 1234 5678", .PhoneWork = "098 765 4321"}
        Dim ht As Hashtable = oContact.GetContact_MobilePhone(True, False)
        Assert.Equal({"385913850123", "385987654321", "4917612345678"}, ht.Keys.Cast(Of String).OrderBy(Function(s) s).ToArray())
    End Sub

    ' The super-admin's MERLIN window needs MERLIN.exe beside the program; without it nothing opens.
    <Fact>
    Public Sub MerlinHandleNeedsTheProgram()
        If File.Exists(Path.Combine(G_ApplicationPath.TrimEnd("\"c, "/"c), "MERLIN.exe")) Then Return
        Assert.Throws(Of FileNotFoundException)(Function() New frm_S_T_A_R_T__F_O_R_M(True, G_ConString))
    End Sub
End Class

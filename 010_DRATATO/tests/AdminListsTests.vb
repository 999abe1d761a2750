' Opens list and maintenance forms against a database supplied by the StartDatabase fixture and
' drives them through their own buttons, grids and text boxes. xUnit builds a new instance for
' each test, so the constructor sets G_ConString and logs in user 1 before every test. Tests seed
' their own rows under names with a random suffix, so reruns on the same database do not collide.
' They then check DialogResult and the chosen values, and use MessageBoxesOf to require either no
' message box or exactly one.
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' The group picker (frm_BASE_GrupaLista) and the CRM enquiries list (frm_CRM_List_Upiti) that the
''' maintenance, reservation and offer screens open, driven through their own controls.
''' </summary>
Public Class AdminListsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    Private Shared Sub Exec(ByVal sSql As String, ByVal ParamArray args() As Object)
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To args.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' The reservation filter opens the picker without editing: it returns the chosen group; with no
    ' row chosen it returns nothing.
    <Fact>
    Public Sub GroupPickerReturnsTheChosenGroup()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        ' The suffix is the first six hex digits of a new Guid.
        Dim sName As String = "Grupa " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' This extra group ensures the grid holds at least two rows, so the chosen group is not
        ' the only one.
        DL.BASE_BUSINESS_Insert(New BASE_Grupa With {.NAZIV = "A prva " & sName})
        Dim iID As Integer = DL.BASE_BUSINESS_Insert(New BASE_Grupa With {.NAZIV = sName})
        Assert.Empty(MessageBoxesOf(Sub()
                                        Using frm As New frm_BASE_GrupaLista(True, False)
                                            frm.Show()
                                            Assert.False(Find(Of Control)(frm, "btnAdd").Visible)
                                            Assert.True(frm.grdImputs.Rows.Count >= 2)
                                            ' Clearing the active row tests the refusal: Odaberi
                                            ' with no row must leave DialogResult at None.
                                            frm.grdImputs.ActiveRow = Nothing
                                            Find(Of Button)(frm, "btnChose").PerformClick()
                                            Assert.Equal(DialogResult.None, frm.DialogResult)
                                            ' The row is found by its ID cell rather than its
                                            ' position, because other groups may sort before it.
                                            frm.grdImputs.ActiveRow = frm.grdImputs.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = iID)
                                            Find(Of Button)(frm, "btnChose").PerformClick()
                                            Assert.Equal(DialogResult.OK, frm.DialogResult)
                                            Assert.Equal(iID, frm.CHOSED_GRUPA_ID)
                                            Assert.Equal(sName, frm.CHOSED_GRUPA_NAME)
                                        End Using
                                    End Sub))
    End Sub

    ' The offer's enquiry picker lists the enquiries (type 2) of the offer's partner, not its other notes;
    ' the search narrows them; "Odaberi" without a row is refused, with a row it hands back the NOT_ID.
    <Fact>
    Public Sub EnquiryListFindsAndReturnsTheEnquiriesOfAPartner()
        Dim o As New BASE_Company With {.CompanyName = "Upiti " & Guid.NewGuid().ToString("N").Substring(0, 6), .OIB = "12345678903"}
        Dim iCompany As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_InsertOrUpdateCompany(o)
        Dim g1 As Guid = Guid.NewGuid(), g2 As Guid = Guid.NewGuid(), g3 As Guid = Guid.NewGuid()
        ' All three notes share the partner, status 0 and the current time, so only NOT_NT_ID
        ' separates the two enquiries from the note of type 1. That is why the grid shows two
        ' rows.
        Const sIns As String = "INSERT INTO NOTES (NOT_ID, NOT_SUBJECT, NOT_COMPANY_ID, NOT_NT_ID, NOT_DATE_EVENT, NOT_LABEL, NOT_STATUS_INDEX) VALUES (@p0, @p1, @p2, @p3, NOW(), @p4, 0)"
        Exec(sIns, g1.ToString(), "Upit za ponudu stolica", iCompany, 2, "U-1")
        Exec(sIns, g2.ToString(), "Upit za najam dvorane", iCompany, 2, "U-2")
        Exec(sIns, g3.ToString(), "Bilješka s sastanka", iCompany, 1, "B-1")
        Dim oFilter As New BASE_FILTER
        oFilter.CompanyID = iCompany
        oFilter.CompanyName = o.CompanyName
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
                                                           Using frm As New frm_CRM_List_Upiti(oFilter, True)
                                                               frm.Show()
                                                               Assert.Equal(2, frm.grdItems.Rows.Count)
                                                               Find(Of TextBox)(frm, "txtFind").Text = "dvoran"
                                                               ' The handler is called directly instead of through
                                                               ' a button click.
                                                               frm.btnFind_Click(Nothing, Nothing)
                                                               Assert.Equal(1, frm.grdItems.Rows.Count)
                                                               frm.grdItems.ActiveRow = Nothing
                                                               Find(Of Button)(frm, "btnChose").PerformClick()
                                                               Assert.Equal(DialogResult.None, frm.DialogResult)
                                                               frm.grdItems.ActiveRow = frm.grdItems.Rows(0)
                                                               Find(Of Button)(frm, "btnChose").PerformClick()
                                                               Assert.Equal(DialogResult.OK, frm.DialogResult)
                                                               Assert.Equal(g2, frm.CHOSED_ID)
                                                               ' The chosen name is the label and the subject
                                                               ' joined by one space: "U-2" and "Upit za najam
                                                               ' dvorane".
                                                               Assert.Equal("U-2 Upit za najam dvorane", frm.CHOSED_NAME)
                                                           End Using
                                                       End Sub)
        ' Exactly one message box must appear during the whole run of the form.
        Assert.Single(lShown)
    End Sub

    ' The maintenance screen's "DB REINDEX" (action _DB_REINDEX) rebuilds the tables and keeps their rows.
    <Fact>
    Public Sub DbReindexRebuildsTheTablesAndKeepsTheData()
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        Dim iID As Integer = DL.BASE_BUSINESS_Insert(New BASE_Grupa With {.NAZIV = "Reindex " & Guid.NewGuid().ToString("N").Substring(0, 6)})
        Using frm As New frm_BASE_DB_Get
            ' The argument is Nothing because the reindex action is given no extra data.
            frm.SetAction(ENUM_DB_ACTIONS._DB_REINDEX, Nothing)
            frm.ShowDialog()
            ' After the dialog closes, isOK reports the result, and a failure shows m_bw_ErrMess
            ' as the assertion message.
            Assert.True(frm.isOK, frm.m_bw_ErrMess)
        End Using
        ' The group inserted before the reindex must still be found by its ID.
        Assert.Equal(1, DL.BASE_BUSINESS_GetByID(iID).Rows.Count)
    End Sub

    ' The backup info shows the dates of DB_SETTINGS; its "do not show again" switch is stored there.
    <Fact>
    Public Sub BackupInfoShowsTheDatesAndStoresTheSkipSwitch()
        ' SYS_BACKUP_SKIP_INFO is reset to 0 first, so the True read at the end can only come from
        ' the form.
        Exec("UPDATE DB_SETTINGS SET SYS_DATE_BACKUP_LOCAL = @p0, SYS_BACKUP_SKIP_INFO = 0", New Date(2026, 5, 4, 13, 30, 0))
        ' The settings objects are rebuilt after the update so the form reads the new values.
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
        Assert.Empty(MessageBoxesOf(Sub()
                                        Using frm As New frm_BASE_BACKUP_INFO(True, True)
                                            frm.Show()
                                            ' The local date is shown as day.month.year
                                            ' hours:minutes, and a missing network backup date is
                                            ' shown as "-".
                                            Assert.Equal("04.05.2026 13:30", Find(Of Label)(frm, "lblLocal").Text)
                                            Assert.Equal("-", Find(Of Label)(frm, "lblNetwork").Text)
                                            ' No other button is pressed, so the switch is stored
                                            ' by the form itself once the box is checked or the
                                            ' form closes.
                                            Find(Of CheckBox)(frm, "cbSkipInfo").Checked = True
                                        End Using
                                    End Sub))
        ' A new BASE_Postavke_System reads DB_SETTINGS again rather than the object the form used.
        Assert.True(New BASE_Postavke_System().SYS_BACKUP_SKIP_INFO)
    End Sub
End Class

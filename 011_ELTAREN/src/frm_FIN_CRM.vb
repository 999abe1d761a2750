' Shows one partner's bills, offers and seller orders for a year, with a line of counts and a
' total. Each constructor sets the partner in m_Filter once. LoadLists reads the year box again on
' every call and queries all three lists through one DAL object. Load, Refresh and every document
' double click that reports a change all go through LoadLists.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Sales CRM of one partner (company by ID or contact by GUID, from the search window's CRM events): its bills,
''' offers and seller orders of the chosen year (0 = all years), each list from the area's filter procedure.
''' A double click opens the document; the lists reload when it was changed.
''' </summary>
Public Class frm_FIN_CRM

    Private m_Filter As New BASE_FILTER

    Public Sub New(ByVal iCompanyID As Integer, ByVal sNaziv As String, ByVal sOIB As String)
        InitializeComponent()
        ' Only CompanyID is set here and the contact constructor sets only ContactID, so the
        ' filter carries one partner key.
        m_Filter.CompanyID = iCompanyID
        SetTitle(sNaziv, sOIB)
    End Sub

    Public Sub New(ByVal gContactID As System.Guid, ByVal sNaziv As String, ByVal sOIB As String)
        InitializeComponent()
        m_Filter.ContactID = gContactID
        SetTitle(sNaziv, sOIB)
    End Sub

    Private Sub SetTitle(ByVal sNaziv As String, ByVal sOIB As String)
        lblTitle.Text = sNaziv & If(sOIB <> "", "  (OIB: " & sOIB & ")", "")
        Me.Text = "CRM: " & sNaziv
        ' The year box starts at the current year, so the first load passes the year check in
        ' LoadLists.
        txtYear.Text = Now.Year.ToString
    End Sub

    Private Sub frm_FIN_CRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_FormBackground
            pan1.BackColor = Var_Color_PanelBackground
            LoadLists()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Fills the three lists and the totals line; refuses a year that is not a number.</summary>
    Private Sub LoadLists()
        Dim iYear As Integer
        ' Empty text, letters or a negative number such as -1 are refused with a message, and the
        ' lists keep what they showed before.
        If Not Integer.TryParse(txtYear.Text.Trim, iYear) OrElse iYear < 0 Then
            MessageBox.Show("Unesite ispravnu godinu (0 = sve)!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        m_Filter.YEAR = iYear
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Dim dtBills As DataTable = oDB.BILLS_Get_By_Filter(m_Filter)
        grdBills.DataSource = dtBills
        grdOffers.DataSource = oDB.OFFERS_Get_By_Filter(m_Filter)
        grdOrders.DataSource = oDB.SELLERORDERS_Get_By_Filter(m_Filter)
        Dim dTotal As Double = 0
        ' Without a BL_TOTAL column the total stays 0. Rows with a null total still count in
        ' Rows.Count but add nothing: bills of 100, null and 50.5 give 3 bills and a total of
        ' 150.5.
        If dtBills.Columns.Contains("BL_TOTAL") Then
            For Each oRow As DataRow In dtBills.Rows
                If Not IsDBNull(oRow("BL_TOTAL")) Then dTotal += CDbl(oRow("BL_TOTAL"))
            Next
        End If
        lblTotal.Text = "Računa: " & dtBills.Rows.Count & "   ukupno: " & DoubleToString(dTotal) & "   ponuda: " & CType(grdOffers.DataSource, DataTable).Rows.Count & "   narudžbi: " & CType(grdOrders.DataSource, DataTable).Rows.Count
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            LoadLists()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdBills_DoubleClick(sender As Object, e As EventArgs) Handles grdBills.DoubleClick
        If grdBills.ActiveRow Is Nothing Then Exit Sub
        ' The lists reload only when the detail window returns True.
        If ShowBillDetail(GetValue(grdBills.ActiveRow, "BL_ID")) Then LoadLists()
    End Sub

    Private Sub grdOffers_DoubleClick(sender As Object, e As EventArgs) Handles grdOffers.DoubleClick
        If grdOffers.ActiveRow Is Nothing Then Exit Sub
        If ShowOfferDetail(GetValue(grdOffers.ActiveRow, "OFF_ID")) Then LoadLists()
    End Sub

    Private Sub grdOrders_DoubleClick(sender As Object, e As EventArgs) Handles grdOrders.DoubleClick
        If grdOrders.ActiveRow Is Nothing Then Exit Sub
        If ShowSellerOrderDetail(GetValue(grdOrders.ActiveRow, "SO_ID")) Then LoadLists()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

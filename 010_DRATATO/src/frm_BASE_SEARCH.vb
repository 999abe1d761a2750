''' <summary>
''' Search over partners (companies) and contacts by a piece of name, OIB, phone or e-mail. The CRM
''' button (or a double click) hands the chosen row to the caller through CompanyCRM / ContactCRM.
''' </summary>
Public Class frm_BASE_SEARCH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised only by btnCRM_Click. The form stays open afterwards, so the handler decides whether
    ''' to close it.
    ''' </summary>
    Public Event CompanyCRM(ByVal iID As Integer, ByVal sNaziv As String, ByVal sOIB As String)
    Public Event ContactCRM(ByVal gID As System.Guid, ByVal sNaziv As String, ByVal sOIB As String)

    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCRM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Holds the last search result; each FindItems call replaces it entirely.
    ''' </summary>
    Private m_dtItems As DataTable

    ''' <summary>bCRM: the CRM button is offered (callers that only look things up pass False).</summary>
    Public Sub New(ByVal bCRM As Boolean)
        ' The form builds its controls in code, so their positions and sizes are set here rather
        ' than in a designer file.
        txtFind = New TextBox With {.Name = "txtFind", .Location = New Point(8, 10), .Size = New Size(360, 22)}
        btnFind = New Infragistics.Win.Misc.UltraButton With {.Name = "btnFind", .Text = "Traži", .Location = New Point(376, 6), .Size = New Size(90, 30)}
        btnCRM = New Infragistics.Win.Misc.UltraButton With {.Name = "btnCRM", .Text = "CRM", .Location = New Point(474, 6), .Size = New Size(90, 30), .Visible = bCRM}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(572, 6), .Size = New Size(90, 30)}
        Dim pan As New Panel With {.Dock = DockStyle.Top, .Height = 42}
        pan.Controls.AddRange(New Control() {txtFind, btnFind, btnCRM, btnClose})
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        ' The grid is added before the top-docked panel on purpose. Controls later in the
        ' collection dock first, so the panel takes the top strip and the grid fills the rest.
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(760, 480)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        Text = "Pretraživanje partnera i kontakata"
        ' With no AcceptButton, Enter in the search box reaches txtFind_KeyDown and starts the
        ' search.
        AcceptButton = Nothing
    End Sub

    ''' <summary>Rows: TIP (PARTNER / KONTAKT), ID (company id), CONTACT_ID, NAZIV, OIB, TVRTKA, ADRESA, TELEFON, EMAIL.</summary>
    Public Sub FindItems(ByVal sFind As String)
        ' dt.Rows.Add below passes values by position. The order must therefore stay as built
        ' here: the seven string columns, then ID, then CONTACT_ID.
        Dim dt As New DataTable
        For Each c In {"TIP", "NAZIV", "OIB", "TVRTKA", "ADRESA", "TELEFON", "EMAIL"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("CONTACT_ID", GetType(Guid))
        ' With an empty search text every company is listed. Contacts are passed to
        ' BASE_Contacts_GetByFilter with the same trimmed text.
        sFind = sFind.Trim
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        For Each r As DataRow In oDB.BASE_GetAllCompanies.Rows
            Dim sNaziv As String = Str(r, "CompanyName")
            ' Companies are filtered in memory. Name, OIB, phone and e-mail are joined with spaces
            ' and searched case-insensitively in the current culture; for example, "385" matches
            ' any company whose phone contains it.
            If sFind = "" OrElse (sNaziv & " " & Str(r, "OIB") & " " & Str(r, "PHONE") & " " & Str(r, "EMAIL")).IndexOf(sFind, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                ' Partner rows leave TVRTKA empty. Street and city are joined and trimmed, so a
                ' missing street leaves no leading space.
                dt.Rows.Add("PARTNER", sNaziv, Str(r, "OIB"), "", (Str(r, "ADDRES_STREET") & " " & Str(r, "ADDRESS_CITY")).Trim, Str(r, "PHONE"), Str(r, "EMAIL"), r("COMPANY_ID"), DBNull.Value)
            End If
        Next
        Dim oFilter As New BASE_FILTER
        oFilter.FindString = sFind
        ' Contacts are not filtered again here; every row the database call returns is listed.
        For Each r As DataRow In oDB.BASE_Contacts_GetByFilter(oFilter).Rows
            ' A contact without a company gets ID 0. CONTACT_ID takes the contact's own ID column.
            dt.Rows.Add("KONTAKT", Str(r, "Kontakt"), Str(r, "OIB"), Str(r, "CompanyName"), "", Str(r, "PHONE_MOBILE"), Str(r, "EMAIL"), If(IsDBNull(r("COMPANY_ID")), 0, r("COMPANY_ID")), r("ID"))
        Next
        m_dtItems = dt
        grdItems.DataSource = m_dtItems
    End Sub

    ''' <summary>
    ''' Returns "" for a missing column or a DBNull value. The two data calls return different
    ''' tables, and this keeps a missing column from throwing.
    ''' </summary>
    Private Shared Function Str(ByVal r As DataRow, ByVal sCol As String) As String
        If Not r.Table.Columns.Contains(sCol) OrElse IsDBNull(r(sCol)) Then Return ""
        Return CStr(r(sCol))
    End Function

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' The ID columns are hidden but kept in the rows, because btnCRM_Click reads them.
        If e.Layout.Bands(0).Columns.Exists("ID") Then e.Layout.Bands(0).Columns("ID").Hidden = True
        If e.Layout.Bands(0).Columns.Exists("CONTACT_ID") Then e.Layout.Bands(0).Columns("CONTACT_ID").Hidden = True
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            FindItems(txtFind.Text)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then btnFind_Click(Nothing, Nothing)
    End Sub

    ''' <summary>The active row goes to CompanyCRM (partner) or ContactCRM (contact).</summary>
    Private Sub btnCRM_Click(sender As Object, e As EventArgs) Handles btnCRM.Click
        Try
            If grdItems.ActiveRow Is Nothing Then
                MessageBox.Show("Odaberite partnera ili kontakt!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim r = grdItems.ActiveRow
            ' The TIP column decides which event is raised and which ID column is used.
            If CStr(GetValue(r, "TIP")) = "PARTNER" Then
                RaiseEvent CompanyCRM(CInt(GetValue(r, "ID")), CStr(GetValue(r, "NAZIV")), CStr(GetValue(r, "OIB")))
            Else
                ' CONTACT_ID is read straight from the cell and cast to Guid; only contact rows
                ' have a value there.
                RaiseEvent ContactCRM(CType(r.Cells("CONTACT_ID").Value, Guid), CStr(GetValue(r, "NAZIV")), CStr(GetValue(r, "OIB")))
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        ' A double click acts only when the CRM button is offered; otherwise it does nothing.
        If btnCRM.Visible Then btnCRM_Click(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class

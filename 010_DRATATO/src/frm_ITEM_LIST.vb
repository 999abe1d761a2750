''' <summary>
''' DRATATO's own item list (ELTAREN's frm_ITEM_LIST sits above DRATATO and knows ELTAREN's list
''' types). List types it answers:
''' E_ItemType.KORISNIK_GRUPA: the groups of user iID, ticked where the user belongs; Save adds and
''' removes the memberships.
''' 13 (application databases), 14 = base_ITEM_LIST_TYPE.FIN_PlanKonta (chart of accounts),
''' 25 (sites of company iID): a grid to choose from; OK hands back the active row in CHOSED_ID,
''' CHOSED_NAME (database name / account number / site name) and CHOSED_OPIS (a database's
''' connection string, an account's name, a site's address); grdItems.ActiveRow stays readable.
''' List 13 with administration: the active database's name and connection string below the grid;
''' Novi clears them, Spremi stores them as a new database or over the active one (APP_DB_ITEM),
''' Obriši deletes the active one; a change empties G_APP_BAZE, so the reports reload it.
''' </summary>
Public Class frm_ITEM_LIST

    ''' <summary>
    ''' Filled only by ChoseItem from the columns named in SetColumns; a caller reads them after an
    ''' OK result.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public CHOSED_OPIS As String = ""

    Private m_IsChoseForm As Boolean
    Private m_ListaTip As Integer
    Private m_ID As Integer
    Private m_dtItems As DataTable
    Private m_dvItems As DataView
    ''' <summary>
    ''' Filled by RefreshData from the user's memberships; SaveData compares the ticks with it to
    ''' know which link rows to insert or delete.
    ''' </summary>
    Private m_hLinks As New Dictionary(Of Integer, Integer) 'group ID -> link ID
    'grid lists: ID column, name column, description column, columns shown, columns searched
    Private m_sIdCol, m_sNameCol, m_sOpisCol As String
    ''' <summary>
    ''' Column keys given to SetColumns after the first three; they decide both which grid columns
    ''' stay visible and which columns the search text looks in.
    ''' </summary>
    Private m_sShown() As String
    Private m_bAdmin As Boolean
    ''' <summary>
    ''' The database being edited in administration mode; ID 0 means a new one, so SaveDatabase
    ''' inserts it, and RefreshData reactivates the grid row whose DB_ID equals its ID.
    ''' </summary>
    Private m_DbItem As New APP_DB_ITEM

    Sub New(ByVal IsChoseForm As Boolean, ByVal iListaTip As Integer, Optional ByVal bShowAdministration As Boolean = False,
            Optional ByVal iWidth As Integer = 550, Optional ByVal iListaOptions As Integer = 0,
            Optional ByVal iID As Integer = 0, Optional ByVal bMultiSelect As Boolean = False)
        InitializeComponent()
        m_IsChoseForm = IsChoseForm
        m_ListaTip = iListaTip
        m_ID = iID
        Me.Width = iWidth
        ' The group list uses the ticked list box; every other type uses the grid with its search
        ' box.
        Dim bTicks As Boolean = (iListaTip = E_ItemType.KORISNIK_GRUPA)
        lstItems.Visible = bTicks
        grdItems.Visible = Not bTicks
        txtFind.Visible = Not bTicks
        btnSave.Visible = bTicks AndAlso bShowAdministration
        btnChose.Visible = IsChoseForm AndAlso Not bTicks
        ' Only the databases list can be administered; for the group list bShowAdministration only
        ' shows the Save button.
        m_bAdmin = (iListaTip = 13) AndAlso bShowAdministration
        panEdit.Visible = m_bAdmin
        btnAdd.Visible = m_bAdmin
        btnSaveItem.Visible = m_bAdmin
        btnDelete.Visible = m_bAdmin
        ' Extended lets several rows be selected, but ChoseItem reads only ActiveRow.
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
    End Sub

    Private Sub frm_ITEM_LIST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData()
    End Sub

    Public Sub RefreshData()
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            Dim oFilter As New BASE_FILTER
            ' m_ID goes into the filter of every query; for the group list it is the user whose
            ' memberships are read.
            oFilter.ID = m_ID
            ' Cleared first so a repeated RefreshData does not add the groups twice or keep stale
            ' links.
            lstItems.Items.Clear()
            m_hLinks.Clear()
            Select Case m_ListaTip
                Case E_ItemType.KORISNIK_GRUPA
                    Me.Text = "Grupe korisnika"
                    m_dtItems = DL.BASE_BUSINESS_GetAll()
                    For Each oRow As DataRow In DL.BASE_USERBUSSINES_GetByUSERID(oFilter).Rows
                        ' Keyed by group, so a duplicate membership row for one group keeps only
                        ' the last link ID.
                        m_hLinks(CInt(oRow("BUSINESS_ID"))) = CInt(oRow("ID"))
                    Next
                    For Each oRow As DataRow In m_dtItems.Rows
                        ' Items are added in m_dtItems row order, so item i and row i are the same
                        ' group; SaveData relies on this.
                        lstItems.Items.Add(GetStringValue(oRow, "NAME"), m_hLinks.ContainsKey(CInt(oRow("ID"))))
                    Next
                    ' Leaves before the grid setup, so m_dvItems stays Nothing and SetFilter does
                    ' nothing for this list.
                    Exit Sub
                Case 13
                    Me.Text = "Baze podataka"
                    m_dtItems = DL.APP_DATABASES_GetAll(oFilter)
                    ' The database list shows and searches only its name; ID and connection string
                    ' stay hidden but ChoseItem and ShowActive still read them.
                    SetColumns("DB_ID", "DB_NAZIV", "DB_CONNECTION_STRING", "DB_NAZIV")
                Case base_ITEM_LIST_TYPE.FIN_PlanKonta
                    Me.Text = "Kontni plan"
                    m_dtItems = DL.KONTNI_PLAN_GetAll(oFilter)
                    SetColumns("KNT_ID", "KNT_BROJ", "KNT_NAZIV", "KNT_BROJ", "KNT_NAZIV")
                Case 25
                    Me.Text = "Podružnice"
                    m_dtItems = DL.BASE_COMPANY_GetSites_ByCompanyID(oFilter)
                    SetColumns("COMPANY_ID", "CompanyName", "ADDRES_STREET", "CompanyName", "ADDRES_STREET", "ADDRESS_CITY")
                Case Else
                    ' An unknown type ends here; the Catch below shows the message and the grid
                    ' gets no data.
                    Throw New Exception("Nepoznata vrsta liste: " & m_ListaTip)
            End Select
            ' Filtering works on this view, so m_dtItems itself keeps all rows.
            m_dvItems = New DataView(m_dtItems)
            grdItems.DataSource = m_dvItems
            SetFilter()
            If m_bAdmin Then
                For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
                    ' Reactivates the row of the database last shown or saved; a missing DB_ID
                    ' counts as 0.
                    If CInt(If(GetValue(oRow, "DB_ID"), 0)) = m_DbItem.ID Then grdItems.ActiveRow = oRow
                Next
                ' Reloads the edit fields from whichever row is now active, replacing m_DbItem.
                ShowActive()
            End If
        Catch ex As Exception
            ' Load errors are shown and the form stays open.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An empty sShown hides every column and gives the search text no column to look in.
    ''' </summary>
    Private Sub SetColumns(ByVal sIdCol As String, ByVal sNameCol As String, ByVal sOpisCol As String, ByVal ParamArray sShown() As String)
        m_sIdCol = sIdCol
        m_sNameCol = sNameCol
        m_sOpisCol = sOpisCol
        m_sShown = sShown
    End Sub

    ''' <summary>
    ''' The search text over the shown columns; a chose list of accounts hides inactive ones.
    ''' </summary>
    Public Sub SetFilter()
        If m_dvItems Is Nothing Then Exit Sub
        Dim sParts As New List(Of String)
        ' Quotes are doubled for the filter's string literal, and [, % and * are wrapped in
        ' brackets so LIKE matches them as plain characters, e.g. 50% becomes 50[%].
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        If s <> "" Then
            Dim sOr As New List(Of String)
            For Each sCol As String In m_sShown
                ' Converting to text lets number columns such as KNT_BROJ be searched too; a shown
                ' column missing from the table, e.g. ADDRESS_CITY, is skipped.
                If m_dtItems.Columns.Contains(sCol) Then sOr.Add(String.Format("Convert([{0}], 'System.String') LIKE '%{1}%'", sCol, s))
            Next
            ' With no searchable column the text adds no condition.
            If sOr.Count > 0 Then sParts.Add("(" & String.Join(" OR ", sOr) & ")")
        End If
        ' Inactive accounts are hidden only when choosing, and only if the table has the flag.
        If m_IsChoseForm AndAlso m_ListaTip = base_ITEM_LIST_TYPE.FIN_PlanKonta AndAlso m_dtItems.Columns.Contains("KNT_ACTIVE") Then
            sParts.Add("KNT_ACTIVE = True")
        End If
        ' No parts gives an empty filter that shows all rows; with both parts it reads (search)
        ' AND KNT_ACTIVE = True.
        m_dvItems.RowFilter = String.Join(" AND ", sParts)
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' The group list never sets m_sShown, so its layout is left alone; otherwise only the
        ' shown columns stay visible.
        If m_sShown Is Nothing OrElse grdItems.DisplayLayout.Bands.Count = 0 Then Exit Sub
        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
            col.Hidden = Array.IndexOf(m_sShown, col.Key) < 0
        Next
    End Sub

    ''' <summary>
    ''' Writes the ticks of the user's groups: a membership for each newly ticked group, a delete
    ''' for each unticked one.
    ''' </summary>
    Public Sub SaveData()
        ' Only the group list saves; m_dtItems is Nothing if loading failed.
        If m_ListaTip <> E_ItemType.KORISNIK_GRUPA OrElse m_dtItems Is Nothing Then Exit Sub
        Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
        For i As Integer = 0 To m_dtItems.Rows.Count - 1
            Dim iGroupID As Integer = CInt(m_dtItems.Rows(i)("ID"))
            ' Index i matches the list item added for row i in RefreshData.
            Dim bChecked As Boolean = lstItems.GetItemChecked(i)
            ' A tick that matches the stored state sends nothing; a removed tick deletes by the
            ' link ID, not the group ID.
            If bChecked AndAlso Not m_hLinks.ContainsKey(iGroupID) Then
                DL.BASE_USERBUSSINES_Insert(m_ID, iGroupID)
            ElseIf Not bChecked AndAlso m_hLinks.ContainsKey(iGroupID) Then
                DL.BASE_USERBUSSINES_Delete(m_hLinks(iGroupID))
            End If
        Next
    End Sub

    ''' <summary>Hands back the active row of a grid list and closes with OK.</summary>
    Public Sub ChoseItem()
        ' Does nothing outside choose mode and for the group list, which never sets m_sIdCol.
        If Not m_IsChoseForm OrElse m_sIdCol Is Nothing Then Exit Sub
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = grdItems.ActiveRow
        If oRow Is Nothing Then
            MessageBox.Show("Odaberite stavku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' A null ID becomes 0.
        CHOSED_ID = CInt(If(GetValue(oRow, m_sIdCol), 0))
        CHOSED_NAME = GetStringValue(oRow, m_sNameCol)
        CHOSED_OPIS = GetStringValue(oRow, m_sOpisCol)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ChoseItem()
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        ChoseItem()
    End Sub

    Private Sub frm_ITEM_LIST_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter AndAlso btnChose.Visible AndAlso Not panEdit.ContainsFocus Then
            ChoseItem()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' OK is set only after SaveData returns; an exception keeps the dialog open with its
            ' message.
            SaveData()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub ShowActive()
        If Not m_bAdmin Then Exit Sub
        ' A fresh item each time, so with no active row the ID is 0 and the next SaveDatabase
        ' inserts.
        m_DbItem = New APP_DB_ITEM
        If grdItems.ActiveRow IsNot Nothing Then
            m_DbItem.ID = CInt(If(GetValue(grdItems.ActiveRow, "DB_ID"), 0))
            m_DbItem.NAZIV = GetStringValue(grdItems.ActiveRow, "DB_NAZIV")
            m_DbItem.OPIS = GetStringValue(grdItems.ActiveRow, "DB_CONNECTION_STRING")
        End If
        txtNaziv.Text = m_DbItem.NAZIV
        txtOpis.Text = m_DbItem.OPIS
    End Sub

    ''' <summary>
    ''' Every row change reloads the fields, so unsaved typing in them is replaced.
    ''' </summary>
    Private Sub grdItems_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        ShowActive()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Clearing the active row makes ShowActive empty the fields and set ID 0 for an insert.
        grdItems.ActiveRow = Nothing
        ShowActive()
        txtNaziv.Focus()
    End Sub

    ''' <summary>Stores the fields as a new database (none active) or over the active one.</summary>
    Public Sub SaveDatabase()
        ' Both name and connection string are required; nothing is stored otherwise.
        If txtNaziv.Text.Trim = "" OrElse txtOpis.Text.Trim = "" Then
            MessageBox.Show("Unesite naziv i connection string!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        m_DbItem.NAZIV = txtNaziv.Text.Trim
        m_DbItem.OPIS = txtOpis.Text.Trim
        ' The ID comes from ShowActive: 0 after Novi or when no row is active.
        If m_DbItem.ID = 0 Then m_DbItem.Insert() Else m_DbItem.Update()
        G_APP_BAZE = Nothing
        ' RefreshData then reactivates the row with m_DbItem.ID and reloads the fields from it.
        RefreshData()
    End Sub

    Private Sub btnSaveItem_Click(sender As Object, e As EventArgs) Handles btnSaveItem.Click
        Try
            SaveDatabase()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' Without an active database there is nothing to delete.
            If m_DbItem.ID = 0 Then Exit Sub
            If MessageBox.Show("Obrisati bazu " & m_DbItem.NAZIV & "?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            m_DbItem.Delete()
            ' Reset so RefreshData does not look for the deleted row, and the fields then show the
            ' newly active row.
            m_DbItem = New APP_DB_ITEM
            G_APP_BAZE = Nothing
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class

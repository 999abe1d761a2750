' Edits one campaign in a form whose database calls all go through RunAction, which shows the
' frm_BASE_DB_Get wait dialog and reports its error. LoadData binds the campaign's fields, the
' user and status lookups and the items and users grids, and works out m_CanEdit from the
' logged-in user's rights. Saving, adding or removing items, changing statuses and granting rights
' each run one action and then reload the campaign by ID, so the grids show the stored state.
' IsChanged tells the opening list whether to refresh after the form closes.
Imports DRATATO

''' <summary>
''' The campaign card: name, description, dates, responsible user and active flag, the campaign's
''' items (companies, contacts, group members) with their status and history, the users who may see
''' or administrate it, and its two reports. A campaign with Campaign_ID 0 is inserted on save.
''' </summary>
Public Class frm_CAMP_Campaign

    ''' <summary>
    ''' The campaign on screen. The constructor gives a new one for a fresh card, and LoadData and
    ''' saves replace it with the object returned from the database.
    ''' </summary>
    Public m_Campaign As CAMP_Campaign
    ''' <summary>
    ''' Set when the campaign or its items change, so the caller refreshes its list; changes to
    ''' rights leave it as is.
    ''' </summary>
    Public IsChanged As Boolean = False
    Private m_CanEdit As Boolean = True

    Public Sub New()
        InitializeComponent()
        ' Defaults for a new campaign before LoadData: active, starting today and ending one
        ' calendar month later.
        m_Campaign = New CAMP_Campaign
        m_Campaign.Active = True
        m_Campaign.Date_Start = Today
        m_Campaign.Date_End = Today.AddMonths(1)
    End Sub

    ''' <summary>
    ''' Shows the campaign. Editing needs the administrate right on it (its responsible user, a user
    ''' listed with CU_CAN_ADMINISTRATE, or an admin); a new campaign can always be written.
    ''' </summary>
    Public Sub LoadData(ByVal oCampaign As CAMP_Campaign)
        Try
            m_Campaign = oCampaign
            ' The user list is loaded once and shared through G_AllUsers. Each combo gets its own
            ' Copy, so selecting in one does not move the other, as binding both to one table
            ' would.
            If G_AllUsers Is Nothing Then DRATATO.mod_Functions.GetAllUsers(True)
            cmbUser.DataSource = If(G_AllUsers Is Nothing, Nothing, G_AllUsers.Copy)
            cmbUser.DisplayMember = "Korisnik"
            cmbUser.ValueMember = "USR_ID"
            cmbNewUser.DataSource = If(G_AllUsers Is Nothing, Nothing, G_AllUsers.Copy)
            cmbNewUser.DisplayMember = "Korisnik"
            cmbNewUser.ValueMember = "USR_ID"
            ' Statuses are cached in G_CampaignStatuses the first time any card opens.
            If G_CampaignStatuses Is Nothing Then G_CampaignStatuses = New DAL_DB_CAMPAIGN(G_ConString).CAMPAIGNSTATUSES_GetAll()
            cmbStatus.DataSource = G_CampaignStatuses.Copy
            cmbStatus.DisplayMember = "CS_NAME"
            cmbStatus.ValueMember = "CS_ID"

            txtNaziv.Text = If(oCampaign.Campaign_Title, "")
            txtOpis.Text = If(oCampaign.Description, "")
            ' An unset date (Date.MinValue) shows as today, since a DateTimePicker cannot hold the
            ' minimum date.
            dtpStart.Value = If(oCampaign.Date_Start = Date.MinValue, Today, oCampaign.Date_Start)
            dtpEnd.Value = If(oCampaign.Date_End = Date.MinValue, Today, oCampaign.Date_End)
            chkActive.Checked = oCampaign.Active
            ' Without a responsible user, the logged-in user is preselected, so a new campaign
            ' saves with its creator as responsible unless changed.
            If oCampaign.UserAssignedID > 0 Then
                cmbUser.SelectedValue = oCampaign.UserAssignedID
            ElseIf G_Korisnik_Logged IsNot Nothing Then
                cmbUser.SelectedValue = G_Korisnik_Logged.ID
            End If
            grdItems.DataSource = oCampaign.dtItems
            grdUsers.DataSource = oCampaign.dtUsers
            lblCount.Text = If(oCampaign.dtItems Is Nothing, "0", CStr(oCampaign.dtItems.Rows.Count))

            If oCampaign.Campaign_ID = 0 Then
                lblTitle.Text = "Nova kampanja"
                m_CanEdit = True
            Else
                lblTitle.Text = "Kampanja: " & oCampaign.Campaign_Title
                ' m_CanEdit only disables Save and the users panel below; the items panel stays
                ' enabled for every stored campaign, whatever the user's rights.
                m_CanEdit = G_Korisnik_Logged.IsAdmin OrElse oCampaign.CanUserLoggedAdministrate()
            End If
            ' Items, users and reports belong to a stored campaign.
            pnlItems.Enabled = oCampaign.Campaign_ID > 0
            pnlUsers.Enabled = oCampaign.Campaign_ID > 0 AndAlso m_CanEdit
            btnSave.Enabled = m_CanEdit
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one campaign action through the wait dialog; the error is shown and Nothing returned when it fails.
    ''' </summary>
    Private Function RunAction(ByVal iAction As BW, ByVal oArgument As Object, ByRef bOK As Boolean) As Object
        ' bOK comes back ByRef because ResObj alone cannot tell a failed call from an action that
        ' returns nothing, such as a delete.
        Dim frm As New frm_BASE_DB_Get
        frm.SetAction(iAction, oArgument)
        frm.ShowDialog()
        bOK = frm.isOK
        Dim oRes As Object = frm.ResObj
        If Not frm.isOK Then MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        frm.Dispose()
        Return oRes
    End Function

    Private Sub ReloadCampaign()
        Dim bOK As Boolean
        ' Fetches a fresh copy by ID after each change, so items, users, counts and rights reflect
        ' the database; on failure the old data stay on screen.
        Dim oCampaign As CAMP_Campaign = RunAction(BW.CAMP_GET_by_ID, m_Campaign.Campaign_ID, bOK)
        If bOK Then LoadData(oCampaign)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Validation runs before any field is copied into m_Campaign, so a rejected save
            ' leaves the object unchanged.
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Upišite naziv kampanje!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If dtpEnd.Value.Date < dtpStart.Value.Date Then
                MessageBox.Show("Datum završetka je prije datuma početka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Campaign.Campaign_Title = txtNaziv.Text.Trim
            m_Campaign.Description = txtOpis.Text
            m_Campaign.Date_Start = dtpStart.Value.Date
            m_Campaign.Date_End = dtpEnd.Value.Date
            m_Campaign.Active = chkActive.Checked
            m_Campaign.UserAssignedID = If(cmbUser.SelectedValue Is Nothing, 0, CInt(cmbUser.SelectedValue))
            Dim bOK As Boolean
            ' Campaign_ID 0 picks insert and anything else picks update. The object the worker
            ' returns is reloaded, which unlocks items and users once its ID is above 0.
            Dim oRes As CAMP_Campaign = RunAction(If(m_Campaign.Campaign_ID = 0, BW.CAMP_INSERT, BW.CAMP_UPDATE), m_Campaign, bOK)
            If bOK Then
                IsChanged = True
                LoadData(oRes)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the rows picked in a list (companies, contacts or group members) as items of the campaign.
    ''' </summary>
    Private Sub AddItems(ByVal oRows As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)
        ' An empty pick adds nothing and runs no action.
        If oRows Is Nothing OrElse oRows.Count = 0 Then Exit Sub
        Dim lItems As New List(Of CAMP_CampaignItem)
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In oRows
            ' Each row becomes an item of this campaign; the item constructor reads COMPANY_ID,
            ' GROUP_ID and the contact ID from whatever columns the source grid has.
            lItems.Add(New CAMP_CampaignItem(m_Campaign.Campaign_ID, oRow))
        Next
        Dim bOK As Boolean
        ' All items go in one worker run and are inserted one by one; if one fails, those before
        ' it stay stored and the reload is skipped.
        RunAction(BW.CAMP_INSERT_ITEMS, lItems, bOK)
        If bOK Then
            IsChanged = True
            ReloadCampaign()
        End If
    End Sub

    Private Sub btnAddCompanies_Click(sender As Object, e As EventArgs) Handles btnAddCompanies.Click
        Dim frm As New frm_BASE_CompanyList(3, True, True)
        ' Items are added only when the picker closes with OK, and its CHOSED_ROWS are read before
        ' Dispose.
        If frm.ShowDialog() = DialogResult.OK Then AddItems(frm.CHOSED_ROWS)
        frm.Dispose()
    End Sub

    Private Sub btnAddContacts_Click(sender As Object, e As EventArgs) Handles btnAddContacts.Click
        Dim frm As New frm_BASE_ContactList(True, True)
        If frm.ShowDialog() = DialogResult.OK Then AddItems(frm.CHOSED_ROWS)
        frm.Dispose()
    End Sub

    Private Sub btnAddGroup_Click(sender As Object, e As EventArgs) Handles btnAddGroup.Click
        Dim frm As New frm_IZV_BASE_Grupa_CompanyContacts_2(True)
        If frm.ShowDialog() = DialogResult.OK Then AddItems(frm.CHOSED_ROWS)
        frm.Dispose()
    End Sub

    Private Sub btnRemoveItem_Click(sender As Object, e As EventArgs) Handles btnRemoveItem.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' Only the active row is removed, not the whole selection.
        If MessageBox.Show("Ukloniti odabranu stavku iz kampanje?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Dim bOK As Boolean
        RunAction(BW.CAMP_DELETE_ITEM, CInt(GetValue(grdItems.ActiveRow, "CC_ID")), bOK)
        If bOK Then
            IsChanged = True
            ReloadCampaign()
        End If
    End Sub

    ''' <summary>
    ''' Sets the chosen status on the selected items (or the active one); each change goes to the item's history.
    ''' </summary>
    Private Sub btnSetStatus_Click(sender As Object, e As EventArgs) Handles btnSetStatus.Click
        If cmbStatus.SelectedValue Is Nothing OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        ' With nothing selected, the active row is selected, so the loop below handles at least
        ' that one item.
        If grdItems.Selected.Rows.Count = 0 Then grdItems.ActiveRow.Selected = True
        ' IDs are collected first, so the selection is read before any update runs.
        Dim lIDs As New List(Of Integer)
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Selected.Rows
            lIDs.Add(CInt(GetValue(oRow, "CC_ID")))
        Next
        For Each iID As Integer In lIDs
            ' Each item gets a new object with only the ID, campaign, status and current time set,
            ' for the status update.
            Dim oItem As New CAMP_CampaignItem With {.CC_ID = iID, .Campaign_ID = m_Campaign.Campaign_ID, .Status_ID = CInt(cmbStatus.SelectedValue), .StatusDate = Now}
            Dim bOK As Boolean
            RunAction(BW.CAMP_UPDATE_ITEM, oItem, bOK)
            ' The first failure stops the rest; items already updated keep their new status, and
            ' the card is still reloaded.
            If Not bOK Then Exit For
        Next
        IsChanged = True
        ReloadCampaign()
    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ShowItemHistory(CInt(GetValue(grdItems.ActiveRow, "CC_ID")))
    End Sub

    ''' <summary>
    ''' Opens the status history of one campaign item.
    ''' </summary>
    Public Shared Sub ShowItemHistory(ByVal iCC_ID As Integer)
        ' Shared, so the item list form opens the same history without a campaign card; the
        ' history form opens only when the fetch succeeds, and ResObj is the DataTable it shows.
        Dim frm As New frm_BASE_DB_Get
        frm.SetAction(BW.CAMP_GET_ITEM_HISTORY, iCC_ID)
        frm.ShowDialog()
        If frm.isOK Then
            Dim fHistory As New frm_CAMP_CampaignItem_History
            fHistory.LoadDATA(frm.ResObj)
            fHistory.ShowDialog()
            fHistory.Dispose()
        Else
            MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        frm.Dispose()
    End Sub

    Private Sub btnAddUser_Click(sender As Object, e As EventArgs) Handles btnAddUser.Click
        If cmbNewUser.SelectedValue Is Nothing Then Exit Sub
        ' A rights row for the campaign on screen and the chosen user; the checkbox decides the
        ' administrate flag.
        Dim oRight As New CAMP_UrerRight
        oRight.CAMPAIGN_ID = m_Campaign.Campaign_ID
        oRight.USER_ID = CInt(cmbNewUser.SelectedValue)
        oRight.CanAdministrate = chkCanAdministrate.Checked
        Dim bOK As Boolean
        RunAction(BW.CAMP_USER_INSERT, oRight, bOK)
        If bOK Then ReloadCampaign()
    End Sub

    Private Sub btnRemoveUser_Click(sender As Object, e As EventArgs) Handles btnRemoveUser.Click
        If grdUsers.ActiveRow Is Nothing Then Exit Sub
        Dim bOK As Boolean
        RunAction(BW.CAMP_USER_DELETE, CInt(GetValue(grdUsers.ActiveRow, "CU_ID")), bOK)
        If bOK Then ReloadCampaign()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click, btnPrintTotal.Click
        Dim frm As New frm_CAMP_Report
        ' Both print buttons share this handler, and the sender picks the total or the single
        ' report. Both are built from m_Campaign as last loaded, not from unsaved edits in the
        ' text boxes.
        If sender Is btnPrintTotal Then
            frm.ISPIS_Kampanja_Group_TOTAL(frm.rptViewer.LocalReport, m_Campaign)
        Else
            frm.ISPIS_Kampanja_Group_Single(frm.rptViewer.LocalReport, m_Campaign)
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Extended selection lets several items be picked for one status change.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "CompanyName", "Firma", 200, 0)
        GridSettingsColumns(grdItems, "Kontakt", "Kontakt", 150, 1)
        GridSettingsColumns(grdItems, "ADDRESS_CITY", "Mjesto", 100, 2)
        GridSettingsColumns(grdItems, "PHONE", "Telefon", 100, 3)
        GridSettingsColumns(grdItems, "EMAIL", "E-mail", 120, 4)
        GridSettingsColumns(grdItems, "BUSINESS_NAME", "Grupa", 100, 5)
        GridSettingsColumns(grdItems, "STATUS_NAME", "Status", 100, 6)
        GridSettingsColumns(grdItems, "DATE_MODIFIED", "Datum statusa", 100, 7, Infragistics.Win.HAlign.Right, "dd.MM.yyyy HH:mm")
        grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
    End Sub

    Private Sub grdUsers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdUsers.InitializeLayout
        GridSettingsColors(grdUsers, True)
        GridSettingsColumns(grdUsers, "USER_NAZIV", "Korisnik", 200, 0)
        GridSettingsColumns(grdUsers, "CU_CAN_ADMINISTRATE", "Administrira", 80, 1)
    End Sub
End Class

' Binds the items of a campaign the caller has already loaded, lets the user select rows and opens
' item history through the shared ShowItemHistory. LoadCampaign must be called before ShowDialog,
' and m_Campaign only keeps the campaign passed in. The result lives in grdCampaignContacts'
' selection, which btnChose and btnCancel shape before closing.
Imports DRATATO

''' <summary>
''' The items of one campaign (companies and contacts with their addresses and status), to pick
''' some of them: OK closes the dialog with the selected rows of grdCampaignContacts (the active
''' row when none is selected).
''' </summary>
Public Class frm_CAMP_CampaignItemList

    Private m_Campaign As CAMP_Campaign

    Public Sub LoadCampaign(ByVal oCampaign As CAMP_Campaign)
        m_Campaign = oCampaign
        lblTitle.Text = "Kampanja: " & oCampaign.Campaign_Title
        grdCampaignContacts.DataSource = oCampaign.dtItems
        lblCount.Text = If(oCampaign.dtItems Is Nothing, "0", CStr(oCampaign.dtItems.Rows.Count))
    End Sub

    ''' <summary>
    ''' Select all toggles every row; unchecking clears the whole selection, including rows picked
    ''' by hand.
    ''' </summary>
    Private Sub cbSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbSelectAll.CheckedChanged
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdCampaignContacts.Rows
            oRow.Selected = cbSelectAll.Checked
        Next
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' With nothing selected, the active row counts as the choice; with no active row either,
        ' OK returns an empty selection.
        If grdCampaignContacts.Selected.Rows.Count = 0 AndAlso grdCampaignContacts.ActiveRow IsNot Nothing Then grdCampaignContacts.ActiveRow.Selected = True
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Cancel leaves no selection, so the caller adds nothing.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdCampaignContacts.Rows
            oRow.Selected = False
        Next
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        If grdCampaignContacts.ActiveRow Is Nothing Then Exit Sub
        ' Opening the history runs its own wait dialog and leaves the selection untouched.
        frm_CAMP_Campaign.ShowItemHistory(CInt(GetValue(grdCampaignContacts.ActiveRow, "CC_ID")))
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape reuses the Cancel handler, so the selection is cleared the same way; the handler
        ' ignores its arguments.
        If e.KeyCode = Keys.Escape Then btnCancel_Click(Nothing, Nothing)
    End Sub

    Private Sub grdCampaignContacts_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdCampaignContacts.InitializeLayout
        GridSettingsColors(grdCampaignContacts, True)
        GridSettingsColumns(grdCampaignContacts, "CompanyName", "Firma", 200, 0)
        GridSettingsColumns(grdCampaignContacts, "Kontakt", "Kontakt", 150, 1)
        GridSettingsColumns(grdCampaignContacts, "ADDRES_STREET", "Adresa", 150, 2)
        GridSettingsColumns(grdCampaignContacts, "ADDRESS_CITY", "Mjesto", 100, 3)
        GridSettingsColumns(grdCampaignContacts, "STATUS_NAME", "Status", 100, 4)
        ' Extended selection allows several rows to be handed back at once.
        grdCampaignContacts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
    End Sub
End Class

Imports DRATATO

''' <summary>
''' One item of a campaign: the company, contact or group member it addresses, its status and note.
''' DAL_DB_CAMPAIGN.CAMPAIGNSCONTACTS_* read these members.
''' </summary>
Public Class CAMP_CampaignItem
    Public Property CC_ID As Integer
    Public Property Campaign_ID As Integer
    Public Property Contact_ID As Guid
    Public Property Company_ID As Integer
    Public Property Grupa_ID As Integer
    Public Property Status_ID As Integer
    Public Property StatusDate As Date = Now
    Public Property NoteID As Guid

    Public Sub New()
    End Sub

    ''' <summary>
    ''' An item for a picked row: companies (CompanyList) give COMPANY_ID, contacts and group members also ID / CONTACT_ID, group members GROUP_ID.
    ''' </summary>
    Public Sub New(ByVal iCampaignID As Integer, ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Campaign_ID = iCampaignID
        Company_ID = CInt(If(GetValue(oRow, "COMPANY_ID"), 0))
        Grupa_ID = CInt(If(GetValue(oRow, "GROUP_ID"), 0))
        Dim oContact As Object = If(GetValue(oRow, "CONTACT_ID"), If(oRow.Band.Columns.Exists("Kontakt"), GetValue(oRow, "ID"), Nothing))
        If oContact IsNot Nothing AndAlso Not IsDBNull(oContact) Then Guid.TryParse(oContact.ToString, Contact_ID)
    End Sub

    ''' <summary>
    ''' The history rows of the item (CMP_CAMPAIGNSHISTORY_GetBy_CC_ID).
    ''' </summary>
    Public Function GetHistory() As DataTable
        Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
        Return DAL.CAMPAIGNSHISTORY_GetBy_CC_ID(CC_ID)
    End Function
End Class

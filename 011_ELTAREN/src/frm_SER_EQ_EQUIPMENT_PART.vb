''' <summary>
''' Card of an equipment part: the equipment card with the part group (a template of type 2) as its template.
''' </summary>
Public Class frm_SER_EQ_EQUIPMENT_PART
    Inherits frm_SER_EQ_EQUIPMENT

    Public Sub New(ByVal sName As String, ByVal gPartGroupID As Guid, ByVal sPartGroupName As String)
        MyBase.New(sName, gPartGroupID, sPartGroupName)
        m_TemplateType = 2
        m_Equipment.PART_GROUP_ID = gPartGroupID
        m_Equipment.PART_GROUP_NAME = sPartGroupName
        lbltxtTemplate.Text = "Grupa djelova"
    End Sub

End Class

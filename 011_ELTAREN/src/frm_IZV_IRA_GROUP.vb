''' <summary>
''' Book of outgoing bills (IRA) summed per tax rate for the period (procedure IZV_IRA_BILLS_Get_By_Filter_GROUP).
''' </summary>
Public Class frm_IZV_IRA_GROUP
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Knjiga IRA - zbirno po poreznim stopama"
        USE_POSLOVNI_PROSTOR = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_IRA_GROUP
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"BROJ_RACUNA", "OSNOVICA", "PDV", "IZNOS"}
    End Function

End Class

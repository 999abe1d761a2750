''' <summary>
''' Margin (RUC) per bill: sales value without tax against the purchase value of the articles sold
''' (procedure IZV_RUC_Get_By_Filter).
''' </summary>
Public Class frm_IZV_FIN_RUC_BILL
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "RUC po računima"
        USE_POSLOVNI_PROSTOR = True
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_RUC
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"PRODAJNA_VRIJEDNOST", "NABAVNA_VRIJEDNOST", "RUC"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_RUC(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text)
    End Function

End Class

''' <summary>
''' Sales per day and tax rate: base, tax and value of the bill lines (procedure IZV_ZBIRNO_TAX_PO_DANIMA).
''' </summary>
Public Class frm_IZV_ZBIRNO_TAX_DANI
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        lblTitle.Text = "Porezi po danima"
        USE_POSLOVNI_PROSTOR = True
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_ZBIRNO_TAXES_PO_DANIMA
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"OSNOVICA", "PDV", "IZNOS"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_Zbirno_TAXES_PO_DANIMA(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text)
    End Function

End Class

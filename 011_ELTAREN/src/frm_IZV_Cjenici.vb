''' <summary>
''' Customer price lists: the special prices and discounts agreed with partners, per article or article
''' group (procedure FIN_CJENICI_GetBy_FILTER).
''' </summary>
Public Class frm_IZV_Cjenici
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Cjenici kupaca"
        USE_DATE = False
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 741
    End Function

End Class

''' <summary>
''' Partners blocked for sale, with who blocked them and when (procedure BASE_COMPANY_GetAllBlockedCompanies).
''' </summary>
Public Class frm_IZV_LISTA_BLOKIRANIH_FIRMI
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal bSelectMode As Boolean)
        MyBase.New(New BASE_FILTER, bSelectMode)
        lblTitle.Text = "Lista blokiranih partnera"
        USE_DATE = False
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_COMPANY_GetAllBlockedCompanies
    End Function

End Class

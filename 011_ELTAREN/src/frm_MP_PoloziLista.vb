''' <summary>
''' Cash pay-ins / pay-outs (polozi) of the business premises and payment device in a period (MP_POLOZI_GetByFilter, action 771).
''' </summary>
Public Class frm_MP_PoloziLista
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Lista pologa"
        USE_POSLOVNI_PROSTOR = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 771
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"PLZ_IZNOS"}
    End Function
End Class

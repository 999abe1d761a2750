''' <summary>
''' Discounts given in retail: per article the value before discount, the discount and the value sold
''' (procedure IZV_REKAKLULACIJA_POPUSTA_Get_By_Filter).
''' </summary>
Public Class frm_IZV_MP_RekapPopusta
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Rekapitulacija popusta"
        USE_POSLOVNI_PROSTOR = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 7691
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"KOLICINA", "IZNOS_BEZ_POPUSTA", "POPUST", "IZNOS"}
    End Function

End Class

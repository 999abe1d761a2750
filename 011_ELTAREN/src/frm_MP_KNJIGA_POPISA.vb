''' <summary>
''' Book of inventory (knjiga popisa) of the retail warehouse: documents that raised or lowered its value at retail prices in the period (MP_KNJIGA_POPISA, action 757).
''' </summary>
Public Class frm_MP_KNJIGA_POPISA
    Inherits frm_MP_SKLADISTE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode, "Knjiga popisa", 757)
    End Sub
End Class

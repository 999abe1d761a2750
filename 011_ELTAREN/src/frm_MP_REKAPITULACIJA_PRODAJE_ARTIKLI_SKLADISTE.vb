''' <summary>
''' Recapitulation of the retail warehouse's sales by article in the period (MP_REKAPITULACIJA_PRODAJE_ARTIKALA, action 767).
''' </summary>
Public Class frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE
    Inherits frm_MP_SKLADISTE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode, "Rekapitulacija prodaje po artiklima", 767)
    End Sub
End Class

''' <summary>
''' Recapitulation of the retail warehouse's sales by article in the period (MP_REKAPITULACIJA_PRODAJE_ARTIKALA, action 767).
''' </summary>
Public Class frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Rekapitulacija prodaje po artiklima - " & m_Filter.SKLADISTE
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = New Date(If(m_Filter.YEAR > 0, m_Filter.YEAR, Now.Year), 1, 1)
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.YEAR = If(m_Filter.DateFrom = Date.MinValue, Now.Year, m_Filter.DateFrom.Year)
        SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 767
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ZADUZENJE", "RAZDUZENJE", "KOLICINA", "IZNOS"}
    End Function
End Class

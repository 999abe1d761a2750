''' <summary>
''' Articles whose retail price on the retail warehouse does not match the price they are carried at on a date (MP_NEUSKLADJENI_ARTIKLI, action 764).
''' </summary>
Public Class frm_MP_NeuskladjeniArtikli
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Neusklađeni artikli - " & m_Filter.SKLADISTE
        If m_Filter.DateTo = Date.MinValue Then m_Filter.DateTo = Now
    End Sub

    Protected Overrides Sub SetFilterExtra()
        If m_Filter.DateTo = Date.MinValue Then m_Filter.DateTo = DateToMaxHour(Now)
        SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 764
    End Function
End Class

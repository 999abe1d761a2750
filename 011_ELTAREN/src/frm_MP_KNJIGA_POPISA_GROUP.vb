''' <summary>
''' Book of inventory grouped by document (MP_KNJIGA_POPISA_GROUP_DOKUMENTI, action 761).
''' </summary>
Public Class frm_MP_KNJIGA_POPISA_GROUP
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Knjiga popisa - grupirano po dokumentima - " & m_Filter.SKLADISTE
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = New Date(If(m_Filter.YEAR > 0, m_Filter.YEAR, Now.Year), 1, 1)
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.YEAR = If(m_Filter.DateFrom = Date.MinValue, Now.Year, m_Filter.DateFrom.Year)
        SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 761
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ZADUZENJE", "RAZDUZENJE", "KOLICINA", "IZNOS"}
    End Function
End Class

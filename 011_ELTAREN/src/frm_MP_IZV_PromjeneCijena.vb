''' <summary>
''' Report of the retail price changes of the warehouse in a period: the records with their price
''' difference (MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter, action 758).
''' </summary>
Public Class frm_MP_IZV_PromjeneCijena
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal bMultiSelect As Boolean)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Promjene cijena - " & m_Filter.SKLADISTE
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = New Date(Now.Year, Now.Month, 1)
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.YEAR = If(m_Filter.DateFrom = Date.MinValue, 0, m_Filter.DateFrom.Year)
        SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 758
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"RAZLIKA_MPC"}
    End Function

End Class

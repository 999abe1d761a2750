''' <summary>
''' Stock of a warehouse on a date with purchase and retail values (RM_STANJE_BY_FILTER, action 606); the date is
''' the end of the chosen period. In select mode OK hands the chosen rows back in CHOSED_ROWS.
''' </summary>
Public Class frm_RM_IZV_Skladiste
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal bMultiSelect As Boolean)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = DateToMaxHour(Now)
        m_Filter.DateTo = m_Filter.DateFrom
        lblTitle.Text = "Stanje skladišta - " & m_Filter.SKLADISTE
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.DateFrom = If(m_Filter.DateTo = Date.MinValue, DateToMaxHour(Now), m_Filter.DateTo)
        m_FilterIspis = "Skladište: " & m_Filter.SKLADISTE & vbCrLf & "Stanje na dan " & Mod_Main.DateToString(m_Filter.DateFrom)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 606
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"STANJE", "NAB_VRIJEDNOST", "MPC_VRIJEDNOST"}
    End Function

End Class

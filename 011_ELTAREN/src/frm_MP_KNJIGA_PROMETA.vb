''' <summary>
''' Book of retail turnover (knjiga prometa) of the business premises for a year, day by day (MP_KNJIGA_PROMETA, action 766).
''' </summary>
Public Class frm_MP_KNJIGA_PROMETA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Knjiga prometa"
        USE_POSLOVNI_PROSTOR = True
        USE_DATE = False
        If m_Filter.YEAR = 0 Then m_Filter.YEAR = Now.Year
    End Sub

    Protected Overrides Sub SetFilterExtra()
        If m_Filter.YEAR = 0 Then m_Filter.YEAR = Now.Year
        SetIspisFilter("Godina: " & m_Filter.YEAR)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 766
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"GOTOVINA", "KARTICE", "OSTALO", "UKUPNO"}
    End Function
End Class

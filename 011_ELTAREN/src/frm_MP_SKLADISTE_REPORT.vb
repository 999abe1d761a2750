''' <summary>
''' The retail warehouse's period reports (frm_MP_KNJIGA_POPISA, _GROUP, frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE):
''' the filter's warehouse (the default one where none is set), the year's start as the period's start, the
''' report's action, and the charged / discharged / quantity / amount totals.
''' </summary>
Public Class frm_MP_SKLADISTE_REPORT
    Inherits frm_IZV_BASE_REPORT

    Private m_Action As Integer

    ''' <param name="sTitle">the title before the warehouse's name</param>
    ''' <param name="iAction">the frm_BASE_DB_Get action that runs the report's procedure</param>
    Protected Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal sTitle As String, ByVal iAction As Integer)
        MyBase.New(oFilter, bSelectMode)
        m_Action = iAction
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = sTitle & " - " & m_Filter.SKLADISTE
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = New Date(If(m_Filter.YEAR > 0, m_Filter.YEAR, Now.Year), 1, 1)
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.YEAR = If(m_Filter.DateFrom = Date.MinValue, Now.Year, m_Filter.DateFrom.Year)
        SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return m_Action
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ZADUZENJE", "RAZDUZENJE", "KOLICINA", "IZNOS"}
    End Function
End Class

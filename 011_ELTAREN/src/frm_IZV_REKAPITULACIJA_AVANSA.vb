''' <summary>
''' Advance bills of the period, which final bill used each and what is still open
''' (procedure IZV_REKAPITULACIJA_AVANSI; the callers' INDEX marks the menu it was opened from, 1 = wholesale).
''' </summary>
Public Class frm_IZV_REKAPITULACIJA_AVANSA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Rekapitulacija avansa"
        USE_PAYMENT_TYPE = True
        m_Filter.NO_STORNED_BILL = True
        m_Filter.INCLUDE_RACUNI_AVANSI = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 715
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"IZNOS", "ISKORISTENO", "OTVORENO"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_RekapitulacijaAvansa(frm.rptViewer.LocalReport, m_dvResult, lblResult.Text)
    End Function

End Class

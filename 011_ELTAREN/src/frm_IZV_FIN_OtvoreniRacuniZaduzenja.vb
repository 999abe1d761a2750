''' <summary>
''' Open bills: every outgoing bill not yet paid in full as at the chosen day, with days past its due
''' date (procedure IZV_FIN_OTVORENI_RACUNI_ZADUZENJA). The day is the end of the period; payments and
''' bills up to it count.
''' </summary>
Public Class frm_IZV_FIN_OtvoreniRacuniZaduzenja
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Otvoreni računi"
        USE_PAYMENT_TYPE = True
        If m_Filter.DateFrom.Equals(Date.MinValue) Then m_Filter.DateFrom = Now
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_FIN_OTVORENI_RACUNI_ZADUZENJA
    End Function

    Protected Overrides Sub SetFilterExtra()
        ' Payments (DateFrom) and bills (DateTo) are both counted up to the end of the chosen period.
        If cbDate.Checked Then m_Filter.DateFrom = m_Filter.DateTo
    End Sub

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"IZNOS", "PLACENO", "OTVORENO"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_DuzniciRacuniLista(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text, lblTitle.Text)
    End Function

End Class

''' <summary>
''' IOS (statement of open items) of a partner as at a day: its bills not paid in full
''' (procedure IZV_FIN_IOS, by the partner's OIB).
''' </summary>
Public Class frm_IZV_IOS
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        lblTitle.Text = "IOS - izvod otvorenih stavaka"
        USE_PAYMENT_TYPE = True
        USE_COMPANY = True
        ' The callers give the day in DateFrom; the list is as at the end of that day (dtEnd).
        If m_Filter.DateTo.Equals(Date.MinValue) AndAlso Not m_Filter.DateFrom.Equals(Date.MinValue) Then m_Filter.DateTo = m_Filter.DateFrom
        dtStart.Visible = False
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_IOS
    End Function

    Protected Overrides Sub SetFilterExtra()
        ' Open items as at the end of the period: everything up to that day counts.
        m_Filter.DateFrom = Nothing
        m_Filter.OIB = If(m_Filter.CompanyID > 0, New BASE_Company(m_Filter.CompanyID, "").OIB, "")
    End Sub

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"IZNOS", "PLACENO", "OTVORENO"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        If m_Filter.CompanyID <= 0 Then
            MessageBox.Show("Za ispis IOS-a odaberite partnera!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return frm.FIN_ISPIS_IOS(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text, m_Filter)
    End Function

End Class

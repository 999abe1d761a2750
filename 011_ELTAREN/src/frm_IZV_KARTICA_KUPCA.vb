''' <summary>
''' Partner card: its bills (debit) and payments (credit) of the period in date order with the running
''' balance (procedure IZV_FIN_KARTICA_KUPCA; INDEX is the card type of BASE_FILTER.KARTICA_TYPE).
''' </summary>
Public Class frm_IZV_KARTICA_KUPCA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        lblTitle.Text = "Kartica kupca"
        USE_PAYMENT_TYPE = True
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_KARTICA_KUPCA
    End Function

    Protected Overrides Sub SetFilterExtra()
        m_Filter.OIB = If(m_Filter.CompanyID > 0, New BASE_Company(m_Filter.CompanyID, "").OIB, "")
    End Sub

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"DUGUJE", "POTRAZUJE"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        If m_Filter.CompanyID <= 0 Then
            MessageBox.Show("Za ispis kartice odaberite partnera!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return frm.FIN_ISPIS_KARTICA_KUPCA(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text, m_Filter)
    End Function

End Class

''' <summary>
''' Sales per article group for the period: quantity, value without tax, tax and value
''' (procedure FIN_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA).
''' </summary>
Public Class frm_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPAMA_ARTIKALA
    Inherits frm_IZV_BASE_REPORT

    ''' <summary>
    ''' The language runs the base constructor first, so the title and both USE_ flags are set only
    ''' after MyBase.New has returned.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Rekapitulacija prodaje po grupama artikala"
        USE_POSLOVNI_PROSTOR = True
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 713
    End Function

    ''' <summary>
    ''' A new array is built on each call, so a caller that changes it does not affect later calls.
    ''' </summary>
    Protected Overrides Function TotalColumns() As String()
        Return New String() {"KOLICINA", "OSNOVICA", "PDV", "IZNOS"}
    End Function

    ''' <summary>
    ''' Passes the result table and lblResult's current text to the report method on frm, and
    ''' returns that method's Boolean unchanged.
    ''' </summary>
    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text)
    End Function

End Class

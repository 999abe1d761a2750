''' <summary>
''' Sales per day of the period: number of bills and their value (procedure FIN_IZV_PRODAJE_GRUPNI_PERIOD;
''' INDEX of the filter limits it to one day of the week, 0 = all days).
''' </summary>
Public Class frm_IZV_PRODAJA_PERIODICNA_DANI
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Prodaja po danima"
        USE_POSLOVNI_PROSTOR = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 711
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"BROJ_RACUNA", "IZNOS"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Dim oRep As New FIN_REPORT With {.DT_TIMPUT = m_dtResult, .FILTER_ISPIS = lblResult.Text, .IMAGE_1 = New Bitmap(1, 1),
            .COUNT_TOTAL = GetTotal("BROJ_RACUNA"), .VALUE_TOTAL = GetTotal("IZNOS"), .REPORT_TITLE = lblTitle.Text}
        Return frm.FIN_ISPIS_PRODAJA_PO_DANIMA(frm.rptViewer.LocalReport, oRep)
    End Function

End Class

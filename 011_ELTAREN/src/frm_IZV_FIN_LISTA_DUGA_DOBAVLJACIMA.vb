''' <summary>
''' What is owed to suppliers: per supplier the incoming bills of the period, what is paid of them and
''' what is still open (procedure IZV_FIN_DUG_DOBAVLJACIMA).
''' </summary>
Public Class frm_IZV_FIN_LISTA_DUGA_DOBAVLJACIMA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Lista dugovanja dobavljačima"
        USE_FIND = True
        USE_PAYMENT_TYPE = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_DUGOVANJE_DOBAVLJACIMA
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"IZNOS", "PLACENO", "OTVORENO"}
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_DuzniciLista(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text, lblTitle.Text)
    End Function

End Class

''' <summary>
''' Recapitulation of seller orders: the order lines of the period (FIN_SELLERORDERARTICALS_Get_By_Filter on the
''' caller's filter) with quantity and amount totals; Ispis previews them as a sales recap report. bLoadOnOpen runs the
''' search when the window opens.
''' </summary>
Public Class frm_FIN_IZV_REKAPITULACIJA_SO
    Inherits frm_FIN_LISTA_BASE

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bLoadOnOpen As Boolean, ByVal sTitle As String)
        MyBase.New()
        Me.Text = If(sTitle <> "", sTitle, "Rekapitulacija naloga")
        btnOpen.Visible = False
        SetFilter(oFilter, False, bLoadOnOpen)
    End Sub

    Protected Overrides Function LoadList() As DataTable
        Return New DAL_DB_FINANCE(G_ConString).SELLERORDERARTICALS_Get_By_Filter(m_Filter)
    End Function

    Protected Overrides Function TotalText() As String
        Return "Stavki: " & m_dtResult.Rows.Count & "   količina: " & DoubleToString(SumColumn("SOA_COUNT")) & "   iznos: " & DoubleToString(SumColumn("SOA_TOTAL"))
    End Function

    Protected Overrides Function PrintList(ByVal frmRep As frm_Report) As Boolean
        Return frmRep.FIN_ISPIS_REK_PROD_ARTIKALA(frmRep.rptViewer.LocalReport, m_dtResult, Me.Text & ": " & lblFilter.Text)
    End Function

End Class

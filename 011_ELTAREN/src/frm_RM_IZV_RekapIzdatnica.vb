''' <summary>
''' Recapitulation of issue notes (izdatnice) by cost centre for a period (RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA);
''' the text filter is the cost centre. iTipSkladista is the warehouse kind the caller works with; with
''' bAutoFindOnLoad False the period can be changed before the first search.
''' </summary>
Public Class frm_RM_IZV_RekapIzdatnica
    Inherits frm_IZV_BASE_REPORT

    Protected m_TipSkladista As Integer

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal iTipSkladista As Integer, Optional ByVal bAutoFindOnLoad As Boolean = False)
        MyBase.New(oFilter, bSelectMode)
        m_TipSkladista = iTipSkladista
        USE_FIND = True
        stat_lblFIND_text.Text = "Mjesto troška"
        txtFind.Text = If(m_Filter.MJESTO_TROSKA, "")
        lblTitle.Text = "Rekapitulacija izdatnica po mjestu troška"
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.MJESTO_TROSKA = m_Filter.FindString
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SKLADISTA(G_ConString).RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"IZLAZ", "IZNOS_NABAVA"}
    End Function

End Class

''' <summary>
''' Recapitulation of goods in and out of a warehouse for a period (RM_IZV_REKAP_UI): per document kind the number of
''' documents, quantities in and out and their purchase and retail values. iTipSkladista is the warehouse kind the caller works with.
''' </summary>
Public Class frm_RM_IZV_RekapUlazaIzlaza
    Inherits frm_IZV_BASE_REPORT

    Protected m_TipSkladista As Integer

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal iTipSkladista As Integer)
        MyBase.New(oFilter, bSelectMode)
        m_TipSkladista = iTipSkladista
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Rekapitulacija ulaza / izlaza - " & m_Filter.SKLADISTE
    End Sub

    Protected Overrides Sub SetFilterExtra()
        If m_Filter.SKLADISTE_ID > 0 Then SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SKLADISTA(G_ConString).RM_IZV_REKAP_UI(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ULAZ", "IZLAZ", "NV", "MV"}
    End Function

End Class

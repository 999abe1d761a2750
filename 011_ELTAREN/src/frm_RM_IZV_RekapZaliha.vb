''' <summary>
''' Recapitulation of stock (zalihe) of a warehouse for a period (RM_RekapitulacijaArtikala): per article the
''' opening stock, goods in and out and closing stock.
''' </summary>
Public Class frm_RM_IZV_RekapZaliha
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Rekapitulacija zaliha - " & m_Filter.SKLADISTE
    End Sub

    Protected Overrides Sub SetFilterExtra()
        If m_Filter.SKLADISTE_ID > 0 Then SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SKLADISTA(G_ConString).RM_RekapitulacijaArtikala(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"POCETNO_STANJE", "ULAZ", "IZLAZ", "STANJE"}
    End Function

End Class

''' <summary>
''' Recapitulation of warehouse documents for a period (MR_IZV_REKAKLULACIJA_SKL_DOC): the lines of the
''' warehouse's documents with quantities in and out and their purchase values.
''' iTipSkladista is the warehouse kind the caller works with (3 from the back office). Double click opens
''' the document.
''' </summary>
Public Class frm_RM_IZV_RekapSklDoc
    Inherits frm_IZV_BASE_REPORT

    Protected m_TipSkladista As Integer

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal iTipSkladista As Integer)
        MyBase.New(oFilter, bSelectMode)
        m_TipSkladista = iTipSkladista
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Rekapitulacija skladišnih dokumenata - " & m_Filter.SKLADISTE
    End Sub

    Protected Overrides Sub SetFilterExtra()
        If m_Filter.SKLADISTE_ID > 0 Then SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SKLADISTA(G_ConString).MR_IZV_REKAKLULACIJA_SKL_DOC(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ULAZ", "IZLAZ", "IZNOS_NABAVA"}
    End Function

    Private Sub grdItems_DoubleClickOpen(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If bIsSelectActive OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        Show_RM_DocumentDetail(CInt(GetValue(grdItems.ActiveRow, "SDZ_ID")))
    End Sub

End Class

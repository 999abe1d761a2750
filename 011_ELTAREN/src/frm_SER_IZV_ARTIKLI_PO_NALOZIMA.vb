''' <summary>
''' Articles used on service orders for a period (SER_IZV_Artikli_GetBy_FILTER, the filter's INDEX chooses the
''' grouping); the title comes from the caller.
''' </summary>
Public Class frm_SER_IZV_ARTIKLI_PO_NALOZIMA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal sTitle As String)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.DateFrom = Date.MinValue Then
            m_Filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            m_Filter.DateTo = Now
        End If
        lblTitle.Text = sTitle
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SERVIS(G_ConString).SER_IZV_Artikli_GetBy_FILTER(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"KOLICINA", "IZNOS"}
    End Function

End Class

''' <summary>
''' Book of norms (normativi): every norm with its article and materials (NORMATIVS_GetByFilter); the text
''' filter narrows by name.
''' </summary>
Public Class frm_IZV_NORMATIVS
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        USE_DATE = False
        USE_FIND = True
        lblTitle.Text = "Knjiga normativa"
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_NORMATIV(G_ConString).NORMATIVS_GetByFilter(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

End Class

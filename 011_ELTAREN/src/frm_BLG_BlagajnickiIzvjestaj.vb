''' <summary>
''' Cash-desk report (blagajnički izvještaj) of one cash desk for a period (BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter):
''' the payments in and out with their amounts. The cash desk comes in the filter (BLAGAJNA_ID, BLAGAJNA).
''' </summary>
Public Class frm_BLG_BlagajnickiIzvjestaj
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Blagajnički izvještaj - " & m_Filter.BLAGAJNA
    End Sub

    Protected Overrides Sub SetFilterExtra()
        If m_Filter.BLAGAJNA_ID > 0 Then SetIspisFilter("Blagajna: " & m_Filter.BLAGAJNA)
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_BLAGAJNA(G_ConString).BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"UPLATA", "ISPLATA"}
    End Function

End Class

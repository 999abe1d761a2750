''' <summary>
''' Card-terminal (MONRI) transactions for a period (FIN_TRANSACTIONS_MONRI_Get_By_Filter), with their amounts.
''' </summary>
Public Class frm_IZV_MONRI_Transactions
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Transakcije kartičnog terminala (MONRI)"
    End Sub

    ''' <summary>
    ''' Fetches the rows for the current m_Filter from DAL_DB_MONRI. Any exception is caught, its
    ''' message goes into sError through GetErrorMessage, and Nothing is returned.
    ''' </summary>
    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_MONRI(G_ConString).FIN_TRANSACTIONS_MONRI_Get_By_Filter(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only TM_AMOUNT is named for totals.
    ''' </summary>
    Protected Overrides Function TotalColumns() As String()
        Return New String() {"TM_AMOUNT"}
    End Function

End Class

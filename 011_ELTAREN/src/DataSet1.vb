' Extends the generated dtREZ table with a ColumnChanging handler that tests for RS_DESCRIPTION
' changes.
Partial Class DataSet1
    Partial Class dtREZDataTable

        ''' <summary>
        ''' Raised before the proposed value is stored in the row.
        ''' </summary>
        Private Sub dtREZDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.RS_DESCRIPTIONColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class

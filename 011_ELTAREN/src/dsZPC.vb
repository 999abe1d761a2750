' Handles this table's ColumnChanging event, which fires before a new value is stored, and singles
' out changes to RAZLIKA_OSNOVICA.
Partial Class dsZPC
    Partial Class dtZPCDataTable

        Private Sub dtZPCDataTable_ColumnChanging(sender As System.Object, e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.RAZLIKA_OSNOVICAColumn.ColumnName) Then

            End If

        End Sub

    End Class

End Class

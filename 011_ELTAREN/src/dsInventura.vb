' Adds to the typed dataset's dtStavkeDataTable a handler that the table itself raises before any
' column value changes.
Partial Class dsInventura
    Partial Class dtStavkeDataTable

        Private Sub dtStavkeDataTable_ColumnChanging(sender As System.Object, e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If e.Column.ColumnName = Me.ART_SIFRA_DOBAVLJACAColumn.ColumnName Then
            End If

        End Sub

    End Class

End Class

' Adds a handler to the dataset's table class that runs before each column value changes.
Partial Class dsMjerenja
    Partial Class dtMjerenjaDataTable

        ''' <summary>
        ''' Runs before each proposed value is stored, and the check compares columns by name only.
        ''' </summary>
        Private Sub dtMjerenjaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.ContactNameColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class

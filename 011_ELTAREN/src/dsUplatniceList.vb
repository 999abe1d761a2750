' Handles the typed table's ColumnChanging event, which fires before a new value is stored, and
' singles out changes to PRIMATELJ_LONG.
Partial Class dsUplatniceList
    Partial Class dtUplatniceDataTable

        ''' <summary>
        ''' Runs for every column edit on any row of this table.
        ''' </summary>
        Private Sub dtUplatniceDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares the columns by name rather than by object reference.
            If (e.Column.ColumnName = Me.PRIMATELJ_LONGColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class

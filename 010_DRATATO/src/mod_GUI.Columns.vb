Partial Public Module mod_GUI

    ''' <summary>
    ''' The five- and six-argument calls (no alignment / no format): callers also omit H_align, FORMAT
    ''' and isLinked of the long form in the middle of their argument lists, so both long forms have
    ''' optional tails; these forms keep the short calls unambiguous and do what the short form does.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer)
        GridSettingsColumns(oGrid, ColumnName, ColumsCaptation, width, Visibleposition, Infragistics.Win.HAlign.Default, CType(Nothing, String))
    End Sub

    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer, ByVal H_align As Infragistics.Win.HAlign)
        GridSettingsColumns(oGrid, ColumnName, ColumsCaptation, width, Visibleposition, H_align, CType(Nothing, String))
    End Sub

End Module

Imports DRATATO

''' <summary>
''' Bill grids of the bill lists. Kind 17 (fiscal check): the bills of the given list that carry a
''' protection code (ZKI) but no JIR, i.e. issued but not confirmed by the tax office.
''' Other kinds show the table as it is (DRATATO's frm_ITEM_GRID).
''' </summary>
Public Class frm_ITEM_GRID_FIN
    Inherits DRATATO.frm_ITEM_GRID

    Public Sub New(ByVal iGridType As Integer, ByVal oDT As DataTable, ByVal bReadOnly As Boolean, ByVal bMultiSelect As Boolean, ByVal bOption1 As Boolean)
        MyBase.New(iGridType, SelectRows(iGridType, oDT), bReadOnly, bMultiSelect)
        If iGridType = 17 Then Text = "Računi bez JIR-a"
    End Sub

    Private Shared Function SelectRows(ByVal iGridType As Integer, ByVal oDT As DataTable) As DataTable
        If iGridType <> 17 OrElse oDT Is Nothing OrElse Not oDT.Columns.Contains("BL_FIS_JIR") Then Return oDT
        Dim dt As DataTable = oDT.Clone()
        dt.TableName = "Računi bez JIR-a"
        For Each r As DataRow In oDT.Rows
            Dim sZKI As String = If(oDT.Columns.Contains("BL_FIS_ZASTITNI_KOD"), GetStringValue(r, "BL_FIS_ZASTITNI_KOD"), "x")
            If GetStringValue(r, "BL_FIS_JIR").Trim = "" AndAlso sZKI.Trim <> "" Then dt.ImportRow(r)
        Next
        Return dt
    End Function

End Class

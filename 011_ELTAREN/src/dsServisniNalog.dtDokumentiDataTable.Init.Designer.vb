Option Strict Off
Option Explicit On

Partial Class dsServisniNalog

    Partial Public Class dtDokumentiDataTable

        Friend Sub InitVars()
            Me.columnMediaFullPath = MyBase.Columns("MediaFullPath")
            Me.columnMediaName = MyBase.Columns("MediaName")
            Me.columnMediaExt = MyBase.Columns("MediaExt")
        End Sub

        Private Sub InitClass()
            Me.columnMediaFullPath = New Global.System.Data.DataColumn("MediaFullPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaFullPath)
            Me.columnMediaName = New Global.System.Data.DataColumn("MediaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaName)
            Me.columnMediaExt = New Global.System.Data.DataColumn("MediaExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaExt)
        End Sub

        Public Function NewdtDokumentiRow() As dtDokumentiRow
            Return CType(Me.NewRow, dtDokumentiRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtDokumentiDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtDokumentiRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtDokumentiRow)
        End Function

    End Class

End Class

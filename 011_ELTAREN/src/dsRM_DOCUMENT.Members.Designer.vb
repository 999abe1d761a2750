Option Strict Off
Option Explicit On

' Members of the typed tables that their designer parts name but none declares, in the generator's form.
Partial Public Class dsRM_DOCUMENT

    Partial Public Class RM_ZAGLAVLJEDataTable

        Public Event RM_ZAGLAVLJERowChanging As RM_ZAGLAVLJERowChangeEventHandler

        Public Event RM_ZAGLAVLJERowChanged As RM_ZAGLAVLJERowChangeEventHandler

        Public Event RM_ZAGLAVLJERowDeleting As RM_ZAGLAVLJERowChangeEventHandler

        Public Event RM_ZAGLAVLJERowDeleted As RM_ZAGLAVLJERowChangeEventHandler

    End Class

    Partial Public Class RM_ZAVISNI_TROSAKDataTable

        Public Event RM_ZAVISNI_TROSAKRowChanged As RM_ZAVISNI_TROSAKRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSDZ_ID = MyBase.Columns("SDZ_ID")
            Me.columnSDZ_OPIS = MyBase.Columns("SDZ_OPIS")
            Me.columnSDZ_PRICE = MyBase.Columns("SDZ_PRICE")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSDZ_ID = New Global.System.Data.DataColumn("SDZ_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_ID)
            Me.columnSDZ_OPIS = New Global.System.Data.DataColumn("SDZ_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_OPIS)
            Me.columnSDZ_PRICE = New Global.System.Data.DataColumn("SDZ_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_PRICE)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RM_ZAVISNI_TROSAKRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RM_ZAVISNI_TROSAKRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RM_ZAVISNI_TROSAKRowChanged(Me, New RM_ZAVISNI_TROSAKRowChangeEvent(CType(e.Row, RM_ZAVISNI_TROSAKRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RM_ZAVISNI_TROSAKRowChanging(Me, New RM_ZAVISNI_TROSAKRowChangeEvent(CType(e.Row, RM_ZAVISNI_TROSAKRow), e.Action))
        End Sub

    End Class

End Class

Option Strict Off
Option Explicit On

' The row constructor of the typed row, which none of its designer parts holds, in the generator's form.
Partial Public Class dsRM_DOCUMENT

    Partial Public Class RM_ZAGLAVLJERow
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRM_ZAGLAVLJE = CType(Me.Table, RM_ZAGLAVLJEDataTable)
        End Sub
    End Class

End Class

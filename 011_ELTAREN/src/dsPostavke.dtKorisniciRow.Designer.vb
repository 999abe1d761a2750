Option Strict Off
Option Explicit On

' The row constructor of the typed row, which none of its designer parts holds, in the generator's form.
Partial Public Class dsPostavke

    Partial Public Class dtKorisniciRow
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtKorisnici = CType(Me.Table, dtKorisniciDataTable)
        End Sub
    End Class

End Class

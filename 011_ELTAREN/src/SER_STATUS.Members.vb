''' <summary>Status filter value meaning "no status chosen" (0): the lists show every status.</summary>
Partial Public Class SER_Status
    Public Const NE_DEFINISAN As Integer = 0
End Class

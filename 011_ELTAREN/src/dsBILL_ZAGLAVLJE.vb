Partial Public Class dsBILL_ZAGLAVLJE
End Class

''' <summary>Copies of the additional print (a document printed beside the main one): one.</summary>
Partial Public Class BASE_PrintReport
    Public bw_ADDITIONAL_PRINT As Integer = 1
End Class

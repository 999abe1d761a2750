''' <summary>A KPD classification code chosen from the code list (KPD_Get_ITEM): "" when none.</summary>
Public Class KPD_ITEM
    Public SIFRA As String = ""
    Public NAZIIV As String = ""
End Class

''' <summary>
''' Book of inventory grouped by document (MP_KNJIGA_POPISA_GROUP_DOKUMENTI, action 761).
''' </summary>
Public Class frm_MP_KNJIGA_POPISA_GROUP
    Inherits frm_MP_SKLADISTE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode, "Knjiga popisa - grupirano po dokumentima", 761)
    End Sub
End Class

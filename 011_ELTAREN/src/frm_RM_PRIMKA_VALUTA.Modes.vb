''' <summary>
''' The names frm_RM_PRIMKA_VALUTA's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one) and the partner-list kind it opens (frm_BASE_CompanyList lists all partners for every kind).
''' </summary>
Partial Public Class frm_RM_PRIMKA_VALUTA

    Private Enum CompanyType
        Ustanova = 1
    End Enum

End Class

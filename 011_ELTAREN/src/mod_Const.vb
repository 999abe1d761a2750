''' <summary>
''' Constants the warehouse forms name through mod_Const: the search fields of frm_FIN_ArticleList
''' (1 code, 2 name, 3 code, name or barcode).
''' </summary>
Partial Module mod_Const

    Public Enum FieldSearchArtiklList
        CODE = 1
        NAZIV = 2
        ART_BAR_KOD = 3
    End Enum

End Module

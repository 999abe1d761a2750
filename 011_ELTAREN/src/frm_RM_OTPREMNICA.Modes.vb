''' <summary>
''' The names frm_RM_OTPREMNICA's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one) and its document type (3 otpremnica, as frm_Report prints it).
''' </summary>
Partial Public Class frm_RM_OTPREMNICA

    Private Enum enum_FROM_ACTION_MODE
        EDIT_MODE = 1
        READONLY_MODE = 2
        INSERT_MODE = 3
    End Enum

    Private Enum DOC_TYPES
        OTPREMNICA = 3
    End Enum

    ''' <summary>Search fields of frm_FIN_ArticleList: 1 code, 2 name, 3 code, name or barcode.</summary>
    Private Enum ARTICAL_SEARCH
        SIFRA_ARTIKLA = 1
        NAZIV = 2
        ART_BAR_KOD = 3
    End Enum

    Private Enum Mode
        EDITIRANJE = 1
        PREGLED = 2
        DODAVANJE = 3
    End Enum

End Class

''' <summary>
''' The names frm_RM_ZAMJENA_ARTIKALA's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one), its export action (frm_BASE_DB_Get 510, EXPORT_TELRAVO_SKLDOC_By_Filter, as the other warehouse documents) and cost-type list (frm_ITEM_LIST TROSKOVI).
''' </summary>
Partial Public Class frm_RM_ZAMJENA_ARTIKALA

    Private Enum eExeAction
        GET_ARTICLES_RM_KALK_DOC_FOR_EXPORT = 510
    End Enum

    Private Enum eLISTTYPE
        Tipovi_Troskova = 13
    End Enum

End Class

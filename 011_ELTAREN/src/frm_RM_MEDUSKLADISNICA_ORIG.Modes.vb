''' <summary>
''' The names frm_RM_MEDUSKLADISNICA_ORIG's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one) and its document type (7, as frm_Report prints it).
''' </summary>
Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG

    Private Enum DocumentType
        MedusSkladisnica = 7
    End Enum

End Class

''' <summary>
''' The names frm_RM_POVRAT_DOBAVLJACU's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one) and its document type (5, the one number frm_Report's list leaves to the generic print).
''' </summary>
Partial Public Class frm_RM_POVRAT_DOBAVLJACU

    Private Enum BASE_FORM_MODES
        MODE_EDIT = 1
        MODE_READONLY = 2
        MODE_ADD = 3
    End Enum

    Private Enum RM_DOCUMENT_TYPE
        POVRAT_DOBAVLJACU = 5
    End Enum

End Class

''' <summary>
''' The names frm_RM_INVENTURA's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_INVENTURA

    Private Enum ENUM_EDIT_MODES
        EDIT = 1
        READ_ONLY = 2
        ADD = 3
    End Enum

End Class

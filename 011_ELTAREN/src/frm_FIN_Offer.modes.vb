''' <summary>
''' The names frm_FIN_Offer's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_Offer

    Private Enum ENUM_FORM_MODE
        ENUM_FORM_MODE_ADD = 3
    End Enum

End Class

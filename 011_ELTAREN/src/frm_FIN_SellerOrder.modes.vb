''' <summary>
''' The names frm_FIN_SellerOrder's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_SellerOrder

    Private Enum ENUM_MODE
        INSERT_MODE = 3
    End Enum

End Class

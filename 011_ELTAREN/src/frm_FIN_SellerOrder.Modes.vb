''' <summary>
''' The names frm_FIN_SellerOrder's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_SellerOrder

    Private Enum ENUM_MODE
        INSERT_MODE = 3
    End Enum

    Private Enum FORM_MODS
        VIEW = 2
    End Enum

    ''' <summary>Print index of frm_PUBLIC_print_POS.SetPrintOptions: 11 prints a seller order (PRINT_SO_NALOG).</summary>
    Private Enum STAVKA_AKTIVNOST
        PLN = 11
    End Enum

End Class

''' <summary>Template kind (PREDLOSCI.PRE_TYPE) of seller orders, as frm_FIN_SellerOrder loads its templates (2).</summary>
Partial Public Class frm_FIN_SellerOrderList_Administration

    Private Enum DOC_MODUL
        SELLER_ORDER = 2
    End Enum

End Class

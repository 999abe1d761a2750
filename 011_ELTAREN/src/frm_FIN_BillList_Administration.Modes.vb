''' <summary>The list kinds frm_FIN_BillList_Administration opens in frm_ITEM_LIST, by its own names (frm_ITEM_LIST.eLists numbers).</summary>
Partial Public Class frm_FIN_BillList_Administration

    Private Enum VRSTE_TYPE
        MJESTO_TROSKA = frm_ITEM_LIST.eLists.FIN_MJESTO_TROSKA
        BILL_SPECIFIFCATION = frm_ITEM_LIST.eLists.BILL_SPECIFICATIONS
    End Enum

End Class

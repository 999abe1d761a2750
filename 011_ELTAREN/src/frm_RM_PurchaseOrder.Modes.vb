''' <summary>
''' The names frm_RM_PurchaseOrder's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_PurchaseOrder

    Private Enum FORM_MODE
        READ = 2
        ADD_NEW = 3
        ADD_NEW_BASED_ON = 3
    End Enum

    Private Enum ENUM_FIN_MODE
        EDIT_FIN_DOCUMENT = 1
        READ_FIN_DOCUMENT = 2
        NEW_FIN_DOCUMENT = 3
    End Enum

    ''' <summary>Pricing type of the order (MV_TYPE_ID), as frm_FIN_SellerOrder sets it: 1 wholesale, 2 retail, 3 margin.</summary>
    Private Enum ENUM_FIN_MV_TYPE
        VELEPRODAJA = 1
        MALOPRODAJA = 2
        PP_MARZA = 3
    End Enum

    ''' <summary>frm_BASE_DB_Get action 615 (RM_NEFAKTURIRANO_GetBy_SO_ID): the order's lines not yet invoiced.</summary>
    Private Enum DB_ActionEnum
        FIN_GET_KUPAC_SALDO_By_SO = 615
    End Enum

End Class

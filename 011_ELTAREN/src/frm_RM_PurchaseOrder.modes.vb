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

End Class

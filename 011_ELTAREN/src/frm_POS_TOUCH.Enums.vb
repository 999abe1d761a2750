''' <summary>
''' Modes of the touch POS screen and the bill types it issues (the same numbers frm_POS_TOUCH_VERTIKAL uses:
''' SetMode 3 new bill, 1 edit, 2 read only; bill type 7 retail, 8 retail estimate, 11 wholesale).
''' </summary>
Partial Public Class frm_POS_TOUCH

    Public Enum ENUM_GUI_MODES
        EDIT_OLD = 1
        READ_ONLY = 2
        ADD_NEW = 3
    End Enum

    Public Enum BILL_PP_ENUM
        ENUM_BILL_MP = 7
        ENUM_ESTIMATE_MP = 8
        ENUM_BILL_VP = 11
    End Enum

    ' Tips (napojnice) list of btnNapojnice: frm_BASE_DB_Get action of FIN_IZV_NAPOJNICE, shown read-only in frm_ITEM_GRID.
    Private Const am_FIN_StavkeNapojnice_GET As Integer = BW.IZV_NAPOJNICE
    Private Const isb_DETAIL_INFO As Integer = 0
    Private Const MSG_CAP_ERROR As String = "Greška"

End Class

''' <summary>
''' The names frm_FIN_Bill_VP_Otpremnica_BS's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS

    Private Enum enumStatus
        ADD = 3
    End Enum

    Private Enum FRM_DB_MODE
        dbShow = 2
    End Enum

    Private Enum eMODE
        EDIT = 1
    End Enum

    ''' <summary>Grid kind handed to frm_ITEM_GRID (which shows every kind the same way).</summary>
    Private Enum eGRID
        FIN_BILL_AVANS = 1
    End Enum

End Class

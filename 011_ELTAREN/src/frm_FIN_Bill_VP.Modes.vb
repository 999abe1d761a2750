''' <summary>
''' The names frm_FIN_Bill_VP's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_Bill_VP

    Private Enum EditMode
        [READONLY] = 2
        INSERT = 3
    End Enum

    Private Enum e_ViewModes
        eAdd = 3
    End Enum

End Class

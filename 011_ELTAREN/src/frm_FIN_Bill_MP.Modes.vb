''' <summary>
''' The names frm_FIN_Bill_MP's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one). LoadData shows a saved bill read-only (FormModeEdit,
''' as the other bill cards' LoadData do; btnEdit then switches to 1).
''' </summary>
Partial Public Class frm_FIN_Bill_MP

    Private Enum FormMode
        FormModeEdit = 2
        FormModeStorno = 3
    End Enum

    Private Enum DisplayMode
        Mode_Insert = 3
        Mode_ReadOnly = 2
        Mode_Insert_Copy_As_Storno_And_Insert = 3
    End Enum

End Class

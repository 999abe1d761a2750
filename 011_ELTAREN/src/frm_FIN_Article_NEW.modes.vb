''' <summary>
''' The names frm_FIN_Article_NEW's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_Article_NEW

    Private Enum FORM_MODE
        EDIT_MODE = 1
    End Enum

End Class

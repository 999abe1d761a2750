''' <summary>
''' The names frm_SER_ServisniNalog_OPERACIJE's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_SER_ServisniNalog_OPERACIJE

    Private Enum FORM_MODES
        SET_MODE_LOCKED = 2
        SET_MODE_ADDING_NEW = 3
    End Enum

End Class

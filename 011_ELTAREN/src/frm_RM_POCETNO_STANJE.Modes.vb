''' <summary>
''' The names frm_RM_POCETNO_STANJE's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_POCETNO_STANJE

    Private Enum frm_MODE
        PREGLED_I_EDIT = 1
        PREGLED_BEZ_EDIT = 2
    End Enum

End Class

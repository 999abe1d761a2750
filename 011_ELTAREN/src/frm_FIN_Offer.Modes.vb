''' <summary>
''' The names frm_FIN_Offer's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_FIN_Offer

    Private Enum ENUM_FORM_MODE
        ENUM_FORM_MODE_ADD = 3
    End Enum

    ''' <summary>
    ''' DataActionEdit is the mode in which the offer is shown, saved, and not changed (2): its parts skip the
    ''' pickers that change the note in it and print / preview only in it (as the "m_mode = 2" branches of the
    ''' print menu do).
    ''' </summary>
    Private Enum DataAction
        DataActionEdit = 2
    End Enum

End Class

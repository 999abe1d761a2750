Partial Public Class CRM_KalendarEvent

    ''' <summary>What frm_CRM_KalendarEvent is opened for; the values are its form modes (1 edit, 2 view, 3 new).</summary>
    Public Enum ACTION
        EDIT = 1
        VIEW = 2
        ADD = 3
    End Enum

End Class

''' <summary>
''' The names the warehouse settings screen gives its modes (1 edit, 2 show, 3 new - the numbers its
''' buttons set) and the frm_BASE_DB_Get action that stores the settings (604, SKL_POSTAVKE_Update).
''' </summary>
Partial Public Class frm_RM_ADMIN_SYSTEM

    Private Enum enumStateMode
        Edit = 1
        Display = 2
        Add = 3
    End Enum

    Private Enum DB_OPERATION_AS
        ADMIN_SYSTEM_SAVE = 604
    End Enum

End Class

''' <summary>
''' The names frm_RM_IZDATNICA_ORIG's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one), and the DB_Get action and list numbers its export and machine list use.
''' </summary>
Partial Public Class frm_RM_IZDATNICA_ORIG

    Private Enum FRM_MODE
        Alter_mode = 1
        ReadOnly_mode = 2
        New_mode = 3
    End Enum

    ''' <summary>frm_BASE_DB_Get action 510 (EXPORT_PRODUX_SKLDOC_By_Filter) feeds Export_SkladDoc_ToProduxDocument.</summary>
    Private Enum BASE_DB_GET_ACTIONS
        DB_GET_SKLADISTE_IZDATNICA_EXPORT = 510
    End Enum

    Private Enum ITEM_LIST_OPTION
        MACHINES = 18 ' OPREMA_TIPOVI of frm_ITEM_LIST
    End Enum

End Class

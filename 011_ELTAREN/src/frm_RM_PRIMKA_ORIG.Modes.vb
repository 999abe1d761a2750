''' <summary>
''' The names frm_RM_PRIMKA_ORIG's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_PRIMKA_ORIG

    Private Enum SHOW_MODE
        EDIT = 1
        VIEW = 2
        ADD = 3
    End Enum

    Private Enum FORM_MODE
        ModeUpdateData = 1
        ModeShowData = 2
        ModeInsertData = 3
    End Enum

    Private Enum FormModes
        [NEW] = 3
    End Enum

    ''' <summary>frm_RM_IZDATNICA_ORIG.SetMode: 3 opens a new issue.</summary>
    Private Enum E_Base_Document_Mode
        nov = 3
    End Enum

    ''' <summary>Grid type of frm_ITEM_GRID for the old purchase prices list (a plain read-only grid).</summary>
    Private Enum E_IG
        RM_IZD_NC = 0
    End Enum

    ''' <summary>DOC_TYPE of mod_RM_FUNCTIONS.Load_DT_WITH_DB_DATA: 1 loads the rows as stored (only 3 applies RABAT).</summary>
    Private Enum enumREMOVE_DISCONT_SCRITERIA
        rDO_NOTHING = 1
    End Enum

    ''' <summary>CLONE: a copy of a receipt is entered as a new one.</summary>
    Private Enum enumMODE
        EDIT = 1
        VIEW = 2
        [NEW] = 3
        CLONE = 3
    End Enum

End Class

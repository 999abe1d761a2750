''' <summary>
''' The names frm_RM_INVENTURA's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_INVENTURA

    Private Enum ENUM_EDIT_MODES
        EDIT = 1
        READ_ONLY = 2
        ADD = 3
    End Enum

    Private Enum DISP_MODE
        DISP_EDIT = 1
        DISP_VIEW = 2
        DISP_ADDNEW = 3
    End Enum

    Private Enum enumMODE
        IZMJENA = 1
        PREGLED = 2
        NOVI_UNOS = 3
    End Enum

    ''' <summary>Article name and code lists of the item grid (CreateArticalValueList fills both, by ART_ID).</summary>
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList

End Class

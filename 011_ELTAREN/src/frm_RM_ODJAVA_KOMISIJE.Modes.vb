''' <summary>
''' The names frm_RM_ODJAVA_KOMISIJE's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_ODJAVA_KOMISIJE

    Private Enum DocModes
        ModeReadOnly = 2
        AddNewRecord = 3
        AddNewDocWithBillArticles = 3
    End Enum

    Private Enum EDIT_MODE
        EDIT = 1
        READ = 2
        [NEW] = 3
    End Enum

End Class

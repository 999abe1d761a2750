''' <summary>
''' The names frm_FIN_Avans's parts give its modes and kinds; the numbers are the ones its SetMode handles
''' (1 edit, 2 view, 3 new advance) and the bill type the printing reads as an advance (2, frm_Report.FIN_ISPIS_Racun).
''' </summary>
Partial Public Class frm_FIN_Avans

    Private Class MyGlobal
        Public Enum myFormMode
            PREGLED = 2
        End Enum
    End Class

    Private Class BaseFunctions
        Public Enum FormMode
            mdChange = 1
            mdView = 2
            mdAdd = 3
        End Enum
    End Class

    Private Enum BillType
        Avans = 2
    End Enum

    ''' <summary>Service order type whose bills go to profit centre SER_MT_ID_SN_PRO (4, as frm_FIN_Bill_VP reads it).</summary>
    Private Enum SerNal_Tip
        PROMET = 4
    End Enum

    ''' <summary>Export kind of BASE_PrintReport.Save (which always writes PDF).</summary>
    Private Enum FileType
        PDF = 1
    End Enum

    ''' <summary>Grid kind handed to frm_ITEM_GRID (which shows every kind the same way).</summary>
    Private Enum MODUL_ITEM_SERVIS
        ServisKupci_MonriTrans = 1
    End Enum

End Class

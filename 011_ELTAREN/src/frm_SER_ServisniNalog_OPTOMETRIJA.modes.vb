''' <summary>
''' The names frm_SER_ServisniNalog_OPTOMETRIJA's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA

    Private Enum FormMode
        Update = 1
        Insert = 3
    End Enum

End Class

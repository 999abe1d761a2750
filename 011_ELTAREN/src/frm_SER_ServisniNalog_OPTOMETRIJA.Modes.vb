''' <summary>
''' The names frm_SER_ServisniNalog_OPTOMETRIJA's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one). LoadData shows a stored order with Update: read-only, as
''' its Edit button (SetMode(1)) and Cancel in mode 1 (RefreshData -> LoadData, back out of editing) expect.
''' </summary>
Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA

    Private Enum FormMode
        Update = 2
        Insert = 3
    End Enum

End Class

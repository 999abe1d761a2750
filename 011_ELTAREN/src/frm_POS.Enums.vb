''' <summary>
''' Bill types frm_POS sets (the numbers of frm_POS.BillDataAndModes's SetMode/CheckBillType): 11 wholesale; a cleared bill starts
''' again as the retail bill 7 that is still open (not yet closed and fiscalised).
''' </summary>
Partial Public Class frm_POS

    Private Enum BillType
        nezavrsen_racun = 7
        BILL_VP = 11
    End Enum

End Class

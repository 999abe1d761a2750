''' <summary>Kind of a sales document as the retail bill passes it on (2 retail, as OFFER_TYPE / FIN_TEMP_NALOG_TYPE).</summary>
Public Enum FIN_BILL_TYPE As Integer
    MALOPRODAJA = 2
End Enum

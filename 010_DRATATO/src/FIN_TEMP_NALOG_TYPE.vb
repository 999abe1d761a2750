''' <summary>Kind of a seller order (FIN_SellerOrder.CheckType): 1 sale / wholesale, 2 retail.</summary>
Public Enum FIN_TEMP_NALOG_TYPE As Integer
    PRODAJA = 1
    MALOPRODAJA = 2
End Enum

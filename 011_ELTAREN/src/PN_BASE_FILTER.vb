''' <summary>
''' The travel-order list filter: DRATATO's BASE_FILTER (contact, company, dates, type, vehicle)
''' with the order year.
''' </summary>
Public Class PN_BASE_FILTER
    Inherits DRATATO.BASE_FILTER

    Public YEAR As Integer

End Class

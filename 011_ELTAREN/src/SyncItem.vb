''' <summary>
''' Logic-free property bag: a String SKU, whole-number Stock, Decimal Price and a Name.
''' </summary>
Public Class SyncItem

    Public Property SKU As String
    Public Property Stock As Integer
    Public Property Price As Decimal
    Public Property Name As String

End Class

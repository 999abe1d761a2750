''' <summary>
''' Holds an id, a DateTime and a Long scn value as settable properties.
''' </summary>
Public Class Promjene
    Public Property id As Integer
    Public Property vrijeme As DateTime
    Public Property scn As Long
End Class

''' <summary>
''' Declares an empty form class that adds no fields, methods or handlers.
''' </summary>
Public Class Form1

End Class

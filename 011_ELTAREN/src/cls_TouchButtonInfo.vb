''' <summary>
''' Plain holder for a touch button's font size, font flag and icon size.
''' </summary>
Public Class cls_TouchButtonInfo
    Public FontSize As Integer
    Public FontBoolean As Boolean
    Public IconSize As Integer
End Class

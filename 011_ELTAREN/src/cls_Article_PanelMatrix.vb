''' <summary>
''' Holds two public integer maxima, one horizontal and one vertical, with no logic of its own.
''' </summary>
Public Class cls_Article_PanelMatrix
    Public Panel_max_HORIZONTAL_nr As Integer
    Public Panel_max_VERTICAL_nr As Integer


End Class

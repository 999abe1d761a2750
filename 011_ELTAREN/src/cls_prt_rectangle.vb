' Holds an integer Rectangle copied from a RectangleF, each coordinate rounded to the nearest
' integer with ties going to the even value.
Imports System.Drawing

Public Class cls_prt_rectangle
    Public DrawRec As Rectangle

    Public Sub New(ByVal inRectF As RectangleF)

        DrawRec = New Rectangle
        DrawRec.X = inRectF.X
        DrawRec.Y = inRectF.Y
        DrawRec.Width = inRectF.Width
        DrawRec.Height = inRectF.Height

    End Sub

End Class

''' <summary>
''' The names frm_RM_INVENTURA_VISAK's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one).
''' </summary>
Partial Public Class frm_RM_INVENTURA_VISAK

    Private Const MODE_EDIT As Integer = 1
    Private Const MODE_PREVIEW As Integer = 2
    Private Const MODE_ADD As Integer = 3

End Class

''' <summary>
''' The names frm_RM_IZV_RekapUI_GrupiranoPoArtiklu's parts give its modes and codes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one) and the store type its drill-down passes (3, as its other drill-down does).
''' </summary>
Partial Public Class frm_RM_IZV_RekapUI_GrupiranoPoArtiklu

    Private Enum DOC_TYPE_ENUM
        DOC_TYPE_RAČUNNARUČITELJA = 3
    End Enum

End Class

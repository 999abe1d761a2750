''' <summary>
''' Holds plain Integer configuration values with no logic of its own, and each field stays zero
''' until a caller assigns it.
''' </summary>
Public Class cls_settings_stolovi

    Public var_CONFIG_Stolovi_BOJA As Integer
    Public var_CONFIG_Stolovi_Dimenzija_KOCKA As Integer

    Public var_CONFIG_Stolovi_Dimenzija_KRUG As Integer

    Public var_CONFIG_Stolovi_Dimenzija_HOR As Integer
    Public var_CONFIG_Stolovi_Dimenzija_VER As Integer

    Public var_CONFIG_Stolovi_Dimenzija_HOR_ROUND As Integer
    Public var_CONFIG_Stolovi_Dimenzija_VER_ROUND As Integer

    Public var_CONFIG_Terase_FONT_SIZE As Integer


End Class

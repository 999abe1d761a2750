''' <summary>
''' The POS printer in use: interface (file, COM, LPT, Windows driver), port, code page, the
''' Windows printer's fonts and the character layout (PrintSettingsObj). Serialized whole to the
''' local print settings file, so every public field is part of the stored form.
''' </summary>
<Serializable()>
Public Class cls_settings_printer_info

    Public CurrentPRINTER_INTERFACE As Integer
    Public CurrentPRINTER_ID As Integer = -1
    Public CurrentPRINTER_NAME As String = ""
    Public CurrentPRINTER_OPIS As String = ""
    Public CurrentPRINTER_PORT As Integer = -1
    Public CurrentPRINTER_PORT_SPEED As Integer = -1
    Public CurrentPRINTER_PrintDelay_ms As Integer
    Public CurrentPRINTER_KODNA_STRANICA As Integer = -1
    Public CurrentPRINTER_CORRECT_CHARS As Boolean
    Public CurrentPRINTER_BR_PRAZNIH_LINIJA As Integer
    Public CurrentPRINTER_ISPIS_SVAKE_STAVKE_POSEBNO As Boolean

    Public WinCurrentPRINTER_Name As String = ""
    Public WinCurrentPRINTER_FontNormal_NAME As String = ""
    Public WinCurrentPRINTER_FontNormal_Size As Single = -1
    Public WinCurrentPRINTER_FontBold1_NAME As String = ""
    Public WinCurrentPRINTER_FontBold1_Size As Single = -1
    Public WinCurrentPRINTER_FontBold2_NAME As String = ""
    Public WinCurrentPRINTER_FontBold2_Size As Single = -1
    Public FOOL_WIDTH_DRIVER_POS As Integer
    Public LEFT_MARGIN_DRIVER As Integer

    Public PrintSettingsObj As New cls_prt_settings

End Class

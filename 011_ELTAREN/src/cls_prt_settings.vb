''' <summary>
''' Plain serializable container with integer settings grouped for normal, bold 1 and bold 2 text,
''' and string values grouped as control and control-source entries. It has no behaviour: integers
''' default to 0 and strings to an empty string. The Serializable attribute lets runtime
''' serialization save and restore every field as a whole.
''' </summary>
<Serializable()>
Public Class cls_prt_settings

    'NORMAL TEXT
    Public var_ChNr_NORMAL_TOTALNUMBER As Integer
    Public var_ChNr_NORMAL_LEFT_STRING As Integer
    Public var_ChNr_NORMAL_RIGHT_STRING As Integer
    Public var_ChNr_NORMAL_COL1_STRING As Integer
    Public var_ChNr_NORMAL_COL2_STRING As Integer
    Public var_ChNr_NORMAL_COL3_STRING As Integer

    ''' <summary>
    ''' A separate set of four column values, kept alongside the three-column set above.
    ''' </summary>
    Public var_ChNr4_NORMAL_COL1_STRING As Integer
    Public var_ChNr4_NORMAL_COL2_STRING As Integer
    Public var_ChNr4_NORMAL_COL3_STRING As Integer
    Public var_ChNr4_NORMAL_COL4_STRING As Integer
    'BOLD 1 TEXT
    Public var_ChNr_BOLD_1_TOTALNUMBER As Integer
    Public var_ChNr_BOLD_1_LEFT_STRING As Integer
    Public var_ChNr_BOLD_1_RIGHT_STRING As Integer
    'BOLD 2 TEXT
    Public var_ChNr_BOLD_2_TOTALNUMBER As Integer
    Public var_ChNr_BOLD_2_LEFT_STRING As Integer
    Public var_ChNr_BOLD_2_RIGHT_STRING As Integer

    'COMPONENT Textboxes for preview PRINT settings
    Public CONTROL_TextNormal As String = ""
    Public CONTROL_TextBold_1 As String = ""
    Public CONTROL_TextBold_2 As String = ""
    Public CONTROL_Ladica As String = ""

    Public CONTROL_Rezac As String = ""

    'CONTROLS VALUES
    Public CONTROL_SOURCE_TextNormal As String = ""
    Public CONTROL_SOURCE_TextBold_1 As String = ""
    Public CONTROL_SOURCE_TextBold_2 As String = ""
    Public CONTROL_SOURCE_Ladica As String = ""

    Public CONTROL_SOURCE_Rezac As String = ""

End Class

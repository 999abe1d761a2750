''' <summary>
''' Integer-backed set of five codes, numbered consecutively from 20 through 24.
''' </summary>
Public Enum Enum_SelectListMedium As Integer

    KPD_TREE_A = 20
    KPD_TREE_00 = 21
    KPD_TREE_00x0 = 22
    KPD_TREE_00x00 = 23
    KPD_TREE_00x00x0 = 24

End Enum

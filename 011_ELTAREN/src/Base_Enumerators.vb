''' <summary>
''' Edit modes of document cards (frm_MP_ZPC): read only, new document, change of a stored one.
''' </summary>
Public Module Base_Enumerators

    Public Enum Enum_Edit_Mode
        [ReadOnly] = 0
        Create = 1
        Update = 2
    End Enum

End Module

''' <summary>
''' Card modes of the project screens (frm_PROJ_Task2: SetMode(3) from the project card opens a new task), the
''' numbers the other cards of the program use: 1 edit, 2 read only, 3 new.
''' </summary>
Public Module Utils

    Public Const MODE_EDIT As Integer = 1
    Public Const MODE_READ As Integer = 2
    Public Const MODE_INSERT As Integer = 3

End Module

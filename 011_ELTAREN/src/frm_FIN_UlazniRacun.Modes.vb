''' <summary>
''' The names frm_FIN_UlazniRacun's parts give its modes; the numbers are DRATATO.enumMode's, which its callers
''' pass to SetMode (1 edit, 2 read-only / browse, 3 add new).
''' </summary>
Partial Public Class frm_FIN_UlazniRacun

    Private Const MOD_EDIT As Integer = DRATATO.enumMode.Edit
    Private Const MOD_READ_ONLY As Integer = DRATATO.enumMode.Read
    Private Const MOD_ADD As Integer = DRATATO.enumMode.Add_New

    Private Enum FormMode
        Edit = 1
        ReadOnlyMode = 2
        Browse = 2
        Add = 3
    End Enum

End Class

' Fills the shared G_Valute from the base data module, which is built with G_ConString.
Imports DRATATO.DAL_DB_BASE_MODUL
Imports DRATATO.mod_Global

Module mod_PN_Functions

    Public Sub GetAllValutes()
        Dim BASE_DB As New DRATATO.DAL_DB_BASE_MODUL(G_ConString)

        Try
            G_Valute = BASE_DB.BASE_VALUTE_GetAll
        Catch ex As System.Exception
            ' On failure G_Valute keeps its previous value, because the assignment never runs.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Module
